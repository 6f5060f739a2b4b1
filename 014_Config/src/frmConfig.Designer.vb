<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmConfig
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
    Public WithEvents cmdClose As System.Windows.Forms.Button
    Public WithEvents cmdUpdate As System.Windows.Forms.Button
    Public WithEvents picButtons As System.Windows.Forms.Panel
    Public WithEvents chkFields As Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray
    Public WithEvents lblLabels As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents txtFields As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.  
	'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmConfig))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtLictablet = New System.Windows.Forms.TextBox()
        Me.txtEndTime = New System.Windows.Forms.TextBox()
        Me.chkChklictablet = New System.Windows.Forms.CheckBox()
        Me.txtLastStatusFilterPay = New System.Windows.Forms.TextBox()
        Me.txtLastStatusFilterRec = New System.Windows.Forms.TextBox()
        Me.txtBuySharePer = New System.Windows.Forms.TextBox()
        Me.txtStartTime = New System.Windows.Forms.TextBox()
        Me.txtBuyShareDays = New System.Windows.Forms.TextBox()
        Me.txtSharePer = New System.Windows.Forms.TextBox()
        Me.txtShareDays = New System.Windows.Forms.TextBox()
        Me.txtMaxCreditCheq = New System.Windows.Forms.TextBox()
        Me.txtMaxSaleAward = New System.Windows.Forms.TextBox()
        Me.txtMaxReqActDays = New System.Windows.Forms.TextBox()
        Me.txtBarghashtPer = New System.Windows.Forms.TextBox()
        Me.txtBarghashtDays = New System.Windows.Forms.TextBox()
        Me.ChkStockDarkhast = New System.Windows.Forms.CheckBox()
        Me.txtTaxAst = New System.Windows.Forms.TextBox()
        Me.picButtons = New System.Windows.Forms.Panel()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.cmdUpdate = New System.Windows.Forms.Button()
        Me.chkFields = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
        Me.lblLabels = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.txtFields = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me._lblLabels_14 = New System.Windows.Forms.Label()
        Me._lblLabels_50 = New System.Windows.Forms.Label()
        Me._lblLabels_32 = New System.Windows.Forms.Label()
        Me._lblLabels_17 = New System.Windows.Forms.Label()
        Me._lblLabels_33 = New System.Windows.Forms.Label()
        Me._lblLabels_16 = New System.Windows.Forms.Label()
        Me._lblLabels_44 = New System.Windows.Forms.Label()
        Me._lblLabels_36 = New System.Windows.Forms.Label()
        Me._lblLabels_38 = New System.Windows.Forms.Label()
        Me._lblLabels_39 = New System.Windows.Forms.Label()
        Me._lblLabels_7 = New System.Windows.Forms.Label()
        Me._lblLabels_6 = New System.Windows.Forms.Label()
        Me._lblLabels_5 = New System.Windows.Forms.Label()
        Me._lblLabels_4 = New System.Windows.Forms.Label()
        Me._lblLabels_3 = New System.Windows.Forms.Label()
        Me._lblLabels_1 = New System.Windows.Forms.Label()
        Me._lblLabels_0 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.mskRunningtimer = New System.Windows.Forms.MaskedTextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtMyDocChap = New System.Windows.Forms.TextBox()
        Me.picButtons.SuspendLayout()
        CType(Me.chkFields, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblLabels, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFields, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtLictablet
        '
        Me.txtLictablet.AcceptsReturn = True
        Me.txtLictablet.BackColor = System.Drawing.SystemColors.Window
        Me.txtLictablet.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtLictablet.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtLictablet.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtLictablet.Location = New System.Drawing.Point(3, 93)
        Me.txtLictablet.MaxLength = 0
        Me.txtLictablet.Name = "txtLictablet"
        Me.txtLictablet.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtLictablet.Size = New System.Drawing.Size(87, 21)
        Me.txtLictablet.TabIndex = 40
        Me.txtLictablet.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtLictablet, "Lictablet")
        '
        'txtEndTime
        '
        Me.txtEndTime.AcceptsReturn = True
        Me.txtEndTime.BackColor = System.Drawing.SystemColors.Window
        Me.txtEndTime.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtEndTime.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtEndTime.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtEndTime.Location = New System.Drawing.Point(3, 63)
        Me.txtEndTime.MaxLength = 0
        Me.txtEndTime.Name = "txtEndTime"
        Me.txtEndTime.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtEndTime.Size = New System.Drawing.Size(87, 21)
        Me.txtEndTime.TabIndex = 41
        Me.txtEndTime.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtEndTime, "EndTime")
        '
        'chkChklictablet
        '
        Me.chkChklictablet.BackColor = System.Drawing.SystemColors.Control
        Me.chkChklictablet.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkChklictablet.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkChklictablet.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkChklictablet.Location = New System.Drawing.Point(274, 63)
        Me.chkChklictablet.Name = "chkChklictablet"
        Me.chkChklictablet.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkChklictablet.Size = New System.Drawing.Size(83, 24)
        Me.chkChklictablet.TabIndex = 81
        Me.chkChklictablet.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.chkChklictablet, "Chklictablet")
        Me.chkChklictablet.UseVisualStyleBackColor = False
        '
        'txtLastStatusFilterPay
        '
        Me.txtLastStatusFilterPay.AcceptsReturn = True
        Me.txtLastStatusFilterPay.BackColor = System.Drawing.SystemColors.Window
        Me.txtLastStatusFilterPay.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtLastStatusFilterPay.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtLastStatusFilterPay.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtLastStatusFilterPay.Location = New System.Drawing.Point(274, 33)
        Me.txtLastStatusFilterPay.MaxLength = 0
        Me.txtLastStatusFilterPay.Name = "txtLastStatusFilterPay"
        Me.txtLastStatusFilterPay.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtLastStatusFilterPay.Size = New System.Drawing.Size(83, 21)
        Me.txtLastStatusFilterPay.TabIndex = 29
        Me.txtLastStatusFilterPay.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtLastStatusFilterPay, "LastStatusFilterPay")
        '
        'txtLastStatusFilterRec
        '
        Me.txtLastStatusFilterRec.AcceptsReturn = True
        Me.txtLastStatusFilterRec.BackColor = System.Drawing.SystemColors.Window
        Me.txtLastStatusFilterRec.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtLastStatusFilterRec.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtLastStatusFilterRec.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtLastStatusFilterRec.Location = New System.Drawing.Point(3, 3)
        Me.txtLastStatusFilterRec.MaxLength = 0
        Me.txtLastStatusFilterRec.Name = "txtLastStatusFilterRec"
        Me.txtLastStatusFilterRec.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtLastStatusFilterRec.Size = New System.Drawing.Size(87, 21)
        Me.txtLastStatusFilterRec.TabIndex = 38
        Me.txtLastStatusFilterRec.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtLastStatusFilterRec, "LastStatusFilterRec")
        '
        'txtBuySharePer
        '
        Me.txtBuySharePer.AcceptsReturn = True
        Me.txtBuySharePer.BackColor = System.Drawing.SystemColors.Window
        Me.txtBuySharePer.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBuySharePer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtBuySharePer.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtBuySharePer.Location = New System.Drawing.Point(541, 153)
        Me.txtBuySharePer.MaxLength = 0
        Me.txtBuySharePer.Name = "txtBuySharePer"
        Me.txtBuySharePer.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtBuySharePer.Size = New System.Drawing.Size(75, 21)
        Me.txtBuySharePer.TabIndex = 11
        Me.txtBuySharePer.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtBuySharePer, "BuySharePer")
        '
        'txtStartTime
        '
        Me.txtStartTime.AcceptsReturn = True
        Me.txtStartTime.BackColor = System.Drawing.SystemColors.Window
        Me.txtStartTime.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtStartTime.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtStartTime.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtStartTime.Location = New System.Drawing.Point(3, 33)
        Me.txtStartTime.MaxLength = 0
        Me.txtStartTime.Name = "txtStartTime"
        Me.txtStartTime.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtStartTime.Size = New System.Drawing.Size(87, 21)
        Me.txtStartTime.TabIndex = 39
        Me.txtStartTime.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtStartTime, "StartTime")
        '
        'txtBuyShareDays
        '
        Me.txtBuyShareDays.AcceptsReturn = True
        Me.txtBuyShareDays.BackColor = System.Drawing.SystemColors.Window
        Me.txtBuyShareDays.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBuyShareDays.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtBuyShareDays.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtBuyShareDays.Location = New System.Drawing.Point(541, 123)
        Me.txtBuyShareDays.MaxLength = 0
        Me.txtBuyShareDays.Name = "txtBuyShareDays"
        Me.txtBuyShareDays.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtBuyShareDays.Size = New System.Drawing.Size(75, 21)
        Me.txtBuyShareDays.TabIndex = 9
        Me.txtBuyShareDays.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtBuyShareDays, "BuyShareDays")
        '
        'txtSharePer
        '
        Me.txtSharePer.AcceptsReturn = True
        Me.txtSharePer.BackColor = System.Drawing.SystemColors.Window
        Me.txtSharePer.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSharePer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtSharePer.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSharePer.Location = New System.Drawing.Point(541, 93)
        Me.txtSharePer.MaxLength = 0
        Me.txtSharePer.Name = "txtSharePer"
        Me.txtSharePer.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSharePer.Size = New System.Drawing.Size(75, 21)
        Me.txtSharePer.TabIndex = 7
        Me.txtSharePer.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtSharePer, "SharePer")
        '
        'txtShareDays
        '
        Me.txtShareDays.AcceptsReturn = True
        Me.txtShareDays.BackColor = System.Drawing.SystemColors.Window
        Me.txtShareDays.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtShareDays.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtShareDays.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtShareDays.Location = New System.Drawing.Point(541, 63)
        Me.txtShareDays.MaxLength = 0
        Me.txtShareDays.Name = "txtShareDays"
        Me.txtShareDays.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtShareDays.Size = New System.Drawing.Size(75, 21)
        Me.txtShareDays.TabIndex = 5
        Me.txtShareDays.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtShareDays, "ShareDays")
        '
        'txtMaxCreditCheq
        '
        Me.txtMaxCreditCheq.AcceptsReturn = True
        Me.txtMaxCreditCheq.BackColor = System.Drawing.SystemColors.Window
        Me.txtMaxCreditCheq.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtMaxCreditCheq.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtMaxCreditCheq.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtMaxCreditCheq.Location = New System.Drawing.Point(541, 33)
        Me.txtMaxCreditCheq.MaxLength = 0
        Me.txtMaxCreditCheq.Name = "txtMaxCreditCheq"
        Me.txtMaxCreditCheq.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtMaxCreditCheq.Size = New System.Drawing.Size(75, 21)
        Me.txtMaxCreditCheq.TabIndex = 3
        Me.txtMaxCreditCheq.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtMaxCreditCheq, "MaxCreditCheq")
        '
        'txtMaxSaleAward
        '
        Me.txtMaxSaleAward.AcceptsReturn = True
        Me.txtMaxSaleAward.BackColor = System.Drawing.SystemColors.Window
        Me.txtMaxSaleAward.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtMaxSaleAward.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtMaxSaleAward.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtMaxSaleAward.Location = New System.Drawing.Point(541, 3)
        Me.txtMaxSaleAward.MaxLength = 0
        Me.txtMaxSaleAward.Name = "txtMaxSaleAward"
        Me.txtMaxSaleAward.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtMaxSaleAward.Size = New System.Drawing.Size(75, 21)
        Me.txtMaxSaleAward.TabIndex = 1
        Me.txtMaxSaleAward.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtMaxSaleAward, "MaxSaleAward")
        '
        'txtMaxReqActDays
        '
        Me.txtMaxReqActDays.AcceptsReturn = True
        Me.txtMaxReqActDays.BackColor = System.Drawing.SystemColors.Window
        Me.txtMaxReqActDays.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtMaxReqActDays.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtMaxReqActDays.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtMaxReqActDays.Location = New System.Drawing.Point(3, 123)
        Me.txtMaxReqActDays.MaxLength = 0
        Me.txtMaxReqActDays.Name = "txtMaxReqActDays"
        Me.txtMaxReqActDays.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtMaxReqActDays.Size = New System.Drawing.Size(87, 21)
        Me.txtMaxReqActDays.TabIndex = 42
        Me.txtMaxReqActDays.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtMaxReqActDays, "MaxReqActDays")
        '
        'txtBarghashtPer
        '
        Me.txtBarghashtPer.AcceptsReturn = True
        Me.txtBarghashtPer.BackColor = System.Drawing.SystemColors.Window
        Me.txtBarghashtPer.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBarghashtPer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtBarghashtPer.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtBarghashtPer.Location = New System.Drawing.Point(274, 123)
        Me.txtBarghashtPer.MaxLength = 0
        Me.txtBarghashtPer.Name = "txtBarghashtPer"
        Me.txtBarghashtPer.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtBarghashtPer.Size = New System.Drawing.Size(83, 21)
        Me.txtBarghashtPer.TabIndex = 33
        Me.txtBarghashtPer.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtBarghashtPer, "BarghashtPer")
        '
        'txtBarghashtDays
        '
        Me.txtBarghashtDays.BackColor = System.Drawing.SystemColors.Window
        Me.txtBarghashtDays.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBarghashtDays.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtBarghashtDays.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtBarghashtDays.Location = New System.Drawing.Point(274, 93)
        Me.txtBarghashtDays.MaxLength = 0
        Me.txtBarghashtDays.Name = "txtBarghashtDays"
        Me.txtBarghashtDays.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtBarghashtDays.Size = New System.Drawing.Size(83, 21)
        Me.txtBarghashtDays.TabIndex = 32
        Me.txtBarghashtDays.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtBarghashtDays, "BarghashtDays")
        '
        'ChkStockDarkhast
        '
        Me.ChkStockDarkhast.BackColor = System.Drawing.SystemColors.Control
        Me.ChkStockDarkhast.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChkStockDarkhast.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ChkStockDarkhast.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkStockDarkhast.Location = New System.Drawing.Point(3, 153)
        Me.ChkStockDarkhast.Name = "ChkStockDarkhast"
        Me.ChkStockDarkhast.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChkStockDarkhast.Size = New System.Drawing.Size(87, 24)
        Me.ChkStockDarkhast.TabIndex = 82
        Me.ChkStockDarkhast.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.ChkStockDarkhast, "ChkStockDarkhast")
        Me.ChkStockDarkhast.UseVisualStyleBackColor = False
        '
        'txtTaxAst
        '
        Me.txtTaxAst.AcceptsReturn = True
        Me.txtTaxAst.BackColor = System.Drawing.SystemColors.Window
        Me.txtTaxAst.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTaxAst.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtTaxAst.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTaxAst.Location = New System.Drawing.Point(274, 153)
        Me.txtTaxAst.MaxLength = 0
        Me.txtTaxAst.Name = "txtTaxAst"
        Me.txtTaxAst.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTaxAst.Size = New System.Drawing.Size(83, 21)
        Me.txtTaxAst.TabIndex = 83
        Me.txtTaxAst.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtTaxAst, "TaxAst")
        '
        'picButtons
        '
        Me.picButtons.BackColor = System.Drawing.SystemColors.Control
        Me.picButtons.Controls.Add(Me.txtMyDocChap)
        Me.picButtons.Controls.Add(Me.cmdClose)
        Me.picButtons.Controls.Add(Me.cmdUpdate)
        Me.picButtons.Controls.Add(Me.Label2)
        Me.picButtons.Cursor = System.Windows.Forms.Cursors.Default
        Me.picButtons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.picButtons.ForeColor = System.Drawing.SystemColors.WindowText
        Me.picButtons.Location = New System.Drawing.Point(0, 393)
        Me.picButtons.Name = "picButtons"
        Me.picButtons.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.picButtons.Size = New System.Drawing.Size(793, 42)
        Me.picButtons.TabIndex = 45
        Me.picButtons.TabStop = True
        '
        'cmdClose
        '
        Me.cmdClose.BackColor = System.Drawing.SystemColors.Control
        Me.cmdClose.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdClose.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdClose.Image = CType(resources.GetObject("cmdClose.Image"), System.Drawing.Image)
        Me.cmdClose.Location = New System.Drawing.Point(12, 4)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdClose.Size = New System.Drawing.Size(54, 32)
        Me.cmdClose.TabIndex = 59
        Me.cmdClose.UseVisualStyleBackColor = False
        '
        'cmdUpdate
        '
        Me.cmdUpdate.BackColor = System.Drawing.SystemColors.Control
        Me.cmdUpdate.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdUpdate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdUpdate.Image = CType(resources.GetObject("cmdUpdate.Image"), System.Drawing.Image)
        Me.cmdUpdate.Location = New System.Drawing.Point(76, 4)
        Me.cmdUpdate.Name = "cmdUpdate"
        Me.cmdUpdate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdUpdate.Size = New System.Drawing.Size(54, 32)
        Me.cmdUpdate.TabIndex = 57
        Me.cmdUpdate.UseVisualStyleBackColor = False
        '
        '_lblLabels_14
        '
        Me._lblLabels_14.AutoSize = True
        Me._lblLabels_14.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabels_14.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabels_14.Dock = System.Windows.Forms.DockStyle.Fill
        Me._lblLabels_14.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLabels_14.Location = New System.Drawing.Point(363, 60)
        Me._lblLabels_14.Name = "_lblLabels_14"
        Me._lblLabels_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabels_14.Size = New System.Drawing.Size(172, 30)
        Me._lblLabels_14.TabIndex = 76
        Me._lblLabels_14.Text = ": فعال ساز تبلت"
        Me._lblLabels_14.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lblLabels_50
        '
        Me._lblLabels_50.AutoSize = True
        Me._lblLabels_50.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabels_50.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabels_50.Dock = System.Windows.Forms.DockStyle.Fill
        Me._lblLabels_50.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLabels_50.Location = New System.Drawing.Point(363, 90)
        Me._lblLabels_50.Name = "_lblLabels_50"
        Me._lblLabels_50.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabels_50.Size = New System.Drawing.Size(172, 30)
        Me._lblLabels_50.TabIndex = 49
        Me._lblLabels_50.Text = ": تعداد روز مجاز برگشتی"
        Me._lblLabels_50.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lblLabels_32
        '
        Me._lblLabels_32.AutoSize = True
        Me._lblLabels_32.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabels_32.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabels_32.Dock = System.Windows.Forms.DockStyle.Fill
        Me._lblLabels_32.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLabels_32.Location = New System.Drawing.Point(96, 0)
        Me._lblLabels_32.Name = "_lblLabels_32"
        Me._lblLabels_32.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabels_32.Size = New System.Drawing.Size(172, 30)
        Me._lblLabels_32.TabIndex = 69
        Me._lblLabels_32.Text = ": نمایش آخرین وضعیت دریافت نمایشگر"
        Me._lblLabels_32.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lblLabels_17
        '
        Me._lblLabels_17.AutoSize = True
        Me._lblLabels_17.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabels_17.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabels_17.Dock = System.Windows.Forms.DockStyle.Fill
        Me._lblLabels_17.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLabels_17.Location = New System.Drawing.Point(363, 30)
        Me._lblLabels_17.Name = "_lblLabels_17"
        Me._lblLabels_17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabels_17.Size = New System.Drawing.Size(172, 30)
        Me._lblLabels_17.TabIndex = 28
        Me._lblLabels_17.Text = ": نمایش آخرین وضعیت پرداخت نمایشگر"
        Me._lblLabels_17.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lblLabels_33
        '
        Me._lblLabels_33.AutoSize = True
        Me._lblLabels_33.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabels_33.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabels_33.Dock = System.Windows.Forms.DockStyle.Fill
        Me._lblLabels_33.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLabels_33.Location = New System.Drawing.Point(96, 30)
        Me._lblLabels_33.Name = "_lblLabels_33"
        Me._lblLabels_33.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabels_33.Size = New System.Drawing.Size(172, 30)
        Me._lblLabels_33.TabIndex = 68
        Me._lblLabels_33.Text = "شروع زمان نمایشگر"
        Me._lblLabels_33.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lblLabels_16
        '
        Me._lblLabels_16.AutoSize = True
        Me._lblLabels_16.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabels_16.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabels_16.Dock = System.Windows.Forms.DockStyle.Fill
        Me._lblLabels_16.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLabels_16.Location = New System.Drawing.Point(363, 0)
        Me._lblLabels_16.Name = "_lblLabels_16"
        Me._lblLabels_16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabels_16.Size = New System.Drawing.Size(172, 30)
        Me._lblLabels_16.TabIndex = 26
        Me._lblLabels_16.Text = ": مدت زمان اجرای برنامه"
        Me._lblLabels_16.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lblLabels_44
        '
        Me._lblLabels_44.AutoSize = True
        Me._lblLabels_44.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabels_44.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabels_44.Dock = System.Windows.Forms.DockStyle.Fill
        Me._lblLabels_44.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLabels_44.Location = New System.Drawing.Point(363, 120)
        Me._lblLabels_44.Name = "_lblLabels_44"
        Me._lblLabels_44.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabels_44.Size = New System.Drawing.Size(172, 30)
        Me._lblLabels_44.TabIndex = 60
        Me._lblLabels_44.Text = "درصد مجاز برگشت جایزه"
        Me._lblLabels_44.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lblLabels_36
        '
        Me._lblLabels_36.AutoSize = True
        Me._lblLabels_36.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabels_36.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabels_36.Dock = System.Windows.Forms.DockStyle.Fill
        Me._lblLabels_36.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLabels_36.Location = New System.Drawing.Point(96, 60)
        Me._lblLabels_36.Name = "_lblLabels_36"
        Me._lblLabels_36.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabels_36.Size = New System.Drawing.Size(172, 30)
        Me._lblLabels_36.TabIndex = 67
        Me._lblLabels_36.Text = "اتمام زمان نمایشگر"
        Me._lblLabels_36.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lblLabels_38
        '
        Me._lblLabels_38.AutoSize = True
        Me._lblLabels_38.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabels_38.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabels_38.Dock = System.Windows.Forms.DockStyle.Fill
        Me._lblLabels_38.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLabels_38.Location = New System.Drawing.Point(96, 90)
        Me._lblLabels_38.Name = "_lblLabels_38"
        Me._lblLabels_38.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabels_38.Size = New System.Drawing.Size(172, 30)
        Me._lblLabels_38.TabIndex = 66
        Me._lblLabels_38.Text = "فعال ساز تبلت"
        Me._lblLabels_38.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lblLabels_39
        '
        Me._lblLabels_39.AutoSize = True
        Me._lblLabels_39.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabels_39.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabels_39.Dock = System.Windows.Forms.DockStyle.Fill
        Me._lblLabels_39.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLabels_39.Location = New System.Drawing.Point(96, 120)
        Me._lblLabels_39.Name = "_lblLabels_39"
        Me._lblLabels_39.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabels_39.Size = New System.Drawing.Size(172, 30)
        Me._lblLabels_39.TabIndex = 65
        Me._lblLabels_39.Text = "ماکزیمم روز فعال بودن درخواست"
        Me._lblLabels_39.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lblLabels_7
        '
        Me._lblLabels_7.AutoSize = True
        Me._lblLabels_7.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabels_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabels_7.Dock = System.Windows.Forms.DockStyle.Fill
        Me._lblLabels_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLabels_7.Location = New System.Drawing.Point(96, 150)
        Me._lblLabels_7.Name = "_lblLabels_7"
        Me._lblLabels_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabels_7.Size = New System.Drawing.Size(172, 30)
        Me._lblLabels_7.TabIndex = 12
        Me._lblLabels_7.Text = ": فعال ساز تقسیم اتوماتیک موجودی انبار مرکزی"
        Me._lblLabels_7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lblLabels_6
        '
        Me._lblLabels_6.AutoSize = True
        Me._lblLabels_6.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabels_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabels_6.Dock = System.Windows.Forms.DockStyle.Fill
        Me._lblLabels_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLabels_6.Location = New System.Drawing.Point(622, 150)
        Me._lblLabels_6.Name = "_lblLabels_6"
        Me._lblLabels_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabels_6.Size = New System.Drawing.Size(168, 30)
        Me._lblLabels_6.TabIndex = 10
        Me._lblLabels_6.Text = "حداکثر ضریب هدف خرید "
        Me._lblLabels_6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lblLabels_5
        '
        Me._lblLabels_5.AutoSize = True
        Me._lblLabels_5.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabels_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabels_5.Dock = System.Windows.Forms.DockStyle.Fill
        Me._lblLabels_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLabels_5.Location = New System.Drawing.Point(622, 120)
        Me._lblLabels_5.Name = "_lblLabels_5"
        Me._lblLabels_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabels_5.Size = New System.Drawing.Size(168, 30)
        Me._lblLabels_5.TabIndex = 8
        Me._lblLabels_5.Text = "حداکثر روز هدف خرید "
        Me._lblLabels_5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lblLabels_4
        '
        Me._lblLabels_4.AutoSize = True
        Me._lblLabels_4.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabels_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabels_4.Dock = System.Windows.Forms.DockStyle.Fill
        Me._lblLabels_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLabels_4.Location = New System.Drawing.Point(622, 90)
        Me._lblLabels_4.Name = "_lblLabels_4"
        Me._lblLabels_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabels_4.Size = New System.Drawing.Size(168, 30)
        Me._lblLabels_4.TabIndex = 6
        Me._lblLabels_4.Text = ": حداکثر ضریب تقسیم هدف"
        Me._lblLabels_4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lblLabels_3
        '
        Me._lblLabels_3.AutoSize = True
        Me._lblLabels_3.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabels_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabels_3.Dock = System.Windows.Forms.DockStyle.Fill
        Me._lblLabels_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLabels_3.Location = New System.Drawing.Point(622, 60)
        Me._lblLabels_3.Name = "_lblLabels_3"
        Me._lblLabels_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabels_3.Size = New System.Drawing.Size(168, 30)
        Me._lblLabels_3.TabIndex = 4
        Me._lblLabels_3.Text = ": حداکثر روز هدف گذاری"
        Me._lblLabels_3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lblLabels_1
        '
        Me._lblLabels_1.AutoSize = True
        Me._lblLabels_1.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabels_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabels_1.Dock = System.Windows.Forms.DockStyle.Fill
        Me._lblLabels_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLabels_1.Location = New System.Drawing.Point(622, 30)
        Me._lblLabels_1.Name = "_lblLabels_1"
        Me._lblLabels_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabels_1.Size = New System.Drawing.Size(168, 30)
        Me._lblLabels_1.TabIndex = 2
        Me._lblLabels_1.Text = "ماکزیمم روز دریافت چک"
        Me._lblLabels_1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lblLabels_0
        '
        Me._lblLabels_0.AutoSize = True
        Me._lblLabels_0.BackColor = System.Drawing.SystemColors.Control
        Me._lblLabels_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabels_0.Dock = System.Windows.Forms.DockStyle.Fill
        Me._lblLabels_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLabels_0.Location = New System.Drawing.Point(622, 0)
        Me._lblLabels_0.Name = "_lblLabels_0"
        Me._lblLabels_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabels_0.Size = New System.Drawing.Size(168, 30)
        Me._lblLabels_0.TabIndex = 0
        Me._lblLabels_0.Text = "ماکزیمم جایزه فروش"
        Me._lblLabels_0.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 6
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 22.0592!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.29601!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 22.54826!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 11.27413!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 22.54826!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 11.27413!))
        Me.TableLayoutPanel1.Controls.Add(Me._lblLabels_0, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me._lblLabels_1, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me._lblLabels_3, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me._lblLabels_4, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me._lblLabels_5, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me._lblLabels_6, 0, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.txtMaxReqActDays, 5, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.txtMaxSaleAward, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.txtMaxCreditCheq, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.txtShareDays, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.txtSharePer, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me._lblLabels_39, 4, 4)
        Me.TableLayoutPanel1.Controls.Add(Me._lblLabels_38, 4, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.txtBuyShareDays, 1, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.txtStartTime, 5, 1)
        Me.TableLayoutPanel1.Controls.Add(Me._lblLabels_36, 4, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.txtBuySharePer, 1, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.txtLastStatusFilterRec, 5, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.txtLastStatusFilterPay, 3, 1)
        Me.TableLayoutPanel1.Controls.Add(Me._lblLabels_16, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me._lblLabels_33, 4, 1)
        Me.TableLayoutPanel1.Controls.Add(Me._lblLabels_17, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(Me._lblLabels_32, 4, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.txtEndTime, 5, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.txtLictablet, 5, 3)
        Me.TableLayoutPanel1.Controls.Add(Me._lblLabels_7, 4, 5)
        Me.TableLayoutPanel1.Controls.Add(Me._lblLabels_14, 2, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.chkChklictablet, 3, 2)
        Me.TableLayoutPanel1.Controls.Add(Me._lblLabels_50, 2, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.txtBarghashtDays, 3, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.txtBarghashtPer, 3, 4)
        Me.TableLayoutPanel1.Controls.Add(Me._lblLabels_44, 2, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.ChkStockDarkhast, 5, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.txtTaxAst, 3, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.Label1, 2, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.mskRunningtimer, 3, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 13
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(793, 393)
        Me.TableLayoutPanel1.TabIndex = 82
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(363, 150)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(172, 30)
        Me.Label1.TabIndex = 84
        Me.Label1.Text = "درصد مالیات ارزش افزوده"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'mskRunningtimer
        '
        Me.mskRunningtimer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.mskRunningtimer.Location = New System.Drawing.Point(274, 3)
        Me.mskRunningtimer.Mask = "00:00"
        Me.mskRunningtimer.Name = "mskRunningtimer"
        Me.mskRunningtimer.Size = New System.Drawing.Size(83, 21)
        Me.mskRunningtimer.TabIndex = 85
        Me.mskRunningtimer.ValidatingType = GetType(Date)
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(721, 11)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(69, 26)
        Me.Label2.TabIndex = 87
        Me.Label2.Text = ":شعار فاکتور"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtMyDocChap
        '
        Me.txtMyDocChap.AcceptsReturn = True
        Me.txtMyDocChap.BackColor = System.Drawing.SystemColors.Window
        Me.txtMyDocChap.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtMyDocChap.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtMyDocChap.Location = New System.Drawing.Point(181, 11)
        Me.txtMyDocChap.MaxLength = 100
        Me.txtMyDocChap.Name = "txtMyDocChap"
        Me.txtMyDocChap.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtMyDocChap.Size = New System.Drawing.Size(534, 21)
        Me.txtMyDocChap.TabIndex = 89
        Me.txtMyDocChap.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtMyDocChap, "BuySharePer")
        '
        'frmConfig
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(793, 435)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.picButtons)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(73, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmConfig"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "اطلاعات ثابت سیستمی"
        Me.picButtons.ResumeLayout(False)
        Me.picButtons.PerformLayout()
        CType(Me.chkFields, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblLabels, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFields, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents txtLictablet As System.Windows.Forms.TextBox
    Public WithEvents txtEndTime As System.Windows.Forms.TextBox
    Public WithEvents _lblLabels_14 As System.Windows.Forms.Label
    Public WithEvents chkChklictablet As System.Windows.Forms.CheckBox
    Public WithEvents _lblLabels_50 As System.Windows.Forms.Label
    Public WithEvents _lblLabels_32 As System.Windows.Forms.Label
    Public WithEvents _lblLabels_17 As System.Windows.Forms.Label
    Public WithEvents _lblLabels_33 As System.Windows.Forms.Label
    Public WithEvents _lblLabels_16 As System.Windows.Forms.Label
    Public WithEvents _lblLabels_44 As System.Windows.Forms.Label
    Public WithEvents txtLastStatusFilterPay As System.Windows.Forms.TextBox
    Public WithEvents txtLastStatusFilterRec As System.Windows.Forms.TextBox
    Public WithEvents txtBuySharePer As System.Windows.Forms.TextBox
    Public WithEvents _lblLabels_36 As System.Windows.Forms.Label
    Public WithEvents txtStartTime As System.Windows.Forms.TextBox
    Public WithEvents txtBuyShareDays As System.Windows.Forms.TextBox
    Public WithEvents _lblLabels_38 As System.Windows.Forms.Label
    Public WithEvents _lblLabels_39 As System.Windows.Forms.Label
    Public WithEvents txtSharePer As System.Windows.Forms.TextBox
    Public WithEvents txtShareDays As System.Windows.Forms.TextBox
    Public WithEvents txtMaxCreditCheq As System.Windows.Forms.TextBox
    Public WithEvents txtMaxSaleAward As System.Windows.Forms.TextBox
    Public WithEvents txtMaxReqActDays As System.Windows.Forms.TextBox
    Public WithEvents _lblLabels_7 As System.Windows.Forms.Label
    Public WithEvents _lblLabels_6 As System.Windows.Forms.Label
    Public WithEvents txtBarghashtPer As System.Windows.Forms.TextBox
    Public WithEvents _lblLabels_5 As System.Windows.Forms.Label
    Public WithEvents _lblLabels_4 As System.Windows.Forms.Label
    Public WithEvents _lblLabels_3 As System.Windows.Forms.Label
    Public WithEvents txtBarghashtDays As System.Windows.Forms.TextBox
    Public WithEvents _lblLabels_1 As System.Windows.Forms.Label
    Public WithEvents _lblLabels_0 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Public WithEvents ChkStockDarkhast As System.Windows.Forms.CheckBox
    Public WithEvents txtTaxAst As System.Windows.Forms.TextBox
    Public WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents mskRunningtimer As System.Windows.Forms.MaskedTextBox
    Public WithEvents txtMyDocChap As System.Windows.Forms.TextBox
    Public WithEvents Label2 As System.Windows.Forms.Label
#End Region
End Class
