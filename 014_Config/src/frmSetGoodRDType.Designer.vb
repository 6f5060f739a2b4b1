<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSetGoodRDType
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
	Public WithEvents cmdExitRD As System.Windows.Forms.Button
	Public WithEvents cmdSimilarRD As System.Windows.Forms.Button
	Public WithEvents cmdNewRD As System.Windows.Forms.Button
	Public WithEvents cmdSaveRD As System.Windows.Forms.Button
	Public WithEvents cmdDeleteRD As System.Windows.Forms.Button
    Public WithEvents chkBatchFlagRD As System.Windows.Forms.CheckBox
    Public WithEvents chkBatchEditRD As System.Windows.Forms.CheckBox
    Public WithEvents _stbRDType_TabPage0 As System.Windows.Forms.TabPage
    Public WithEvents Label6RD As System.Windows.Forms.Label
    Public WithEvents Label7RD As System.Windows.Forms.Label
    Public WithEvents Label8RD As System.Windows.Forms.Label
    Public WithEvents Label9RD As System.Windows.Forms.Label
    Public WithEvents optReciveRD As System.Windows.Forms.RadioButton
    Public WithEvents optDeliverRD As System.Windows.Forms.RadioButton
    Public WithEvents _Frame3_21 As System.Windows.Forms.GroupBox
    Public WithEvents txtDrInvCode As System.Windows.Forms.TextBox
    Public WithEvents txtDlvRecType As System.Windows.Forms.TextBox
    Public WithEvents Label13 As System.Windows.Forms.Label
    Public WithEvents Label12 As System.Windows.Forms.Label
    Public WithEvents Frame4 As System.Windows.Forms.GroupBox
    Public WithEvents txtBaseTypeNoRD As System.Windows.Forms.TextBox
    Public WithEvents chkBaseFlagRD As System.Windows.Forms.CheckBox
    Public WithEvents txtBaseNameRD As System.Windows.Forms.TextBox
    Public WithEvents chkBHReterive As System.Windows.Forms.CheckBox
    Public WithEvents chkBIReterive As System.Windows.Forms.CheckBox
    Public WithEvents _optBaseTypeClass_2 As System.Windows.Forms.RadioButton
    Public WithEvents _optBaseTypeClass_1 As System.Windows.Forms.RadioButton
    Public WithEvents _optBaseTypeClass_0 As System.Windows.Forms.RadioButton
    Public WithEvents Frame2 As System.Windows.Forms.GroupBox
    Public WithEvents cmbPrjDetailType As System.Windows.Forms.ComboBox
    Public WithEvents cmbDetailNo As System.Windows.Forms.ComboBox
    Public WithEvents _stbRDType_TabPage1 As System.Windows.Forms.TabPage
    Public WithEvents Label1RD As System.Windows.Forms.Label
    Public WithEvents Label2RD As System.Windows.Forms.Label
    Public WithEvents Label3RD As System.Windows.Forms.Label
    Public WithEvents _optRDType_1 As System.Windows.Forms.RadioButton
    Public WithEvents _optRDType_0 As System.Windows.Forms.RadioButton
    Public WithEvents _Frame1_0 As System.Windows.Forms.GroupBox
    Public WithEvents txtRecDlvType As System.Windows.Forms.TextBox
    Public WithEvents txtRecDlvTypeDesc As System.Windows.Forms.TextBox
    Public WithEvents chkBackFlag As System.Windows.Forms.CheckBox
    Public WithEvents chkDetailNo As System.Windows.Forms.CheckBox
    Public WithEvents chkPrjDetailType As System.Windows.Forms.CheckBox
    Public WithEvents txtRDClassCode As System.Windows.Forms.TextBox
    Public WithEvents txtDetailName As System.Windows.Forms.TextBox
    Public WithEvents txtPrjDetailName As System.Windows.Forms.TextBox
    Public WithEvents chkSecondUnitFlagRD As System.Windows.Forms.CheckBox
    Public WithEvents chkTransFlag As System.Windows.Forms.CheckBox
    Public WithEvents _stbRDType_TabPage2 As System.Windows.Forms.TabPage
    Public WithEvents stbRDType As System.Windows.Forms.TabControl
    Public WithEvents Frame1 As Microsoft.VisualBasic.Compatibility.VB6.GroupBoxArray
    Public WithEvents Frame3 As Microsoft.VisualBasic.Compatibility.VB6.GroupBoxArray
    Public WithEvents Label4 As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents optBaseTypeClass As Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray
    Public WithEvents optRDType As Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdExitRD = New System.Windows.Forms.Button()
        Me.cmdSimilarRD = New System.Windows.Forms.Button()
        Me.cmdNewRD = New System.Windows.Forms.Button()
        Me.cmdSaveRD = New System.Windows.Forms.Button()
        Me.cmdDeleteRD = New System.Windows.Forms.Button()
        Me.stbRDType = New System.Windows.Forms.TabControl()
        Me._stbRDType_TabPage0 = New System.Windows.Forms.TabPage()
        Me.chkBatchFlagRD = New System.Windows.Forms.CheckBox()
        Me.chkBatchEditRD = New System.Windows.Forms.CheckBox()
        Me._stbRDType_TabPage1 = New System.Windows.Forms.TabPage()
        Me.cmbBaseTypeNoRD = New System.Windows.Forms.ComboBox()
        Me.Label6RD = New System.Windows.Forms.Label()
        Me.Label7RD = New System.Windows.Forms.Label()
        Me.Label8RD = New System.Windows.Forms.Label()
        Me.Label9RD = New System.Windows.Forms.Label()
        Me.Frame4 = New System.Windows.Forms.GroupBox()
        Me.cmbDrInvCode = New System.Windows.Forms.ComboBox()
        Me.cmbDlvRecType = New System.Windows.Forms.ComboBox()
        Me._Frame3_21 = New System.Windows.Forms.GroupBox()
        Me.optReciveRD = New System.Windows.Forms.RadioButton()
        Me.optDeliverRD = New System.Windows.Forms.RadioButton()
        Me.txtDrInvCode = New System.Windows.Forms.TextBox()
        Me.txtDlvRecType = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtBaseTypeNoRD = New System.Windows.Forms.TextBox()
        Me.chkBaseFlagRD = New System.Windows.Forms.CheckBox()
        Me.txtBaseNameRD = New System.Windows.Forms.TextBox()
        Me.chkBHReterive = New System.Windows.Forms.CheckBox()
        Me.chkBIReterive = New System.Windows.Forms.CheckBox()
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me._optBaseTypeClass_2 = New System.Windows.Forms.RadioButton()
        Me._optBaseTypeClass_1 = New System.Windows.Forms.RadioButton()
        Me._optBaseTypeClass_0 = New System.Windows.Forms.RadioButton()
        Me.cmbPrjDetailType = New System.Windows.Forms.ComboBox()
        Me.cmbDetailNo = New System.Windows.Forms.ComboBox()
        Me._stbRDType_TabPage2 = New System.Windows.Forms.TabPage()
        Me.cmbRDClassCode = New System.Windows.Forms.ComboBox()
        Me.Label1RD = New System.Windows.Forms.Label()
        Me.Label2RD = New System.Windows.Forms.Label()
        Me.Label3RD = New System.Windows.Forms.Label()
        Me._Frame1_0 = New System.Windows.Forms.GroupBox()
        Me._optRDType_1 = New System.Windows.Forms.RadioButton()
        Me._optRDType_0 = New System.Windows.Forms.RadioButton()
        Me.txtRecDlvType = New System.Windows.Forms.TextBox()
        Me.txtRecDlvTypeDesc = New System.Windows.Forms.TextBox()
        Me.chkBackFlag = New System.Windows.Forms.CheckBox()
        Me.chkDetailNo = New System.Windows.Forms.CheckBox()
        Me.chkPrjDetailType = New System.Windows.Forms.CheckBox()
        Me.txtRDClassCode = New System.Windows.Forms.TextBox()
        Me.txtDetailName = New System.Windows.Forms.TextBox()
        Me.txtPrjDetailName = New System.Windows.Forms.TextBox()
        Me.chkSecondUnitFlagRD = New System.Windows.Forms.CheckBox()
        Me.chkTransFlag = New System.Windows.Forms.CheckBox()
        Me.Frame1 = New Microsoft.VisualBasic.Compatibility.VB6.GroupBoxArray(Me.components)
        Me.Frame3 = New Microsoft.VisualBasic.Compatibility.VB6.GroupBoxArray(Me.components)
        Me.Label4 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.optBaseTypeClass = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
        Me.optRDType = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
        Me.stbRDType.SuspendLayout()
        Me._stbRDType_TabPage0.SuspendLayout()
        Me._stbRDType_TabPage1.SuspendLayout()
        Me.Frame4.SuspendLayout()
        Me._Frame3_21.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me._stbRDType_TabPage2.SuspendLayout()
        Me._Frame1_0.SuspendLayout()
        CType(Me.Frame1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Frame3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optBaseTypeClass, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optRDType, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdExitRD
        '
        Me.cmdExitRD.BackColor = System.Drawing.SystemColors.Control
        Me.cmdExitRD.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdExitRD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdExitRD.Location = New System.Drawing.Point(8, 322)
        Me.cmdExitRD.Name = "cmdExitRD"
        Me.cmdExitRD.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmdExitRD.Size = New System.Drawing.Size(81, 33)
        Me.cmdExitRD.TabIndex = 36
        Me.cmdExitRD.Text = "خروج"
        Me.cmdExitRD.UseVisualStyleBackColor = False
        '
        'cmdSimilarRD
        '
        Me.cmdSimilarRD.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSimilarRD.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSimilarRD.Enabled = False
        Me.cmdSimilarRD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSimilarRD.Location = New System.Drawing.Point(170, 322)
        Me.cmdSimilarRD.Name = "cmdSimilarRD"
        Me.cmdSimilarRD.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmdSimilarRD.Size = New System.Drawing.Size(81, 33)
        Me.cmdSimilarRD.TabIndex = 35
        Me.cmdSimilarRD.Text = "مشابه"
        Me.cmdSimilarRD.UseVisualStyleBackColor = False
        '
        'cmdNewRD
        '
        Me.cmdNewRD.BackColor = System.Drawing.SystemColors.Control
        Me.cmdNewRD.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdNewRD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdNewRD.Location = New System.Drawing.Point(251, 322)
        Me.cmdNewRD.Name = "cmdNewRD"
        Me.cmdNewRD.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmdNewRD.Size = New System.Drawing.Size(81, 33)
        Me.cmdNewRD.TabIndex = 34
        Me.cmdNewRD.Text = "جديد"
        Me.cmdNewRD.UseVisualStyleBackColor = False
        '
        'cmdSaveRD
        '
        Me.cmdSaveRD.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSaveRD.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSaveRD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSaveRD.Location = New System.Drawing.Point(332, 322)
        Me.cmdSaveRD.Name = "cmdSaveRD"
        Me.cmdSaveRD.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmdSaveRD.Size = New System.Drawing.Size(81, 33)
        Me.cmdSaveRD.TabIndex = 33
        Me.cmdSaveRD.Text = "ثبت"
        Me.cmdSaveRD.UseVisualStyleBackColor = False
        '
        'cmdDeleteRD
        '
        Me.cmdDeleteRD.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDeleteRD.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDeleteRD.Enabled = False
        Me.cmdDeleteRD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDeleteRD.Location = New System.Drawing.Point(89, 322)
        Me.cmdDeleteRD.Name = "cmdDeleteRD"
        Me.cmdDeleteRD.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmdDeleteRD.Size = New System.Drawing.Size(81, 33)
        Me.cmdDeleteRD.TabIndex = 32
        Me.cmdDeleteRD.Text = "حذف"
        Me.cmdDeleteRD.UseVisualStyleBackColor = False
        '
        'stbRDType
        '
        Me.stbRDType.Controls.Add(Me._stbRDType_TabPage0)
        Me.stbRDType.Controls.Add(Me._stbRDType_TabPage1)
        Me.stbRDType.Controls.Add(Me._stbRDType_TabPage2)
        Me.stbRDType.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.stbRDType.ItemSize = New System.Drawing.Size(42, 18)
        Me.stbRDType.Location = New System.Drawing.Point(0, 0)
        Me.stbRDType.Name = "stbRDType"
        Me.stbRDType.SelectedIndex = 2
        Me.stbRDType.Size = New System.Drawing.Size(595, 321)
        Me.stbRDType.TabIndex = 31
        '
        '_stbRDType_TabPage0
        '
        Me._stbRDType_TabPage0.Controls.Add(Me.chkBatchFlagRD)
        Me._stbRDType_TabPage0.Controls.Add(Me.chkBatchEditRD)
        Me._stbRDType_TabPage0.Location = New System.Drawing.Point(4, 22)
        Me._stbRDType_TabPage0.Name = "_stbRDType_TabPage0"
        Me._stbRDType_TabPage0.Size = New System.Drawing.Size(587, 295)
        Me._stbRDType_TabPage0.TabIndex = 0
        Me._stbRDType_TabPage0.Text = "سري ساخت"
        '
        'chkBatchFlagRD
        '
        Me.chkBatchFlagRD.BackColor = System.Drawing.SystemColors.Control
        Me.chkBatchFlagRD.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkBatchFlagRD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkBatchFlagRD.Location = New System.Drawing.Point(424, 48)
        Me.chkBatchFlagRD.Name = "chkBatchFlagRD"
        Me.chkBatchFlagRD.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkBatchFlagRD.Size = New System.Drawing.Size(137, 17)
        Me.chkBatchFlagRD.TabIndex = 29
        Me.chkBatchFlagRD.Text = "سري ساخت وارد شود"
        Me.chkBatchFlagRD.UseVisualStyleBackColor = False
        '
        'chkBatchEditRD
        '
        Me.chkBatchEditRD.BackColor = System.Drawing.SystemColors.Control
        Me.chkBatchEditRD.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkBatchEditRD.Enabled = False
        Me.chkBatchEditRD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkBatchEditRD.Location = New System.Drawing.Point(384, 72)
        Me.chkBatchEditRD.Name = "chkBatchEditRD"
        Me.chkBatchEditRD.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkBatchEditRD.Size = New System.Drawing.Size(177, 17)
        Me.chkBatchEditRD.TabIndex = 30
        Me.chkBatchEditRD.Text = "سري ساخت قابل اصلاح باشد"
        Me.chkBatchEditRD.UseVisualStyleBackColor = False
        '
        '_stbRDType_TabPage1
        '
        Me._stbRDType_TabPage1.Controls.Add(Me.cmbBaseTypeNoRD)
        Me._stbRDType_TabPage1.Controls.Add(Me.Label6RD)
        Me._stbRDType_TabPage1.Controls.Add(Me.Label7RD)
        Me._stbRDType_TabPage1.Controls.Add(Me.Label8RD)
        Me._stbRDType_TabPage1.Controls.Add(Me.Label9RD)
        Me._stbRDType_TabPage1.Controls.Add(Me.Frame4)
        Me._stbRDType_TabPage1.Controls.Add(Me.txtBaseTypeNoRD)
        Me._stbRDType_TabPage1.Controls.Add(Me.chkBaseFlagRD)
        Me._stbRDType_TabPage1.Controls.Add(Me.txtBaseNameRD)
        Me._stbRDType_TabPage1.Controls.Add(Me.chkBHReterive)
        Me._stbRDType_TabPage1.Controls.Add(Me.chkBIReterive)
        Me._stbRDType_TabPage1.Controls.Add(Me.Frame2)
        Me._stbRDType_TabPage1.Controls.Add(Me.cmbPrjDetailType)
        Me._stbRDType_TabPage1.Controls.Add(Me.cmbDetailNo)
        Me._stbRDType_TabPage1.Location = New System.Drawing.Point(4, 22)
        Me._stbRDType_TabPage1.Name = "_stbRDType_TabPage1"
        Me._stbRDType_TabPage1.Size = New System.Drawing.Size(587, 295)
        Me._stbRDType_TabPage1.TabIndex = 1
        Me._stbRDType_TabPage1.Text = "ارجاعات"
        '
        'cmbBaseTypeNoRD
        '
        Me.cmbBaseTypeNoRD.DisplayMember = "typeDesc"
        Me.cmbBaseTypeNoRD.Enabled = False
        Me.cmbBaseTypeNoRD.FormattingEnabled = True
        Me.cmbBaseTypeNoRD.Location = New System.Drawing.Point(296, 128)
        Me.cmbBaseTypeNoRD.Name = "cmbBaseTypeNoRD"
        Me.cmbBaseTypeNoRD.Size = New System.Drawing.Size(170, 21)
        Me.cmbBaseTypeNoRD.TabIndex = 54
        Me.cmbBaseTypeNoRD.ValueMember = "TypeCode"
        '
        'Label6RD
        '
        Me.Label6RD.AutoSize = True
        Me.Label6RD.BackColor = System.Drawing.SystemColors.Control
        Me.Label6RD.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6RD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6RD.Location = New System.Drawing.Point(536, 112)
        Me.Label6RD.Name = "Label6RD"
        Me.Label6RD.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label6RD.Size = New System.Drawing.Size(40, 13)
        Me.Label6RD.TabIndex = 42
        Me.Label6RD.Text = "نام مبنا"
        '
        'Label7RD
        '
        Me.Label7RD.AutoSize = True
        Me.Label7RD.BackColor = System.Drawing.SystemColors.Control
        Me.Label7RD.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7RD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7RD.Location = New System.Drawing.Point(519, 136)
        Me.Label7RD.Name = "Label7RD"
        Me.Label7RD.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label7RD.Size = New System.Drawing.Size(57, 13)
        Me.Label7RD.TabIndex = 43
        Me.Label7RD.Text = "شماره مبنا"
        '
        'Label8RD
        '
        Me.Label8RD.AutoSize = True
        Me.Label8RD.BackColor = System.Drawing.SystemColors.Control
        Me.Label8RD.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8RD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8RD.Location = New System.Drawing.Point(194, 72)
        Me.Label8RD.Name = "Label8RD"
        Me.Label8RD.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label8RD.Size = New System.Drawing.Size(65, 13)
        Me.Label8RD.TabIndex = 44
        Me.Label8RD.Text = "تفصيل اول از"
        Me.Label8RD.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label9RD
        '
        Me.Label9RD.AutoSize = True
        Me.Label9RD.BackColor = System.Drawing.SystemColors.Control
        Me.Label9RD.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9RD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9RD.Location = New System.Drawing.Point(192, 96)
        Me.Label9RD.Name = "Label9RD"
        Me.Label9RD.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label9RD.Size = New System.Drawing.Size(67, 13)
        Me.Label9RD.TabIndex = 45
        Me.Label9RD.Text = "تفصيل دوم از"
        Me.Label9RD.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Frame4
        '
        Me.Frame4.BackColor = System.Drawing.SystemColors.Control
        Me.Frame4.Controls.Add(Me.cmbDrInvCode)
        Me.Frame4.Controls.Add(Me.cmbDlvRecType)
        Me.Frame4.Controls.Add(Me._Frame3_21)
        Me.Frame4.Controls.Add(Me.txtDrInvCode)
        Me.Frame4.Controls.Add(Me.txtDlvRecType)
        Me.Frame4.Controls.Add(Me.Label13)
        Me.Frame4.Controls.Add(Me.Label12)
        Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame4.Location = New System.Drawing.Point(24, 185)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Frame4.Size = New System.Drawing.Size(553, 105)
        Me.Frame4.TabIndex = 49
        Me.Frame4.TabStop = False
        Me.Frame4.Text = "صدور رسيد / تحويل هاي خودکار"
        '
        'cmbDrInvCode
        '
        Me.cmbDrInvCode.DisplayMember = "typeDesc"
        Me.cmbDrInvCode.Enabled = False
        Me.cmbDrInvCode.FormattingEnabled = True
        Me.cmbDrInvCode.Location = New System.Drawing.Point(22, 32)
        Me.cmbDrInvCode.Name = "cmbDrInvCode"
        Me.cmbDrInvCode.Size = New System.Drawing.Size(228, 21)
        Me.cmbDrInvCode.TabIndex = 54
        Me.cmbDrInvCode.ValueMember = "typecode"
        '
        'cmbDlvRecType
        '
        Me.cmbDlvRecType.DisplayMember = "typeDesc"
        Me.cmbDlvRecType.Enabled = False
        Me.cmbDlvRecType.FormattingEnabled = True
        Me.cmbDlvRecType.Location = New System.Drawing.Point(22, 59)
        Me.cmbDlvRecType.Name = "cmbDlvRecType"
        Me.cmbDlvRecType.Size = New System.Drawing.Size(228, 21)
        Me.cmbDlvRecType.TabIndex = 53
        Me.cmbDlvRecType.ValueMember = "typeCode"
        '
        '_Frame3_21
        '
        Me._Frame3_21.BackColor = System.Drawing.SystemColors.Control
        Me._Frame3_21.Controls.Add(Me.optReciveRD)
        Me._Frame3_21.Controls.Add(Me.optDeliverRD)
        Me._Frame3_21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.SetIndex(Me._Frame3_21, CType(21, Short))
        Me._Frame3_21.Location = New System.Drawing.Point(448, 24)
        Me._Frame3_21.Name = "_Frame3_21"
        Me._Frame3_21.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._Frame3_21.Size = New System.Drawing.Size(89, 65)
        Me._Frame3_21.TabIndex = 50
        Me._Frame3_21.TabStop = False
        Me._Frame3_21.Text = "رسيد  / تحويل"
        '
        'optReciveRD
        '
        Me.optReciveRD.BackColor = System.Drawing.SystemColors.Control
        Me.optReciveRD.Cursor = System.Windows.Forms.Cursors.Default
        Me.optReciveRD.Enabled = False
        Me.optReciveRD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optReciveRD.Location = New System.Drawing.Point(24, 16)
        Me.optReciveRD.Name = "optReciveRD"
        Me.optReciveRD.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.optReciveRD.Size = New System.Drawing.Size(51, 19)
        Me.optReciveRD.TabIndex = 23
        Me.optReciveRD.TabStop = True
        Me.optReciveRD.Text = "رسيد"
        Me.optReciveRD.UseVisualStyleBackColor = False
        '
        'optDeliverRD
        '
        Me.optDeliverRD.BackColor = System.Drawing.SystemColors.Control
        Me.optDeliverRD.Cursor = System.Windows.Forms.Cursors.Default
        Me.optDeliverRD.Enabled = False
        Me.optDeliverRD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optDeliverRD.Location = New System.Drawing.Point(17, 40)
        Me.optDeliverRD.Name = "optDeliverRD"
        Me.optDeliverRD.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.optDeliverRD.Size = New System.Drawing.Size(58, 18)
        Me.optDeliverRD.TabIndex = 24
        Me.optDeliverRD.TabStop = True
        Me.optDeliverRD.Text = "تحويل"
        Me.optDeliverRD.UseVisualStyleBackColor = False
        '
        'txtDrInvCode
        '
        Me.txtDrInvCode.AcceptsReturn = True
        Me.txtDrInvCode.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.txtDrInvCode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDrInvCode.Enabled = False
        Me.txtDrInvCode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDrInvCode.Location = New System.Drawing.Point(256, 32)
        Me.txtDrInvCode.MaxLength = 0
        Me.txtDrInvCode.Name = "txtDrInvCode"
        Me.txtDrInvCode.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtDrInvCode.Size = New System.Drawing.Size(41, 21)
        Me.txtDrInvCode.TabIndex = 27
        Me.txtDrInvCode.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtDlvRecType
        '
        Me.txtDlvRecType.AcceptsReturn = True
        Me.txtDlvRecType.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.txtDlvRecType.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDlvRecType.Enabled = False
        Me.txtDlvRecType.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDlvRecType.Location = New System.Drawing.Point(256, 56)
        Me.txtDlvRecType.MaxLength = 0
        Me.txtDlvRecType.Name = "txtDlvRecType"
        Me.txtDlvRecType.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtDlvRecType.Size = New System.Drawing.Size(41, 21)
        Me.txtDlvRecType.TabIndex = 25
        Me.txtDlvRecType.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.SystemColors.Control
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(312, 40)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label13.Size = New System.Drawing.Size(24, 13)
        Me.Label13.TabIndex = 52
        Me.Label13.Text = "انبار"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.SystemColors.Control
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(304, 64)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label12.Size = New System.Drawing.Size(119, 13)
        Me.Label12.TabIndex = 51
        Me.Label12.Text = "شماره نوع رسيد / تحويل"
        '
        'txtBaseTypeNoRD
        '
        Me.txtBaseTypeNoRD.AcceptsReturn = True
        Me.txtBaseTypeNoRD.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.txtBaseTypeNoRD.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBaseTypeNoRD.Enabled = False
        Me.txtBaseTypeNoRD.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtBaseTypeNoRD.Location = New System.Drawing.Point(472, 128)
        Me.txtBaseTypeNoRD.MaxLength = 0
        Me.txtBaseTypeNoRD.Name = "txtBaseTypeNoRD"
        Me.txtBaseTypeNoRD.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtBaseTypeNoRD.Size = New System.Drawing.Size(41, 21)
        Me.txtBaseTypeNoRD.TabIndex = 18
        Me.txtBaseTypeNoRD.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'chkBaseFlagRD
        '
        Me.chkBaseFlagRD.BackColor = System.Drawing.SystemColors.Control
        Me.chkBaseFlagRD.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkBaseFlagRD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkBaseFlagRD.Location = New System.Drawing.Point(487, 24)
        Me.chkBaseFlagRD.Name = "chkBaseFlagRD"
        Me.chkBaseFlagRD.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkBaseFlagRD.Size = New System.Drawing.Size(82, 19)
        Me.chkBaseFlagRD.TabIndex = 13
        Me.chkBaseFlagRD.Text = "مبنا دارد"
        Me.chkBaseFlagRD.UseVisualStyleBackColor = False
        '
        'txtBaseNameRD
        '
        Me.txtBaseNameRD.AcceptsReturn = True
        Me.txtBaseNameRD.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.txtBaseNameRD.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBaseNameRD.Enabled = False
        Me.txtBaseNameRD.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtBaseNameRD.Location = New System.Drawing.Point(296, 104)
        Me.txtBaseNameRD.MaxLength = 0
        Me.txtBaseNameRD.Name = "txtBaseNameRD"
        Me.txtBaseNameRD.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtBaseNameRD.Size = New System.Drawing.Size(217, 21)
        Me.txtBaseNameRD.TabIndex = 17
        Me.txtBaseNameRD.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'chkBHReterive
        '
        Me.chkBHReterive.BackColor = System.Drawing.SystemColors.Control
        Me.chkBHReterive.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkBHReterive.Enabled = False
        Me.chkBHReterive.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkBHReterive.Location = New System.Drawing.Point(109, 18)
        Me.chkBHReterive.Name = "chkBHReterive"
        Me.chkBHReterive.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkBHReterive.Size = New System.Drawing.Size(138, 25)
        Me.chkBHReterive.TabIndex = 20
        Me.chkBHReterive.Text = "بازيابي سربرگ"
        Me.chkBHReterive.UseVisualStyleBackColor = False
        '
        'chkBIReterive
        '
        Me.chkBIReterive.BackColor = System.Drawing.SystemColors.Control
        Me.chkBIReterive.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkBIReterive.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkBIReterive.Location = New System.Drawing.Point(443, 160)
        Me.chkBIReterive.Name = "chkBIReterive"
        Me.chkBIReterive.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkBIReterive.Size = New System.Drawing.Size(126, 19)
        Me.chkBIReterive.TabIndex = 22
        Me.chkBIReterive.Text = "اقلام بازيابي شود"
        Me.chkBIReterive.UseVisualStyleBackColor = False
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me._optBaseTypeClass_2)
        Me.Frame2.Controls.Add(Me._optBaseTypeClass_1)
        Me.Frame2.Controls.Add(Me._optBaseTypeClass_0)
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(296, 56)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Frame2.Size = New System.Drawing.Size(273, 41)
        Me.Frame2.TabIndex = 47
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "نوع مبنا"
        '
        '_optBaseTypeClass_2
        '
        Me._optBaseTypeClass_2.BackColor = System.Drawing.SystemColors.Control
        Me._optBaseTypeClass_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._optBaseTypeClass_2.Enabled = False
        Me._optBaseTypeClass_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optBaseTypeClass.SetIndex(Me._optBaseTypeClass_2, CType(2, Short))
        Me._optBaseTypeClass_2.Location = New System.Drawing.Point(6, 14)
        Me._optBaseTypeClass_2.Name = "_optBaseTypeClass_2"
        Me._optBaseTypeClass_2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._optBaseTypeClass_2.Size = New System.Drawing.Size(58, 21)
        Me._optBaseTypeClass_2.TabIndex = 16
        Me._optBaseTypeClass_2.TabStop = True
        Me._optBaseTypeClass_2.Text = "مبنا"
        Me._optBaseTypeClass_2.UseVisualStyleBackColor = False
        '
        '_optBaseTypeClass_1
        '
        Me._optBaseTypeClass_1.BackColor = System.Drawing.SystemColors.Control
        Me._optBaseTypeClass_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._optBaseTypeClass_1.Enabled = False
        Me._optBaseTypeClass_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optBaseTypeClass.SetIndex(Me._optBaseTypeClass_1, CType(1, Short))
        Me._optBaseTypeClass_1.Location = New System.Drawing.Point(111, 14)
        Me._optBaseTypeClass_1.Name = "_optBaseTypeClass_1"
        Me._optBaseTypeClass_1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._optBaseTypeClass_1.Size = New System.Drawing.Size(66, 17)
        Me._optBaseTypeClass_1.TabIndex = 15
        Me._optBaseTypeClass_1.TabStop = True
        Me._optBaseTypeClass_1.Text = "تحويل"
        Me._optBaseTypeClass_1.UseVisualStyleBackColor = False
        '
        '_optBaseTypeClass_0
        '
        Me._optBaseTypeClass_0.BackColor = System.Drawing.SystemColors.Control
        Me._optBaseTypeClass_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._optBaseTypeClass_0.Enabled = False
        Me._optBaseTypeClass_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optBaseTypeClass.SetIndex(Me._optBaseTypeClass_0, CType(0, Short))
        Me._optBaseTypeClass_0.Location = New System.Drawing.Point(200, 14)
        Me._optBaseTypeClass_0.Name = "_optBaseTypeClass_0"
        Me._optBaseTypeClass_0.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._optBaseTypeClass_0.Size = New System.Drawing.Size(62, 17)
        Me._optBaseTypeClass_0.TabIndex = 14
        Me._optBaseTypeClass_0.TabStop = True
        Me._optBaseTypeClass_0.Text = "رسيد"
        Me._optBaseTypeClass_0.UseVisualStyleBackColor = False
        '
        'cmbPrjDetailType
        '
        Me.cmbPrjDetailType.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.cmbPrjDetailType.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbPrjDetailType.Enabled = False
        Me.cmbPrjDetailType.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbPrjDetailType.Location = New System.Drawing.Point(24, 96)
        Me.cmbPrjDetailType.Name = "cmbPrjDetailType"
        Me.cmbPrjDetailType.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmbPrjDetailType.Size = New System.Drawing.Size(153, 21)
        Me.cmbPrjDetailType.TabIndex = 21
        '
        'cmbDetailNo
        '
        Me.cmbDetailNo.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.cmbDetailNo.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbDetailNo.Enabled = False
        Me.cmbDetailNo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbDetailNo.Items.AddRange(New Object() {"    ", "تفصيل اول ", "تفصيل دوم"})
        Me.cmbDetailNo.Location = New System.Drawing.Point(24, 72)
        Me.cmbDetailNo.Name = "cmbDetailNo"
        Me.cmbDetailNo.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmbDetailNo.Size = New System.Drawing.Size(153, 21)
        Me.cmbDetailNo.TabIndex = 53
        '
        '_stbRDType_TabPage2
        '
        Me._stbRDType_TabPage2.Controls.Add(Me.cmbRDClassCode)
        Me._stbRDType_TabPage2.Controls.Add(Me.Label1RD)
        Me._stbRDType_TabPage2.Controls.Add(Me.Label2RD)
        Me._stbRDType_TabPage2.Controls.Add(Me.Label3RD)
        Me._stbRDType_TabPage2.Controls.Add(Me._Frame1_0)
        Me._stbRDType_TabPage2.Controls.Add(Me.txtRecDlvType)
        Me._stbRDType_TabPage2.Controls.Add(Me.txtRecDlvTypeDesc)
        Me._stbRDType_TabPage2.Controls.Add(Me.chkBackFlag)
        Me._stbRDType_TabPage2.Controls.Add(Me.chkDetailNo)
        Me._stbRDType_TabPage2.Controls.Add(Me.chkPrjDetailType)
        Me._stbRDType_TabPage2.Controls.Add(Me.txtRDClassCode)
        Me._stbRDType_TabPage2.Controls.Add(Me.txtDetailName)
        Me._stbRDType_TabPage2.Controls.Add(Me.txtPrjDetailName)
        Me._stbRDType_TabPage2.Controls.Add(Me.chkSecondUnitFlagRD)
        Me._stbRDType_TabPage2.Controls.Add(Me.chkTransFlag)
        Me._stbRDType_TabPage2.Location = New System.Drawing.Point(4, 22)
        Me._stbRDType_TabPage2.Name = "_stbRDType_TabPage2"
        Me._stbRDType_TabPage2.Size = New System.Drawing.Size(587, 295)
        Me._stbRDType_TabPage2.TabIndex = 2
        Me._stbRDType_TabPage2.Text = "معرفي"
        '
        'cmbRDClassCode
        '
        Me.cmbRDClassCode.DisplayMember = "typeName"
        Me.cmbRDClassCode.FormattingEnabled = True
        Me.cmbRDClassCode.Location = New System.Drawing.Point(176, 168)
        Me.cmbRDClassCode.Name = "cmbRDClassCode"
        Me.cmbRDClassCode.Size = New System.Drawing.Size(250, 21)
        Me.cmbRDClassCode.TabIndex = 41
        Me.cmbRDClassCode.ValueMember = "typecode"
        '
        'Label1RD
        '
        Me.Label1RD.AutoSize = True
        Me.Label1RD.BackColor = System.Drawing.SystemColors.Control
        Me.Label1RD.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1RD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1RD.Location = New System.Drawing.Point(368, 48)
        Me.Label1RD.Name = "Label1RD"
        Me.Label1RD.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label1RD.Size = New System.Drawing.Size(21, 13)
        Me.Label1RD.TabIndex = 38
        Me.Label1RD.Text = " كد"
        Me.Label1RD.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label2RD
        '
        Me.Label2RD.AutoSize = True
        Me.Label2RD.BackColor = System.Drawing.SystemColors.Control
        Me.Label2RD.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2RD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2RD.Location = New System.Drawing.Point(344, 72)
        Me.Label2RD.Name = "Label2RD"
        Me.Label2RD.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label2RD.Size = New System.Drawing.Size(51, 13)
        Me.Label2RD.TabIndex = 39
        Me.Label2RD.Text = " شرح نوع"
        Me.Label2RD.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label3RD
        '
        Me.Label3RD.AutoSize = True
        Me.Label3RD.BackColor = System.Drawing.SystemColors.Control
        Me.Label3RD.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3RD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3RD.Location = New System.Drawing.Point(488, 168)
        Me.Label3RD.Name = "Label3RD"
        Me.Label3RD.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label3RD.Size = New System.Drawing.Size(90, 13)
        Me.Label3RD.TabIndex = 40
        Me.Label3RD.Text = "کلاس رسيد تحويل"
        Me.Label3RD.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_Frame1_0
        '
        Me._Frame1_0.BackColor = System.Drawing.SystemColors.Control
        Me._Frame1_0.Controls.Add(Me._optRDType_1)
        Me._Frame1_0.Controls.Add(Me._optRDType_0)
        Me._Frame1_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.SetIndex(Me._Frame1_0, CType(0, Short))
        Me._Frame1_0.Location = New System.Drawing.Point(408, 32)
        Me._Frame1_0.Name = "_Frame1_0"
        Me._Frame1_0.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._Frame1_0.Size = New System.Drawing.Size(169, 57)
        Me._Frame1_0.TabIndex = 37
        Me._Frame1_0.TabStop = False
        Me._Frame1_0.Text = "نوع"
        '
        '_optRDType_1
        '
        Me._optRDType_1.BackColor = System.Drawing.SystemColors.Control
        Me._optRDType_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._optRDType_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optRDType.SetIndex(Me._optRDType_1, CType(1, Short))
        Me._optRDType_1.Location = New System.Drawing.Point(16, 24)
        Me._optRDType_1.Name = "_optRDType_1"
        Me._optRDType_1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._optRDType_1.Size = New System.Drawing.Size(57, 19)
        Me._optRDType_1.TabIndex = 1
        Me._optRDType_1.TabStop = True
        Me._optRDType_1.Text = "تحويل"
        Me._optRDType_1.UseVisualStyleBackColor = False
        '
        '_optRDType_0
        '
        Me._optRDType_0.BackColor = System.Drawing.SystemColors.Control
        Me._optRDType_0.Checked = True
        Me._optRDType_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._optRDType_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optRDType.SetIndex(Me._optRDType_0, CType(0, Short))
        Me._optRDType_0.Location = New System.Drawing.Point(108, 24)
        Me._optRDType_0.Name = "_optRDType_0"
        Me._optRDType_0.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._optRDType_0.Size = New System.Drawing.Size(54, 19)
        Me._optRDType_0.TabIndex = 0
        Me._optRDType_0.TabStop = True
        Me._optRDType_0.Text = "رسيد"
        Me._optRDType_0.UseVisualStyleBackColor = False
        '
        'txtRecDlvType
        '
        Me.txtRecDlvType.AcceptsReturn = True
        Me.txtRecDlvType.BackColor = System.Drawing.SystemColors.Window
        Me.txtRecDlvType.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtRecDlvType.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRecDlvType.Location = New System.Drawing.Point(248, 40)
        Me.txtRecDlvType.MaxLength = 0
        Me.txtRecDlvType.Name = "txtRecDlvType"
        Me.txtRecDlvType.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtRecDlvType.Size = New System.Drawing.Size(65, 21)
        Me.txtRecDlvType.TabIndex = 2
        Me.txtRecDlvType.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtRecDlvTypeDesc
        '
        Me.txtRecDlvTypeDesc.AcceptsReturn = True
        Me.txtRecDlvTypeDesc.BackColor = System.Drawing.SystemColors.Window
        Me.txtRecDlvTypeDesc.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtRecDlvTypeDesc.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRecDlvTypeDesc.Location = New System.Drawing.Point(40, 64)
        Me.txtRecDlvTypeDesc.MaxLength = 0
        Me.txtRecDlvTypeDesc.Name = "txtRecDlvTypeDesc"
        Me.txtRecDlvTypeDesc.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtRecDlvTypeDesc.Size = New System.Drawing.Size(273, 21)
        Me.txtRecDlvTypeDesc.TabIndex = 3
        Me.txtRecDlvTypeDesc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'chkBackFlag
        '
        Me.chkBackFlag.BackColor = System.Drawing.SystemColors.Control
        Me.chkBackFlag.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkBackFlag.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkBackFlag.Location = New System.Drawing.Point(464, 110)
        Me.chkBackFlag.Name = "chkBackFlag"
        Me.chkBackFlag.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkBackFlag.Size = New System.Drawing.Size(113, 17)
        Me.chkBackFlag.TabIndex = 4
        Me.chkBackFlag.Text = "از نوع برگشت است"
        Me.chkBackFlag.UseVisualStyleBackColor = False
        '
        'chkDetailNo
        '
        Me.chkDetailNo.BackColor = System.Drawing.SystemColors.Control
        Me.chkDetailNo.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkDetailNo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDetailNo.Location = New System.Drawing.Point(464, 216)
        Me.chkDetailNo.Name = "chkDetailNo"
        Me.chkDetailNo.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkDetailNo.Size = New System.Drawing.Size(113, 17)
        Me.chkDetailNo.TabIndex = 7
        Me.chkDetailNo.Text = "تفصيل اول دارد"
        Me.chkDetailNo.UseVisualStyleBackColor = False
        '
        'chkPrjDetailType
        '
        Me.chkPrjDetailType.BackColor = System.Drawing.SystemColors.Control
        Me.chkPrjDetailType.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkPrjDetailType.Enabled = False
        Me.chkPrjDetailType.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPrjDetailType.Location = New System.Drawing.Point(448, 240)
        Me.chkPrjDetailType.Name = "chkPrjDetailType"
        Me.chkPrjDetailType.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkPrjDetailType.Size = New System.Drawing.Size(129, 17)
        Me.chkPrjDetailType.TabIndex = 9
        Me.chkPrjDetailType.Text = "تفصيل دوم دارد"
        Me.chkPrjDetailType.UseVisualStyleBackColor = False
        '
        'txtRDClassCode
        '
        Me.txtRDClassCode.AcceptsReturn = True
        Me.txtRDClassCode.BackColor = System.Drawing.SystemColors.Window
        Me.txtRDClassCode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtRDClassCode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRDClassCode.Location = New System.Drawing.Point(432, 168)
        Me.txtRDClassCode.MaxLength = 0
        Me.txtRDClassCode.Name = "txtRDClassCode"
        Me.txtRDClassCode.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtRDClassCode.Size = New System.Drawing.Size(49, 21)
        Me.txtRDClassCode.TabIndex = 5
        Me.txtRDClassCode.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtDetailName
        '
        Me.txtDetailName.AcceptsReturn = True
        Me.txtDetailName.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.txtDetailName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDetailName.Enabled = False
        Me.txtDetailName.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDetailName.Location = New System.Drawing.Point(176, 214)
        Me.txtDetailName.MaxLength = 0
        Me.txtDetailName.Name = "txtDetailName"
        Me.txtDetailName.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtDetailName.Size = New System.Drawing.Size(257, 21)
        Me.txtDetailName.TabIndex = 8
        Me.txtDetailName.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtPrjDetailName
        '
        Me.txtPrjDetailName.AcceptsReturn = True
        Me.txtPrjDetailName.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.txtPrjDetailName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPrjDetailName.Enabled = False
        Me.txtPrjDetailName.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPrjDetailName.Location = New System.Drawing.Point(176, 240)
        Me.txtPrjDetailName.MaxLength = 0
        Me.txtPrjDetailName.Name = "txtPrjDetailName"
        Me.txtPrjDetailName.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtPrjDetailName.Size = New System.Drawing.Size(257, 21)
        Me.txtPrjDetailName.TabIndex = 10
        Me.txtPrjDetailName.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'chkSecondUnitFlagRD
        '
        Me.chkSecondUnitFlagRD.BackColor = System.Drawing.SystemColors.Control
        Me.chkSecondUnitFlagRD.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkSecondUnitFlagRD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSecondUnitFlagRD.Location = New System.Drawing.Point(424, 271)
        Me.chkSecondUnitFlagRD.Name = "chkSecondUnitFlagRD"
        Me.chkSecondUnitFlagRD.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkSecondUnitFlagRD.Size = New System.Drawing.Size(153, 17)
        Me.chkSecondUnitFlagRD.TabIndex = 11
        Me.chkSecondUnitFlagRD.Text = "واحد دوم کالا فعال شود"
        Me.chkSecondUnitFlagRD.UseVisualStyleBackColor = False
        '
        'chkTransFlag
        '
        Me.chkTransFlag.BackColor = System.Drawing.SystemColors.Control
        Me.chkTransFlag.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkTransFlag.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkTransFlag.Location = New System.Drawing.Point(224, 271)
        Me.chkTransFlag.Name = "chkTransFlag"
        Me.chkTransFlag.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkTransFlag.Size = New System.Drawing.Size(161, 17)
        Me.chkTransFlag.TabIndex = 12
        Me.chkTransFlag.Text = "اطلاعات حمل نگهداري شود"
        Me.chkTransFlag.UseVisualStyleBackColor = False
        '
        'frmSetGoodRDType
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(599, 358)
        Me.Controls.Add(Me.cmdExitRD)
        Me.Controls.Add(Me.cmdSimilarRD)
        Me.Controls.Add(Me.cmdNewRD)
        Me.Controls.Add(Me.cmdSaveRD)
        Me.Controls.Add(Me.cmdDeleteRD)
        Me.Controls.Add(Me.stbRDType)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Location = New System.Drawing.Point(3, 29)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSetGoodRDType"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "تنظيم انواع رسيد /تحويل"
        Me.stbRDType.ResumeLayout(False)
        Me._stbRDType_TabPage0.ResumeLayout(False)
        Me._stbRDType_TabPage1.ResumeLayout(False)
        Me._stbRDType_TabPage1.PerformLayout()
        Me.Frame4.ResumeLayout(False)
        Me.Frame4.PerformLayout()
        Me._Frame3_21.ResumeLayout(False)
        Me.Frame2.ResumeLayout(False)
        Me._stbRDType_TabPage2.ResumeLayout(False)
        Me._stbRDType_TabPage2.PerformLayout()
        Me._Frame1_0.ResumeLayout(False)
        CType(Me.Frame1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Frame3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optBaseTypeClass, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optRDType, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmbBaseTypeNoRD As System.Windows.Forms.ComboBox
    Friend WithEvents cmbRDClassCode As System.Windows.Forms.ComboBox
    Friend WithEvents cmbDrInvCode As System.Windows.Forms.ComboBox
    Friend WithEvents cmbDlvRecType As System.Windows.Forms.ComboBox
#End Region
End Class
