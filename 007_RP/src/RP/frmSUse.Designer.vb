Namespace RP
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmSUse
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

    Public WithEvents RPID As System.Windows.Forms.TextBox
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Frame3 As System.Windows.Forms.GroupBox
    Public WithEvents txtgrpRPDesc As System.Windows.Forms.TextBox
    Public WithEvents txtgrpRPCode As System.Windows.Forms.TextBox
    Public WithEvents chkDetail2 As System.Windows.Forms.CheckBox
    Public WithEvents chkDetail1 As System.Windows.Forms.CheckBox
    Public WithEvents cmbBaseType As System.Windows.Forms.ComboBox
    Public WithEvents cmdHelp2 As System.Windows.Forms.Button
    Public WithEvents txtMaliatAstDesc As System.Windows.Forms.TextBox
    Public WithEvents txtMaliatAstCode As System.Windows.Forms.TextBox
    Public WithEvents cmbMaliatPercent As System.Windows.Forms.ComboBox
    Public WithEvents chkMaliatFlag As System.Windows.Forms.CheckBox
    Public WithEvents cmdHelp As System.Windows.Forms.Button
    Public WithEvents AstCode As System.Windows.Forms.TextBox
    Public WithEvents AstDesc As System.Windows.Forms.TextBox
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents lblMaliatAst As System.Windows.Forms.Label
    Public WithEvents lblMaliat As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Frame2 As System.Windows.Forms.GroupBox
    Public WithEvents cmdExit As System.Windows.Forms.Button
    Public WithEvents cmdDel As System.Windows.Forms.Button
    Public WithEvents cmdIns As System.Windows.Forms.Button
    Public WithEvents cmdSave As System.Windows.Forms.Button
    Public WithEvents Frame4 As System.Windows.Forms.GroupBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSUse))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Frame3 = New System.Windows.Forms.GroupBox
        Me.RPID = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Frame2 = New System.Windows.Forms.GroupBox
        Me.RPDsc = New System.Windows.Forms.TextBox
        Me.dtcBaseTypeNo = New System.Windows.Forms.ComboBox
        Me.txtgrpRPDesc = New System.Windows.Forms.TextBox
        Me.txtgrpRPCode = New System.Windows.Forms.TextBox
        Me.chkDetail2 = New System.Windows.Forms.CheckBox
        Me.chkDetail1 = New System.Windows.Forms.CheckBox
        Me.cmbBaseType = New System.Windows.Forms.ComboBox
        Me.cmdHelp2 = New System.Windows.Forms.Button
        Me.txtMaliatAstDesc = New System.Windows.Forms.TextBox
        Me.txtMaliatAstCode = New System.Windows.Forms.TextBox
        Me.cmbMaliatPercent = New System.Windows.Forms.ComboBox
        Me.chkMaliatFlag = New System.Windows.Forms.CheckBox
        Me.cmdHelp = New System.Windows.Forms.Button
        Me.AstCode = New System.Windows.Forms.TextBox
        Me.AstDesc = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.lblMaliatAst = New System.Windows.Forms.Label
        Me.lblMaliat = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Frame4 = New System.Windows.Forms.GroupBox
        Me.cmdExit = New System.Windows.Forms.Button
        Me.cmdDel = New System.Windows.Forms.Button
        Me.cmdIns = New System.Windows.Forms.Button
        Me.cmdSave = New System.Windows.Forms.Button
        Me.adcAstSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.adcRPTypeSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.adcRPType = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel
        Me.BindingNavigatorMoveFirstItem = New System.Windows.Forms.ToolStripButton
        Me.BindingNavigatorMovePreviousItem = New System.Windows.Forms.ToolStripButton
        Me.BindingNavigatorSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.BindingNavigatorPositionItem = New System.Windows.Forms.ToolStripTextBox
        Me.BindingNavigatorSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.BindingNavigatorMoveNextItem = New System.Windows.Forms.ToolStripButton
        Me.BindingNavigatorMoveLastItem = New System.Windows.Forms.ToolStripButton
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.Frame3.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me.Frame4.SuspendLayout()
        CType(Me.adcAstSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.adcRPTypeSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.adcRPType, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.adcRPType.SuspendLayout()
        Me.SuspendLayout()
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.Color.Transparent
        Me.Frame3.Controls.Add(Me.RPID)
        Me.Frame3.Controls.Add(Me.Label1)
        Me.Frame3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.Location = New System.Drawing.Point(88, 0)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Frame3.Size = New System.Drawing.Size(353, 41)
        Me.Frame3.TabIndex = 17
        Me.Frame3.TabStop = False
        '
        'RPID
        '
        Me.RPID.AcceptsReturn = True
        Me.RPID.BackColor = System.Drawing.SystemColors.Window
        Me.RPID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.RPID.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.RPID.Enabled = False
        Me.RPID.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.RPID.ForeColor = System.Drawing.Color.Black
        Me.RPID.Location = New System.Drawing.Point(248, 14)
        Me.RPID.MaxLength = 6
        Me.RPID.Name = "RPID"
        Me.RPID.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RPID.Size = New System.Drawing.Size(57, 22)
        Me.RPID.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(312, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(33, 17)
        Me.Label1.TabIndex = 18
        Me.Label1.Text = ": كد"
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.Color.Transparent
        Me.Frame2.Controls.Add(Me.RPDsc)
        Me.Frame2.Controls.Add(Me.dtcBaseTypeNo)
        Me.Frame2.Controls.Add(Me.txtgrpRPDesc)
        Me.Frame2.Controls.Add(Me.txtgrpRPCode)
        Me.Frame2.Controls.Add(Me.chkDetail2)
        Me.Frame2.Controls.Add(Me.chkDetail1)
        Me.Frame2.Controls.Add(Me.cmbBaseType)
        Me.Frame2.Controls.Add(Me.cmdHelp2)
        Me.Frame2.Controls.Add(Me.txtMaliatAstDesc)
        Me.Frame2.Controls.Add(Me.txtMaliatAstCode)
        Me.Frame2.Controls.Add(Me.cmbMaliatPercent)
        Me.Frame2.Controls.Add(Me.chkMaliatFlag)
        Me.Frame2.Controls.Add(Me.cmdHelp)
        Me.Frame2.Controls.Add(Me.AstCode)
        Me.Frame2.Controls.Add(Me.AstDesc)
        Me.Frame2.Controls.Add(Me.Label5)
        Me.Frame2.Controls.Add(Me.Label4)
        Me.Frame2.Controls.Add(Me.lblMaliatAst)
        Me.Frame2.Controls.Add(Me.lblMaliat)
        Me.Frame2.Controls.Add(Me.Label3)
        Me.Frame2.Controls.Add(Me.Label2)
        Me.Frame2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(88, 40)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Frame2.Size = New System.Drawing.Size(353, 209)
        Me.Frame2.TabIndex = 16
        Me.Frame2.TabStop = False
        '
        'RPDsc
        '
        Me.RPDsc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.RPDsc.Location = New System.Drawing.Point(8, 21)
        Me.RPDsc.Name = "RPDsc"
        Me.RPDsc.Size = New System.Drawing.Size(249, 22)
        Me.RPDsc.TabIndex = 31
        '
        'dtcBaseTypeNo
        '
        Me.dtcBaseTypeNo.DisplayMember = "TypeDsc"
        Me.dtcBaseTypeNo.FormattingEnabled = True
        Me.dtcBaseTypeNo.Location = New System.Drawing.Point(8, 95)
        Me.dtcBaseTypeNo.Name = "dtcBaseTypeNo"
        Me.dtcBaseTypeNo.Size = New System.Drawing.Size(210, 24)
        Me.dtcBaseTypeNo.TabIndex = 30
        Me.dtcBaseTypeNo.ValueMember = "TypeNo"
        '
        'txtgrpRPDesc
        '
        Me.txtgrpRPDesc.AcceptsReturn = True
        Me.txtgrpRPDesc.BackColor = System.Drawing.Color.White
        Me.txtgrpRPDesc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtgrpRPDesc.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtgrpRPDesc.Enabled = False
        Me.txtgrpRPDesc.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtgrpRPDesc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtgrpRPDesc.Location = New System.Drawing.Point(8, 72)
        Me.txtgrpRPDesc.MaxLength = 30
        Me.txtgrpRPDesc.Name = "txtgrpRPDesc"
        Me.txtgrpRPDesc.ReadOnly = True
        Me.txtgrpRPDesc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtgrpRPDesc.Size = New System.Drawing.Size(191, 22)
        Me.txtgrpRPDesc.TabIndex = 28
        Me.txtgrpRPDesc.TabStop = False
        Me.txtgrpRPDesc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtgrpRPCode
        '
        Me.txtgrpRPCode.AcceptsReturn = True
        Me.txtgrpRPCode.BackColor = System.Drawing.SystemColors.Window
        Me.txtgrpRPCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtgrpRPCode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtgrpRPCode.Enabled = False
        Me.txtgrpRPCode.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtgrpRPCode.ForeColor = System.Drawing.Color.Black
        Me.txtgrpRPCode.Location = New System.Drawing.Point(200, 72)
        Me.txtgrpRPCode.MaxLength = 6
        Me.txtgrpRPCode.Name = "txtgrpRPCode"
        Me.txtgrpRPCode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtgrpRPCode.Size = New System.Drawing.Size(57, 22)
        Me.txtgrpRPCode.TabIndex = 3
        '
        'chkDetail2
        '
        Me.chkDetail2.BackColor = System.Drawing.Color.Transparent
        Me.chkDetail2.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkDetail2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.chkDetail2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDetail2.Location = New System.Drawing.Point(24, 124)
        Me.chkDetail2.Name = "chkDetail2"
        Me.chkDetail2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkDetail2.Size = New System.Drawing.Size(113, 21)
        Me.chkDetail2.TabIndex = 7
        Me.chkDetail2.Text = "تفصيل2"
        Me.chkDetail2.UseVisualStyleBackColor = False
        '
        'chkDetail1
        '
        Me.chkDetail1.BackColor = System.Drawing.Color.Transparent
        Me.chkDetail1.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkDetail1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.chkDetail1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDetail1.Location = New System.Drawing.Point(160, 124)
        Me.chkDetail1.Name = "chkDetail1"
        Me.chkDetail1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkDetail1.Size = New System.Drawing.Size(137, 21)
        Me.chkDetail1.TabIndex = 6
        Me.chkDetail1.Text = "تفصيل1"
        Me.chkDetail1.UseVisualStyleBackColor = False
        '
        'cmbBaseType
        '
        Me.cmbBaseType.BackColor = System.Drawing.SystemColors.Window
        Me.cmbBaseType.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbBaseType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBaseType.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmbBaseType.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbBaseType.Items.AddRange(New Object() {"ندارد", "مبنا", "فاكتور"})
        Me.cmbBaseType.Location = New System.Drawing.Point(224, 96)
        Me.cmbBaseType.Name = "cmbBaseType"
        Me.cmbBaseType.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmbBaseType.Size = New System.Drawing.Size(73, 22)
        Me.cmbBaseType.TabIndex = 4
        '
        'cmdHelp2
        '
        Me.cmdHelp2.BackColor = System.Drawing.SystemColors.Control
        Me.cmdHelp2.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdHelp2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdHelp2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdHelp2.Image = CType(resources.GetObject("cmdHelp2.Image"), System.Drawing.Image)
        Me.cmdHelp2.Location = New System.Drawing.Point(323, 177)
        Me.cmdHelp2.Name = "cmdHelp2"
        Me.cmdHelp2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdHelp2.Size = New System.Drawing.Size(23, 23)
        Me.cmdHelp2.TabIndex = 26
        Me.cmdHelp2.Text = "؟"
        Me.cmdHelp2.UseVisualStyleBackColor = False
        Me.cmdHelp2.Visible = False
        '
        'txtMaliatAstDesc
        '
        Me.txtMaliatAstDesc.AcceptsReturn = True
        Me.txtMaliatAstDesc.BackColor = System.Drawing.Color.White
        Me.txtMaliatAstDesc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMaliatAstDesc.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtMaliatAstDesc.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtMaliatAstDesc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtMaliatAstDesc.Location = New System.Drawing.Point(8, 176)
        Me.txtMaliatAstDesc.MaxLength = 30
        Me.txtMaliatAstDesc.Name = "txtMaliatAstDesc"
        Me.txtMaliatAstDesc.ReadOnly = True
        Me.txtMaliatAstDesc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtMaliatAstDesc.Size = New System.Drawing.Size(177, 22)
        Me.txtMaliatAstDesc.TabIndex = 25
        Me.txtMaliatAstDesc.TabStop = False
        Me.txtMaliatAstDesc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtMaliatAstCode
        '
        Me.txtMaliatAstCode.AcceptsReturn = True
        Me.txtMaliatAstCode.BackColor = System.Drawing.SystemColors.Window
        Me.txtMaliatAstCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMaliatAstCode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtMaliatAstCode.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtMaliatAstCode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtMaliatAstCode.Location = New System.Drawing.Point(184, 176)
        Me.txtMaliatAstCode.MaxLength = 0
        Me.txtMaliatAstCode.Name = "txtMaliatAstCode"
        Me.txtMaliatAstCode.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtMaliatAstCode.Size = New System.Drawing.Size(57, 22)
        Me.txtMaliatAstCode.TabIndex = 10
        Me.txtMaliatAstCode.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmbMaliatPercent
        '
        Me.cmbMaliatPercent.BackColor = System.Drawing.SystemColors.Window
        Me.cmbMaliatPercent.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbMaliatPercent.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmbMaliatPercent.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbMaliatPercent.Items.AddRange(New Object() {"5", "10"})
        Me.cmbMaliatPercent.Location = New System.Drawing.Point(24, 149)
        Me.cmbMaliatPercent.Name = "cmbMaliatPercent"
        Me.cmbMaliatPercent.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmbMaliatPercent.Size = New System.Drawing.Size(59, 22)
        Me.cmbMaliatPercent.TabIndex = 9
        Me.cmbMaliatPercent.Text = "cmbMaliatPercent"
        '
        'chkMaliatFlag
        '
        Me.chkMaliatFlag.BackColor = System.Drawing.Color.Transparent
        Me.chkMaliatFlag.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkMaliatFlag.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.chkMaliatFlag.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMaliatFlag.Location = New System.Drawing.Point(200, 149)
        Me.chkMaliatFlag.Name = "chkMaliatFlag"
        Me.chkMaliatFlag.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkMaliatFlag.Size = New System.Drawing.Size(145, 24)
        Me.chkMaliatFlag.TabIndex = 8
        Me.chkMaliatFlag.Text = "مشمول ماليات"
        Me.chkMaliatFlag.UseVisualStyleBackColor = False
        '
        'cmdHelp
        '
        Me.cmdHelp.BackColor = System.Drawing.SystemColors.Control
        Me.cmdHelp.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdHelp.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdHelp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdHelp.Image = CType(resources.GetObject("cmdHelp.Image"), System.Drawing.Image)
        Me.cmdHelp.Location = New System.Drawing.Point(322, 49)
        Me.cmdHelp.Name = "cmdHelp"
        Me.cmdHelp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdHelp.Size = New System.Drawing.Size(23, 23)
        Me.cmdHelp.TabIndex = 22
        Me.cmdHelp.Text = "؟"
        Me.cmdHelp.UseVisualStyleBackColor = False
        '
        'AstCode
        '
        Me.AstCode.AcceptsReturn = True
        Me.AstCode.BackColor = System.Drawing.SystemColors.Window
        Me.AstCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.AstCode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.AstCode.Enabled = False
        Me.AstCode.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.AstCode.ForeColor = System.Drawing.Color.Black
        Me.AstCode.Location = New System.Drawing.Point(200, 46)
        Me.AstCode.MaxLength = 6
        Me.AstCode.Name = "AstCode"
        Me.AstCode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.AstCode.Size = New System.Drawing.Size(57, 22)
        Me.AstCode.TabIndex = 2
        '
        'AstDesc
        '
        Me.AstDesc.AcceptsReturn = True
        Me.AstDesc.BackColor = System.Drawing.Color.White
        Me.AstDesc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.AstDesc.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.AstDesc.Enabled = False
        Me.AstDesc.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.AstDesc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.AstDesc.Location = New System.Drawing.Point(8, 46)
        Me.AstDesc.MaxLength = 30
        Me.AstDesc.Name = "AstDesc"
        Me.AstDesc.ReadOnly = True
        Me.AstDesc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.AstDesc.Size = New System.Drawing.Size(191, 22)
        Me.AstDesc.TabIndex = 20
        Me.AstDesc.TabStop = False
        Me.AstDesc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(258, 74)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(57, 17)
        Me.Label5.TabIndex = 29
        Me.Label5.Text = ": گروه "
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(304, 98)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(41, 17)
        Me.Label4.TabIndex = 27
        Me.Label4.Text = ": مبنا"
        '
        'lblMaliatAst
        '
        Me.lblMaliatAst.AutoSize = True
        Me.lblMaliatAst.BackColor = System.Drawing.Color.Transparent
        Me.lblMaliatAst.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMaliatAst.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblMaliatAst.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMaliatAst.Location = New System.Drawing.Point(243, 180)
        Me.lblMaliatAst.Name = "lblMaliatAst"
        Me.lblMaliatAst.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblMaliatAst.Size = New System.Drawing.Size(79, 14)
        Me.lblMaliatAst.TabIndex = 24
        Me.lblMaliatAst.Text = "معين ماليات : "
        '
        'lblMaliat
        '
        Me.lblMaliat.BackColor = System.Drawing.Color.Transparent
        Me.lblMaliat.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMaliat.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblMaliat.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMaliat.Location = New System.Drawing.Point(99, 151)
        Me.lblMaliat.Name = "lblMaliat"
        Me.lblMaliat.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblMaliat.Size = New System.Drawing.Size(41, 17)
        Me.lblMaliat.TabIndex = 23
        Me.lblMaliat.Text = "درصد :"
        Me.lblMaliat.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(259, 49)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(57, 17)
        Me.Label3.TabIndex = 21
        Me.Label3.Text = ": حساب معين "
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(259, 25)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(51, 14)
        Me.Label2.TabIndex = 19
        Me.Label2.Text = ":   شرح "
        '
        'Frame4
        '
        Me.Frame4.BackColor = System.Drawing.SystemColors.Control
        Me.Frame4.Controls.Add(Me.cmdExit)
        Me.Frame4.Controls.Add(Me.cmdDel)
        Me.Frame4.Controls.Add(Me.cmdIns)
        Me.Frame4.Controls.Add(Me.cmdSave)
        Me.Frame4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame4.Location = New System.Drawing.Point(0, 0)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Frame4.Size = New System.Drawing.Size(81, 249)
        Me.Frame4.TabIndex = 15
        Me.Frame4.TabStop = False
        '
        'cmdExit
        '
        Me.cmdExit.BackColor = System.Drawing.SystemColors.Control
        Me.cmdExit.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdExit.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdExit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdExit.Image = CType(resources.GetObject("cmdExit.Image"), System.Drawing.Image)
        Me.cmdExit.Location = New System.Drawing.Point(8, 208)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdExit.Size = New System.Drawing.Size(65, 32)
        Me.cmdExit.TabIndex = 14
        Me.cmdExit.Text = "خروج"
        Me.cmdExit.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.cmdExit.UseVisualStyleBackColor = False
        '
        'cmdDel
        '
        Me.cmdDel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDel.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdDel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDel.Image = CType(resources.GetObject("cmdDel.Image"), System.Drawing.Image)
        Me.cmdDel.Location = New System.Drawing.Point(8, 139)
        Me.cmdDel.Name = "cmdDel"
        Me.cmdDel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDel.Size = New System.Drawing.Size(65, 32)
        Me.cmdDel.TabIndex = 13
        Me.cmdDel.Text = "حذف"
        Me.cmdDel.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.cmdDel.UseVisualStyleBackColor = False
        '
        'cmdIns
        '
        Me.cmdIns.BackColor = System.Drawing.SystemColors.Control
        Me.cmdIns.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdIns.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdIns.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdIns.Image = CType(resources.GetObject("cmdIns.Image"), System.Drawing.Image)
        Me.cmdIns.Location = New System.Drawing.Point(8, 80)
        Me.cmdIns.Name = "cmdIns"
        Me.cmdIns.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdIns.Size = New System.Drawing.Size(65, 32)
        Me.cmdIns.TabIndex = 12
        Me.cmdIns.Text = "اضافه"
        Me.cmdIns.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.cmdIns.UseVisualStyleBackColor = False
        '
        'cmdSave
        '
        Me.cmdSave.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSave.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSave.Enabled = False
        Me.cmdSave.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdSave.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSave.Image = CType(resources.GetObject("cmdSave.Image"), System.Drawing.Image)
        Me.cmdSave.Location = New System.Drawing.Point(8, 16)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSave.Size = New System.Drawing.Size(65, 32)
        Me.cmdSave.TabIndex = 11
        Me.cmdSave.Text = "ثبت "
        Me.cmdSave.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.cmdSave.UseVisualStyleBackColor = False
        '
        'adcRPType
        '
        Me.adcRPType.AddNewItem = Nothing
        Me.adcRPType.AutoSize = False
        Me.adcRPType.BindingSource = Me.adcRPTypeSource
        Me.adcRPType.CountItem = Me.BindingNavigatorCountItem
        Me.adcRPType.DeleteItem = Nothing
        Me.adcRPType.Dock = System.Windows.Forms.DockStyle.None
        Me.adcRPType.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorMoveFirstItem, Me.BindingNavigatorMovePreviousItem, Me.BindingNavigatorSeparator, Me.BindingNavigatorPositionItem, Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator1, Me.BindingNavigatorMoveNextItem, Me.BindingNavigatorMoveLastItem, Me.BindingNavigatorSeparator2})
        Me.adcRPType.Location = New System.Drawing.Point(0, 252)
        Me.adcRPType.MoveFirstItem = Me.BindingNavigatorMoveFirstItem
        Me.adcRPType.MoveLastItem = Me.BindingNavigatorMoveLastItem
        Me.adcRPType.MoveNextItem = Me.BindingNavigatorMoveNextItem
        Me.adcRPType.MovePreviousItem = Me.BindingNavigatorMovePreviousItem
        Me.adcRPType.Name = "adcRPType"
        Me.adcRPType.PositionItem = Me.BindingNavigatorPositionItem
        Me.adcRPType.Size = New System.Drawing.Size(441, 25)
        Me.adcRPType.TabIndex = 18
        Me.adcRPType.Text = "BindingNavigator1"
        '
        'BindingNavigatorCountItem
        '
        Me.BindingNavigatorCountItem.Name = "BindingNavigatorCountItem"
        Me.BindingNavigatorCountItem.Size = New System.Drawing.Size(35, 22)
        Me.BindingNavigatorCountItem.Text = "of {0}"
        Me.BindingNavigatorCountItem.ToolTipText = "Total number of items"
        '
        'BindingNavigatorMoveFirstItem
        '
        Me.BindingNavigatorMoveFirstItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveFirstItem.Image = CType(resources.GetObject("BindingNavigatorMoveFirstItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMoveFirstItem.Name = "BindingNavigatorMoveFirstItem"
        Me.BindingNavigatorMoveFirstItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveFirstItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorMoveFirstItem.Text = "Move first"
        '
        'BindingNavigatorMovePreviousItem
        '
        Me.BindingNavigatorMovePreviousItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMovePreviousItem.Image = CType(resources.GetObject("BindingNavigatorMovePreviousItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMovePreviousItem.Name = "BindingNavigatorMovePreviousItem"
        Me.BindingNavigatorMovePreviousItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMovePreviousItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorMovePreviousItem.Text = "Move previous"
        '
        'BindingNavigatorSeparator
        '
        Me.BindingNavigatorSeparator.Name = "BindingNavigatorSeparator"
        Me.BindingNavigatorSeparator.Size = New System.Drawing.Size(6, 25)
        '
        'BindingNavigatorPositionItem
        '
        Me.BindingNavigatorPositionItem.AccessibleName = "Position"
        Me.BindingNavigatorPositionItem.AutoSize = False
        Me.BindingNavigatorPositionItem.Name = "BindingNavigatorPositionItem"
        Me.BindingNavigatorPositionItem.Size = New System.Drawing.Size(50, 21)
        Me.BindingNavigatorPositionItem.Text = "0"
        Me.BindingNavigatorPositionItem.ToolTipText = "Current position"
        '
        'BindingNavigatorSeparator1
        '
        Me.BindingNavigatorSeparator1.Name = "BindingNavigatorSeparator1"
        Me.BindingNavigatorSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'BindingNavigatorMoveNextItem
        '
        Me.BindingNavigatorMoveNextItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveNextItem.Image = CType(resources.GetObject("BindingNavigatorMoveNextItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMoveNextItem.Name = "BindingNavigatorMoveNextItem"
        Me.BindingNavigatorMoveNextItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveNextItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorMoveNextItem.Text = "Move next"
        '
        'BindingNavigatorMoveLastItem
        '
        Me.BindingNavigatorMoveLastItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveLastItem.Image = CType(resources.GetObject("BindingNavigatorMoveLastItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMoveLastItem.Name = "BindingNavigatorMoveLastItem"
        Me.BindingNavigatorMoveLastItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveLastItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorMoveLastItem.Text = "Move last"
        '
        'BindingNavigatorSeparator2
        '
        Me.BindingNavigatorSeparator2.Name = "BindingNavigatorSeparator2"
        Me.BindingNavigatorSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'frmSUse
        '
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdExit
        Me.ClientSize = New System.Drawing.Size(442, 277)
        Me.ControlBox = False
        Me.Controls.Add(Me.adcRPType)
        Me.Controls.Add(Me.Frame3)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.Frame4)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(102, 141)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSUse"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "معرفي منابع"
        Me.Frame3.ResumeLayout(False)
        Me.Frame3.PerformLayout()
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        Me.Frame4.ResumeLayout(False)
        CType(Me.adcAstSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.adcRPTypeSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.adcRPType, System.ComponentModel.ISupportInitialize).EndInit()
        Me.adcRPType.ResumeLayout(False)
        Me.adcRPType.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents dtcBaseTypeNo As System.Windows.Forms.ComboBox
    Friend WithEvents adcAstSource As System.Windows.Forms.BindingSource
    Friend WithEvents adcRPTypeSource As System.Windows.Forms.BindingSource
    Friend WithEvents adcRPType As System.Windows.Forms.BindingNavigator
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BindingNavigatorMoveFirstItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMovePreviousItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorPositionItem As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents BindingNavigatorSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorMoveNextItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMoveLastItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents RPDsc As System.Windows.Forms.TextBox
#End Region
End Class
End Namespace
