<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBaseSearchNested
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
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	Public WithEvents SBDetailDesc2 As System.Windows.Forms.TextBox
	Public WithEvents SBDetailCode2 As System.Windows.Forms.TextBox
	Public WithEvents SBDetailCode1 As System.Windows.Forms.TextBox
	Public WithEvents SBDetailDesc1 As System.Windows.Forms.TextBox
	Public WithEvents SBDetailName2 As System.Windows.Forms.Label
	Public WithEvents SBDetailName1 As System.Windows.Forms.Label
	Public WithEvents fraScndBase As DevExpress.XtraEditors.GroupControl
	Public WithEvents chkInvCode As System.Windows.Forms.CheckBox
	Public WithEvents DetailDesc1 As System.Windows.Forms.TextBox
	Public WithEvents DetailCode1 As System.Windows.Forms.TextBox
	Public WithEvents DetailCode2 As System.Windows.Forms.TextBox
	Public WithEvents DetailDesc2 As System.Windows.Forms.TextBox
	Public WithEvents DetailName1 As System.Windows.Forms.Label
	Public WithEvents DetailName2 As System.Windows.Forms.Label
	Public WithEvents fraDetails As DevExpress.XtraEditors.GroupControl
	Public WithEvents FBDetailDesc1 As System.Windows.Forms.TextBox
	Public WithEvents FBDetailCode1 As System.Windows.Forms.TextBox
	Public WithEvents FBDetailCode2 As System.Windows.Forms.TextBox
	Public WithEvents FBDetailDesc2 As System.Windows.Forms.TextBox
	Public WithEvents FBDetailName1 As System.Windows.Forms.Label
	Public WithEvents FBDetailName2 As System.Windows.Forms.Label
	Public WithEvents fraFrstBase As DevExpress.XtraEditors.GroupControl
	Public WithEvents IsSelect As System.Windows.Forms.CheckBox
	Public WithEvents txtBatchNo As System.Windows.Forms.TextBox
	Public WithEvents Desc3 As System.Windows.Forms.TextBox
	Public WithEvents CmdOpen As System.Windows.Forms.Button
	Public WithEvents CmdFilter As System.Windows.Forms.Button
	Public WithEvents Description As System.Windows.Forms.TextBox
	Public WithEvents serialNo As System.Windows.Forms.TextBox
	Public WithEvents txtBaseYear As System.Windows.Forms.TextBox
	Public WithEvents txtBaseNo As System.Windows.Forms.TextBox
	Public WithEvents txtGoodCode As System.Windows.Forms.TextBox
	Public WithEvents cmdHelp3 As System.Windows.Forms.Button
	Public WithEvents txtGoodName As System.Windows.Forms.TextBox
	Public WithEvents chkFact As System.Windows.Forms.CheckBox
	Public WithEvents BaseDate1 As System.Windows.Forms.MaskedTextBox
	Public WithEvents BaseDate2 As System.Windows.Forms.MaskedTextBox
	Public WithEvents Label7 As System.Windows.Forms.Label
	Public WithEvents lblDesc3 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents lblBaseName As System.Windows.Forms.Label
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents fraMain As DevExpress.XtraEditors.GroupControl
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	Public WithEvents cmdOk As System.Windows.Forms.Button
	Public WithEvents Command1 As Microsoft.VisualBasic.Compatibility.VB6.ButtonArray
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBaseSearchNested))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdOk = New System.Windows.Forms.Button()
        Me.CmdFilter = New System.Windows.Forms.Button()
        Me.fraScndBase = New DevExpress.XtraEditors.GroupControl()
        Me.SBDetailDesc2 = New System.Windows.Forms.TextBox()
        Me.SBDetailCode2 = New System.Windows.Forms.TextBox()
        Me.SBDetailCode1 = New System.Windows.Forms.TextBox()
        Me.SBDetailDesc1 = New System.Windows.Forms.TextBox()
        Me.SBDetailName2 = New System.Windows.Forms.Label()
        Me.SBDetailName1 = New System.Windows.Forms.Label()
        Me.fraDetails = New DevExpress.XtraEditors.GroupControl()
        Me.dcmInvCode = New System.Windows.Forms.ComboBox()
        Me.chkInvCode = New System.Windows.Forms.CheckBox()
        Me.DetailDesc1 = New System.Windows.Forms.TextBox()
        Me.DetailCode1 = New System.Windows.Forms.TextBox()
        Me.DetailCode2 = New System.Windows.Forms.TextBox()
        Me.DetailDesc2 = New System.Windows.Forms.TextBox()
        Me.DetailName1 = New System.Windows.Forms.Label()
        Me.DetailName2 = New System.Windows.Forms.Label()
        Me.fraFrstBase = New DevExpress.XtraEditors.GroupControl()
        Me.FBDetailDesc1 = New System.Windows.Forms.TextBox()
        Me.FBDetailCode1 = New System.Windows.Forms.TextBox()
        Me.FBDetailCode2 = New System.Windows.Forms.TextBox()
        Me.FBDetailDesc2 = New System.Windows.Forms.TextBox()
        Me.FBDetailName1 = New System.Windows.Forms.Label()
        Me.FBDetailName2 = New System.Windows.Forms.Label()
        Me.fraMain = New DevExpress.XtraEditors.GroupControl()
        Me.IsSelect = New System.Windows.Forms.CheckBox()
        Me.txtBatchNo = New System.Windows.Forms.TextBox()
        Me.Desc3 = New System.Windows.Forms.TextBox()
        Me.CmdOpen = New System.Windows.Forms.Button()
        Me.Description = New System.Windows.Forms.TextBox()
        Me.serialNo = New System.Windows.Forms.TextBox()
        Me.txtBaseYear = New System.Windows.Forms.TextBox()
        Me.txtBaseNo = New System.Windows.Forms.TextBox()
        Me.txtGoodCode = New System.Windows.Forms.TextBox()
        Me.cmdHelp3 = New System.Windows.Forms.Button()
        Me.txtGoodName = New System.Windows.Forms.TextBox()
        Me.chkFact = New System.Windows.Forms.CheckBox()
        Me.BaseDate1 = New System.Windows.Forms.MaskedTextBox()
        Me.BaseDate2 = New System.Windows.Forms.MaskedTextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lblDesc3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblBaseName = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Command1 = New Microsoft.VisualBasic.Compatibility.VB6.ButtonArray(Me.components)
        Me.fgList = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.ChkListAmount = New System.Windows.Forms.CheckedListBox()
        Me.TxtMinExpDays = New System.Windows.Forms.TextBox()
        Me.TxtMaxExpDays = New System.Windows.Forms.TextBox()
        CType(Me.fraScndBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraScndBase.SuspendLayout()
        CType(Me.fraDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraDetails.SuspendLayout()
        CType(Me.fraFrstBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraFrstBase.SuspendLayout()
        CType(Me.fraMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraMain.SuspendLayout()
        CType(Me.Command1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fgList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel.Image = CType(resources.GetObject("cmdCancel.Image"), System.Drawing.Image)
        Me.cmdCancel.Location = New System.Drawing.Point(12, 512)
        Me.cmdCancel.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmdCancel.Size = New System.Drawing.Size(105, 37)
        Me.cmdCancel.TabIndex = 18
        Me.ToolTip1.SetToolTip(Me.cmdCancel, "خروج")
        Me.cmdCancel.UseVisualStyleBackColor = False
        '
        'cmdOk
        '
        Me.cmdOk.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOk.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOk.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdOk.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOk.Image = CType(resources.GetObject("cmdOk.Image"), System.Drawing.Image)
        Me.cmdOk.Location = New System.Drawing.Point(133, 512)
        Me.cmdOk.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmdOk.Size = New System.Drawing.Size(105, 37)
        Me.cmdOk.TabIndex = 17
        Me.ToolTip1.SetToolTip(Me.cmdOk, "تاييد")
        Me.cmdOk.UseVisualStyleBackColor = False
        '
        'CmdFilter
        '
        Me.CmdFilter.BackColor = System.Drawing.SystemColors.Control
        Me.CmdFilter.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdFilter.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CmdFilter.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdFilter.Image = CType(resources.GetObject("CmdFilter.Image"), System.Drawing.Image)
        Me.Command1.SetIndex(Me.CmdFilter, CType(0, Short))
        Me.CmdFilter.Location = New System.Drawing.Point(14, 28)
        Me.CmdFilter.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.CmdFilter.Name = "CmdFilter"
        Me.CmdFilter.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CmdFilter.Size = New System.Drawing.Size(60, 59)
        Me.CmdFilter.TabIndex = 14
        Me.ToolTip1.SetToolTip(Me.CmdFilter, "بازيابي")
        Me.CmdFilter.UseVisualStyleBackColor = False
        '
        'fraScndBase
        '
        Me.fraScndBase.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.fraScndBase.Appearance.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraScndBase.Appearance.Options.UseBackColor = True
        Me.fraScndBase.Appearance.Options.UseForeColor = True
        Me.fraScndBase.Controls.Add(Me.SBDetailDesc2)
        Me.fraScndBase.Controls.Add(Me.SBDetailCode2)
        Me.fraScndBase.Controls.Add(Me.SBDetailCode1)
        Me.fraScndBase.Controls.Add(Me.SBDetailDesc1)
        Me.fraScndBase.Controls.Add(Me.SBDetailName2)
        Me.fraScndBase.Controls.Add(Me.SBDetailName1)
        Me.fraScndBase.Location = New System.Drawing.Point(8, 232)
        Me.fraScndBase.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.fraScndBase.Name = "fraScndBase"
        Me.fraScndBase.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.fraScndBase.Size = New System.Drawing.Size(899, 61)
        Me.fraScndBase.TabIndex = 44
        Me.fraScndBase.Text = "مبناي دوم"
        '
        'SBDetailDesc2
        '
        Me.SBDetailDesc2.AcceptsReturn = True
        Me.SBDetailDesc2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.SBDetailDesc2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SBDetailDesc2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.SBDetailDesc2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.SBDetailDesc2.ForeColor = System.Drawing.Color.Black
        Me.SBDetailDesc2.Location = New System.Drawing.Point(14, 29)
        Me.SBDetailDesc2.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.SBDetailDesc2.MaxLength = 0
        Me.SBDetailDesc2.Name = "SBDetailDesc2"
        Me.SBDetailDesc2.ReadOnly = True
        Me.SBDetailDesc2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SBDetailDesc2.Size = New System.Drawing.Size(183, 22)
        Me.SBDetailDesc2.TabIndex = 30
        Me.SBDetailDesc2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'SBDetailCode2
        '
        Me.SBDetailCode2.AcceptsReturn = True
        Me.SBDetailCode2.BackColor = System.Drawing.Color.Ivory
        Me.SBDetailCode2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SBDetailCode2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.SBDetailCode2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.SBDetailCode2.ForeColor = System.Drawing.Color.Black
        Me.SBDetailCode2.Location = New System.Drawing.Point(199, 29)
        Me.SBDetailCode2.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.SBDetailCode2.MaxLength = 0
        Me.SBDetailCode2.Name = "SBDetailCode2"
        Me.SBDetailCode2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.SBDetailCode2.Size = New System.Drawing.Size(58, 22)
        Me.SBDetailCode2.TabIndex = 13
        '
        'SBDetailCode1
        '
        Me.SBDetailCode1.AcceptsReturn = True
        Me.SBDetailCode1.BackColor = System.Drawing.Color.Ivory
        Me.SBDetailCode1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SBDetailCode1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.SBDetailCode1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.SBDetailCode1.ForeColor = System.Drawing.Color.Black
        Me.SBDetailCode1.Location = New System.Drawing.Point(731, 30)
        Me.SBDetailCode1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.SBDetailCode1.MaxLength = 0
        Me.SBDetailCode1.Name = "SBDetailCode1"
        Me.SBDetailCode1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.SBDetailCode1.Size = New System.Drawing.Size(58, 22)
        Me.SBDetailCode1.TabIndex = 12
        '
        'SBDetailDesc1
        '
        Me.SBDetailDesc1.AcceptsReturn = True
        Me.SBDetailDesc1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.SBDetailDesc1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SBDetailDesc1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.SBDetailDesc1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.SBDetailDesc1.ForeColor = System.Drawing.Color.Black
        Me.SBDetailDesc1.Location = New System.Drawing.Point(546, 30)
        Me.SBDetailDesc1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.SBDetailDesc1.MaxLength = 0
        Me.SBDetailDesc1.Name = "SBDetailDesc1"
        Me.SBDetailDesc1.ReadOnly = True
        Me.SBDetailDesc1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SBDetailDesc1.Size = New System.Drawing.Size(183, 22)
        Me.SBDetailDesc1.TabIndex = 28
        Me.SBDetailDesc1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'SBDetailName2
        '
        Me.SBDetailName2.AutoSize = True
        Me.SBDetailName2.BackColor = System.Drawing.Color.Transparent
        Me.SBDetailName2.Cursor = System.Windows.Forms.Cursors.Default
        Me.SBDetailName2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.SBDetailName2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SBDetailName2.Location = New System.Drawing.Point(260, 34)
        Me.SBDetailName2.Name = "SBDetailName2"
        Me.SBDetailName2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SBDetailName2.Size = New System.Drawing.Size(37, 13)
        Me.SBDetailName2.TabIndex = 29
        Me.SBDetailName2.Text = "تفصيل"
        '
        'SBDetailName1
        '
        Me.SBDetailName1.AutoSize = True
        Me.SBDetailName1.BackColor = System.Drawing.Color.Transparent
        Me.SBDetailName1.Cursor = System.Windows.Forms.Cursors.Default
        Me.SBDetailName1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.SBDetailName1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SBDetailName1.Location = New System.Drawing.Point(791, 34)
        Me.SBDetailName1.Name = "SBDetailName1"
        Me.SBDetailName1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SBDetailName1.Size = New System.Drawing.Size(37, 13)
        Me.SBDetailName1.TabIndex = 27
        Me.SBDetailName1.Text = "تفصيل"
        '
        'fraDetails
        '
        Me.fraDetails.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.fraDetails.Appearance.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraDetails.Appearance.Options.UseBackColor = True
        Me.fraDetails.Appearance.Options.UseForeColor = True
        Me.fraDetails.Controls.Add(Me.dcmInvCode)
        Me.fraDetails.Controls.Add(Me.chkInvCode)
        Me.fraDetails.Controls.Add(Me.DetailDesc1)
        Me.fraDetails.Controls.Add(Me.DetailCode1)
        Me.fraDetails.Controls.Add(Me.DetailCode2)
        Me.fraDetails.Controls.Add(Me.DetailDesc2)
        Me.fraDetails.Controls.Add(Me.DetailName1)
        Me.fraDetails.Controls.Add(Me.DetailName2)
        Me.fraDetails.Location = New System.Drawing.Point(8, 112)
        Me.fraDetails.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.fraDetails.Name = "fraDetails"
        Me.fraDetails.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.fraDetails.Size = New System.Drawing.Size(899, 73)
        Me.fraDetails.TabIndex = 42
        Me.fraDetails.Text = "مبناي مورد جستجو"
        '
        'dcmInvCode
        '
        Me.dcmInvCode.BackColor = System.Drawing.Color.Ivory
        Me.dcmInvCode.DisplayMember = "InvName"
        Me.dcmInvCode.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.dcmInvCode.FormattingEnabled = True
        Me.dcmInvCode.Location = New System.Drawing.Point(546, 51)
        Me.dcmInvCode.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.dcmInvCode.Name = "dcmInvCode"
        Me.dcmInvCode.Size = New System.Drawing.Size(242, 21)
        Me.dcmInvCode.TabIndex = 47
        Me.dcmInvCode.ValueMember = "InvCode"
        '
        'chkInvCode
        '
        Me.chkInvCode.AutoSize = True
        Me.chkInvCode.BackColor = System.Drawing.Color.Transparent
        Me.chkInvCode.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkInvCode.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkInvCode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.chkInvCode.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkInvCode.Location = New System.Drawing.Point(788, 51)
        Me.chkInvCode.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.chkInvCode.Name = "chkInvCode"
        Me.chkInvCode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkInvCode.Size = New System.Drawing.Size(43, 17)
        Me.chkInvCode.TabIndex = 9
        Me.chkInvCode.Text = "انبار"
        Me.chkInvCode.UseVisualStyleBackColor = False
        '
        'DetailDesc1
        '
        Me.DetailDesc1.AcceptsReturn = True
        Me.DetailDesc1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.DetailDesc1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.DetailDesc1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DetailDesc1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.DetailDesc1.ForeColor = System.Drawing.Color.Black
        Me.DetailDesc1.Location = New System.Drawing.Point(546, 22)
        Me.DetailDesc1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.DetailDesc1.MaxLength = 0
        Me.DetailDesc1.Name = "DetailDesc1"
        Me.DetailDesc1.ReadOnly = True
        Me.DetailDesc1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DetailDesc1.Size = New System.Drawing.Size(183, 22)
        Me.DetailDesc1.TabIndex = 20
        Me.DetailDesc1.TabStop = False
        Me.DetailDesc1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'DetailCode1
        '
        Me.DetailCode1.AcceptsReturn = True
        Me.DetailCode1.BackColor = System.Drawing.Color.Ivory
        Me.DetailCode1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.DetailCode1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DetailCode1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.DetailCode1.ForeColor = System.Drawing.Color.Black
        Me.DetailCode1.Location = New System.Drawing.Point(731, 22)
        Me.DetailCode1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.DetailCode1.MaxLength = 0
        Me.DetailCode1.Name = "DetailCode1"
        Me.DetailCode1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.DetailCode1.Size = New System.Drawing.Size(58, 22)
        Me.DetailCode1.TabIndex = 7
        '
        'DetailCode2
        '
        Me.DetailCode2.AcceptsReturn = True
        Me.DetailCode2.BackColor = System.Drawing.Color.Ivory
        Me.DetailCode2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.DetailCode2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DetailCode2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.DetailCode2.ForeColor = System.Drawing.Color.Black
        Me.DetailCode2.Location = New System.Drawing.Point(200, 23)
        Me.DetailCode2.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.DetailCode2.MaxLength = 0
        Me.DetailCode2.Name = "DetailCode2"
        Me.DetailCode2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.DetailCode2.Size = New System.Drawing.Size(58, 22)
        Me.DetailCode2.TabIndex = 8
        '
        'DetailDesc2
        '
        Me.DetailDesc2.AcceptsReturn = True
        Me.DetailDesc2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.DetailDesc2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.DetailDesc2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DetailDesc2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.DetailDesc2.ForeColor = System.Drawing.Color.Black
        Me.DetailDesc2.Location = New System.Drawing.Point(14, 23)
        Me.DetailDesc2.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.DetailDesc2.MaxLength = 0
        Me.DetailDesc2.Name = "DetailDesc2"
        Me.DetailDesc2.ReadOnly = True
        Me.DetailDesc2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DetailDesc2.Size = New System.Drawing.Size(183, 22)
        Me.DetailDesc2.TabIndex = 22
        Me.DetailDesc2.TabStop = False
        Me.DetailDesc2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'DetailName1
        '
        Me.DetailName1.AutoSize = True
        Me.DetailName1.BackColor = System.Drawing.Color.Transparent
        Me.DetailName1.Cursor = System.Windows.Forms.Cursors.Default
        Me.DetailName1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.DetailName1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.DetailName1.Location = New System.Drawing.Point(791, 26)
        Me.DetailName1.Name = "DetailName1"
        Me.DetailName1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DetailName1.Size = New System.Drawing.Size(37, 13)
        Me.DetailName1.TabIndex = 19
        Me.DetailName1.Text = "تفصيل"
        '
        'DetailName2
        '
        Me.DetailName2.AutoSize = True
        Me.DetailName2.BackColor = System.Drawing.Color.Transparent
        Me.DetailName2.Cursor = System.Windows.Forms.Cursors.Default
        Me.DetailName2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.DetailName2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.DetailName2.Location = New System.Drawing.Point(260, 26)
        Me.DetailName2.Name = "DetailName2"
        Me.DetailName2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DetailName2.Size = New System.Drawing.Size(37, 13)
        Me.DetailName2.TabIndex = 21
        Me.DetailName2.Text = "تفصيل"
        '
        'fraFrstBase
        '
        Me.fraFrstBase.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.fraFrstBase.Appearance.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraFrstBase.Appearance.Options.UseBackColor = True
        Me.fraFrstBase.Appearance.Options.UseForeColor = True
        Me.fraFrstBase.Controls.Add(Me.FBDetailDesc1)
        Me.fraFrstBase.Controls.Add(Me.FBDetailCode1)
        Me.fraFrstBase.Controls.Add(Me.FBDetailCode2)
        Me.fraFrstBase.Controls.Add(Me.FBDetailDesc2)
        Me.fraFrstBase.Controls.Add(Me.FBDetailName1)
        Me.fraFrstBase.Controls.Add(Me.FBDetailName2)
        Me.fraFrstBase.Location = New System.Drawing.Point(8, 184)
        Me.fraFrstBase.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.fraFrstBase.Name = "fraFrstBase"
        Me.fraFrstBase.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.fraFrstBase.Size = New System.Drawing.Size(899, 45)
        Me.fraFrstBase.TabIndex = 41
        Me.fraFrstBase.Text = "مبناي اول"
        '
        'FBDetailDesc1
        '
        Me.FBDetailDesc1.AcceptsReturn = True
        Me.FBDetailDesc1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.FBDetailDesc1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FBDetailDesc1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.FBDetailDesc1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FBDetailDesc1.ForeColor = System.Drawing.Color.Black
        Me.FBDetailDesc1.Location = New System.Drawing.Point(546, 22)
        Me.FBDetailDesc1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.FBDetailDesc1.MaxLength = 0
        Me.FBDetailDesc1.Name = "FBDetailDesc1"
        Me.FBDetailDesc1.ReadOnly = True
        Me.FBDetailDesc1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FBDetailDesc1.Size = New System.Drawing.Size(183, 21)
        Me.FBDetailDesc1.TabIndex = 24
        Me.FBDetailDesc1.TabStop = False
        Me.FBDetailDesc1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'FBDetailCode1
        '
        Me.FBDetailCode1.AcceptsReturn = True
        Me.FBDetailCode1.BackColor = System.Drawing.Color.Ivory
        Me.FBDetailCode1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FBDetailCode1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.FBDetailCode1.ForeColor = System.Drawing.Color.Black
        Me.FBDetailCode1.Location = New System.Drawing.Point(731, 22)
        Me.FBDetailCode1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.FBDetailCode1.MaxLength = 0
        Me.FBDetailCode1.Name = "FBDetailCode1"
        Me.FBDetailCode1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.FBDetailCode1.Size = New System.Drawing.Size(58, 21)
        Me.FBDetailCode1.TabIndex = 10
        '
        'FBDetailCode2
        '
        Me.FBDetailCode2.AcceptsReturn = True
        Me.FBDetailCode2.BackColor = System.Drawing.Color.Ivory
        Me.FBDetailCode2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FBDetailCode2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.FBDetailCode2.ForeColor = System.Drawing.Color.Black
        Me.FBDetailCode2.Location = New System.Drawing.Point(199, 23)
        Me.FBDetailCode2.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.FBDetailCode2.MaxLength = 0
        Me.FBDetailCode2.Name = "FBDetailCode2"
        Me.FBDetailCode2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.FBDetailCode2.Size = New System.Drawing.Size(58, 21)
        Me.FBDetailCode2.TabIndex = 11
        '
        'FBDetailDesc2
        '
        Me.FBDetailDesc2.AcceptsReturn = True
        Me.FBDetailDesc2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.FBDetailDesc2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FBDetailDesc2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.FBDetailDesc2.ForeColor = System.Drawing.Color.Black
        Me.FBDetailDesc2.Location = New System.Drawing.Point(14, 23)
        Me.FBDetailDesc2.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.FBDetailDesc2.MaxLength = 0
        Me.FBDetailDesc2.Name = "FBDetailDesc2"
        Me.FBDetailDesc2.ReadOnly = True
        Me.FBDetailDesc2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FBDetailDesc2.Size = New System.Drawing.Size(183, 21)
        Me.FBDetailDesc2.TabIndex = 26
        Me.FBDetailDesc2.TabStop = False
        Me.FBDetailDesc2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'FBDetailName1
        '
        Me.FBDetailName1.AutoSize = True
        Me.FBDetailName1.BackColor = System.Drawing.Color.Transparent
        Me.FBDetailName1.Cursor = System.Windows.Forms.Cursors.Default
        Me.FBDetailName1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FBDetailName1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FBDetailName1.Location = New System.Drawing.Point(791, 25)
        Me.FBDetailName1.Name = "FBDetailName1"
        Me.FBDetailName1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FBDetailName1.Size = New System.Drawing.Size(37, 13)
        Me.FBDetailName1.TabIndex = 23
        Me.FBDetailName1.Text = "تفصيل"
        '
        'FBDetailName2
        '
        Me.FBDetailName2.AutoSize = True
        Me.FBDetailName2.BackColor = System.Drawing.Color.Transparent
        Me.FBDetailName2.Cursor = System.Windows.Forms.Cursors.Default
        Me.FBDetailName2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FBDetailName2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FBDetailName2.Location = New System.Drawing.Point(260, 25)
        Me.FBDetailName2.Name = "FBDetailName2"
        Me.FBDetailName2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FBDetailName2.Size = New System.Drawing.Size(37, 13)
        Me.FBDetailName2.TabIndex = 25
        Me.FBDetailName2.Text = "تفصيل"
        '
        'fraMain
        '
        Me.fraMain.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.fraMain.Appearance.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraMain.Appearance.Options.UseBackColor = True
        Me.fraMain.Appearance.Options.UseForeColor = True
        Me.fraMain.Controls.Add(Me.IsSelect)
        Me.fraMain.Controls.Add(Me.txtBatchNo)
        Me.fraMain.Controls.Add(Me.Desc3)
        Me.fraMain.Controls.Add(Me.CmdOpen)
        Me.fraMain.Controls.Add(Me.CmdFilter)
        Me.fraMain.Controls.Add(Me.Description)
        Me.fraMain.Controls.Add(Me.serialNo)
        Me.fraMain.Controls.Add(Me.txtBaseYear)
        Me.fraMain.Controls.Add(Me.txtBaseNo)
        Me.fraMain.Controls.Add(Me.txtGoodCode)
        Me.fraMain.Controls.Add(Me.cmdHelp3)
        Me.fraMain.Controls.Add(Me.txtGoodName)
        Me.fraMain.Controls.Add(Me.chkFact)
        Me.fraMain.Controls.Add(Me.BaseDate1)
        Me.fraMain.Controls.Add(Me.BaseDate2)
        Me.fraMain.Controls.Add(Me.Label7)
        Me.fraMain.Controls.Add(Me.lblDesc3)
        Me.fraMain.Controls.Add(Me.Label1)
        Me.fraMain.Controls.Add(Me.Label2)
        Me.fraMain.Controls.Add(Me.Label3)
        Me.fraMain.Controls.Add(Me.Label4)
        Me.fraMain.Controls.Add(Me.lblBaseName)
        Me.fraMain.Controls.Add(Me.Label5)
        Me.fraMain.Location = New System.Drawing.Point(8, 2)
        Me.fraMain.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.fraMain.Name = "fraMain"
        Me.fraMain.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.fraMain.ShowCaption = False
        Me.fraMain.Size = New System.Drawing.Size(899, 105)
        Me.fraMain.TabIndex = 31
        '
        'IsSelect
        '
        Me.IsSelect.AutoSize = True
        Me.IsSelect.BackColor = System.Drawing.Color.Transparent
        Me.IsSelect.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.IsSelect.Cursor = System.Windows.Forms.Cursors.Default
        Me.IsSelect.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.IsSelect.ForeColor = System.Drawing.SystemColors.ControlText
        Me.IsSelect.Location = New System.Drawing.Point(192, 76)
        Me.IsSelect.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.IsSelect.Name = "IsSelect"
        Me.IsSelect.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.IsSelect.Size = New System.Drawing.Size(55, 17)
        Me.IsSelect.TabIndex = 49
        Me.IsSelect.Text = "انتخاب"
        Me.IsSelect.UseVisualStyleBackColor = False
        '
        'txtBatchNo
        '
        Me.txtBatchNo.AcceptsReturn = True
        Me.txtBatchNo.BackColor = System.Drawing.Color.Ivory
        Me.txtBatchNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBatchNo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBatchNo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtBatchNo.Location = New System.Drawing.Point(255, 74)
        Me.txtBatchNo.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtBatchNo.MaxLength = 20
        Me.txtBatchNo.Name = "txtBatchNo"
        Me.txtBatchNo.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtBatchNo.Size = New System.Drawing.Size(89, 21)
        Me.txtBatchNo.TabIndex = 47
        Me.txtBatchNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Desc3
        '
        Me.Desc3.AcceptsReturn = True
        Me.Desc3.BackColor = System.Drawing.Color.Ivory
        Me.Desc3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Desc3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Desc3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Desc3.Location = New System.Drawing.Point(255, 44)
        Me.Desc3.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Desc3.MaxLength = 6
        Me.Desc3.Name = "Desc3"
        Me.Desc3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Desc3.Size = New System.Drawing.Size(89, 21)
        Me.Desc3.TabIndex = 2
        '
        'CmdOpen
        '
        Me.CmdOpen.BackColor = System.Drawing.SystemColors.Control
        Me.CmdOpen.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdOpen.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CmdOpen.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command1.SetIndex(Me.CmdOpen, CType(1, Short))
        Me.CmdOpen.Location = New System.Drawing.Point(101, 70)
        Me.CmdOpen.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.CmdOpen.Name = "CmdOpen"
        Me.CmdOpen.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CmdOpen.Size = New System.Drawing.Size(57, 25)
        Me.CmdOpen.TabIndex = 15
        Me.CmdOpen.Text = "باز.تجمعي"
        Me.CmdOpen.UseVisualStyleBackColor = False
        '
        'Description
        '
        Me.Description.AcceptsReturn = True
        Me.Description.BackColor = System.Drawing.Color.Ivory
        Me.Description.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Description.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Description.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Description.Location = New System.Drawing.Point(511, 43)
        Me.Description.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Description.MaxLength = 30
        Me.Description.Name = "Description"
        Me.Description.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Description.Size = New System.Drawing.Size(278, 21)
        Me.Description.TabIndex = 43
        Me.Description.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'serialNo
        '
        Me.serialNo.AcceptsReturn = True
        Me.serialNo.BackColor = System.Drawing.Color.Ivory
        Me.serialNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.serialNo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.serialNo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.serialNo.Location = New System.Drawing.Point(615, 15)
        Me.serialNo.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.serialNo.MaxLength = 20
        Me.serialNo.Name = "serialNo"
        Me.serialNo.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.serialNo.Size = New System.Drawing.Size(174, 21)
        Me.serialNo.TabIndex = 34
        Me.serialNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtBaseYear
        '
        Me.txtBaseYear.AcceptsReturn = True
        Me.txtBaseYear.BackColor = System.Drawing.Color.Ivory
        Me.txtBaseYear.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBaseYear.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBaseYear.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtBaseYear.Location = New System.Drawing.Point(101, 43)
        Me.txtBaseYear.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtBaseYear.MaxLength = 4
        Me.txtBaseYear.Name = "txtBaseYear"
        Me.txtBaseYear.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtBaseYear.Size = New System.Drawing.Size(44, 21)
        Me.txtBaseYear.TabIndex = 3
        '
        'txtBaseNo
        '
        Me.txtBaseNo.AcceptsReturn = True
        Me.txtBaseNo.BackColor = System.Drawing.Color.Ivory
        Me.txtBaseNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBaseNo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBaseNo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtBaseNo.Location = New System.Drawing.Point(147, 43)
        Me.txtBaseNo.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtBaseNo.MaxLength = 6
        Me.txtBaseNo.Name = "txtBaseNo"
        Me.txtBaseNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtBaseNo.Size = New System.Drawing.Size(61, 21)
        Me.txtBaseNo.TabIndex = 4
        '
        'txtGoodCode
        '
        Me.txtGoodCode.AcceptsReturn = True
        Me.txtGoodCode.BackColor = System.Drawing.Color.Ivory
        Me.txtGoodCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtGoodCode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtGoodCode.ForeColor = System.Drawing.Color.Black
        Me.txtGoodCode.Location = New System.Drawing.Point(736, 74)
        Me.txtGoodCode.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtGoodCode.MaxLength = 20
        Me.txtGoodCode.Name = "txtGoodCode"
        Me.txtGoodCode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtGoodCode.Size = New System.Drawing.Size(52, 21)
        Me.txtGoodCode.TabIndex = 5
        '
        'cmdHelp3
        '
        Me.cmdHelp3.BackColor = System.Drawing.SystemColors.Control
        Me.cmdHelp3.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdHelp3.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdHelp3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdHelp3.Image = CType(resources.GetObject("cmdHelp3.Image"), System.Drawing.Image)
        Me.cmdHelp3.Location = New System.Drawing.Point(844, 70)
        Me.cmdHelp3.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmdHelp3.Name = "cmdHelp3"
        Me.cmdHelp3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdHelp3.Size = New System.Drawing.Size(31, 26)
        Me.cmdHelp3.TabIndex = 33
        Me.cmdHelp3.UseVisualStyleBackColor = False
        Me.cmdHelp3.Visible = False
        '
        'txtGoodName
        '
        Me.txtGoodName.AcceptsReturn = True
        Me.txtGoodName.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtGoodName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtGoodName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtGoodName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtGoodName.ForeColor = System.Drawing.Color.Black
        Me.txtGoodName.Location = New System.Drawing.Point(509, 74)
        Me.txtGoodName.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtGoodName.MaxLength = 200
        Me.txtGoodName.Name = "txtGoodName"
        Me.txtGoodName.ReadOnly = True
        Me.txtGoodName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtGoodName.Size = New System.Drawing.Size(225, 21)
        Me.txtGoodName.TabIndex = 32
        Me.txtGoodName.TabStop = False
        '
        'chkFact
        '
        Me.chkFact.AutoSize = True
        Me.chkFact.BackColor = System.Drawing.Color.Transparent
        Me.chkFact.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkFact.Checked = True
        Me.chkFact.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkFact.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkFact.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.chkFact.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkFact.Location = New System.Drawing.Point(424, 44)
        Me.chkFact.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.chkFact.Name = "chkFact"
        Me.chkFact.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkFact.Size = New System.Drawing.Size(81, 17)
        Me.chkFact.TabIndex = 6
        Me.chkFact.Text = "فاكتور نشده"
        Me.chkFact.UseVisualStyleBackColor = False
        Me.chkFact.Visible = False
        '
        'BaseDate1
        '
        Me.BaseDate1.AllowPromptAsInput = False
        Me.BaseDate1.BackColor = System.Drawing.Color.Ivory
        Me.BaseDate1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.BaseDate1.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.BaseDate1.Location = New System.Drawing.Point(255, 14)
        Me.BaseDate1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BaseDate1.Mask = "####/##/##"
        Me.BaseDate1.Name = "BaseDate1"
        Me.BaseDate1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BaseDate1.Size = New System.Drawing.Size(89, 22)
        Me.BaseDate1.TabIndex = 0
        Me.BaseDate1.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'BaseDate2
        '
        Me.BaseDate2.AllowPromptAsInput = False
        Me.BaseDate2.BackColor = System.Drawing.Color.Ivory
        Me.BaseDate2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.BaseDate2.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.BaseDate2.Location = New System.Drawing.Point(101, 13)
        Me.BaseDate2.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.BaseDate2.Mask = "####/##/##"
        Me.BaseDate2.Name = "BaseDate2"
        Me.BaseDate2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BaseDate2.Size = New System.Drawing.Size(89, 22)
        Me.BaseDate2.TabIndex = 1
        Me.BaseDate2.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(351, 73)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label7.Size = New System.Drawing.Size(40, 13)
        Me.Label7.TabIndex = 48
        Me.Label7.Text = "سري :"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblDesc3
        '
        Me.lblDesc3.AutoSize = True
        Me.lblDesc3.BackColor = System.Drawing.Color.Transparent
        Me.lblDesc3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDesc3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblDesc3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDesc3.Location = New System.Drawing.Point(350, 46)
        Me.lblDesc3.Name = "lblDesc3"
        Me.lblDesc3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDesc3.Size = New System.Drawing.Size(43, 13)
        Me.lblDesc3.TabIndex = 45
        Me.lblDesc3.Text = ": Desc3"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(347, 17)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label1.Size = New System.Drawing.Size(75, 13)
        Me.Label1.TabIndex = 40
        Me.Label1.Text = "محدوده تاريخ : "
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(788, 17)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label2.Size = New System.Drawing.Size(70, 13)
        Me.Label2.TabIndex = 39
        Me.Label2.Text = "سريال چاپي :"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(788, 46)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label3.Size = New System.Drawing.Size(54, 13)
        Me.Label3.TabIndex = 38
        Me.Label3.Text = "توضيحات :"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(211, 17)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label4.Size = New System.Drawing.Size(20, 13)
        Me.Label4.TabIndex = 37
        Me.Label4.Text = "تا :"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblBaseName
        '
        Me.lblBaseName.AutoSize = True
        Me.lblBaseName.BackColor = System.Drawing.Color.Transparent
        Me.lblBaseName.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBaseName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblBaseName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBaseName.Location = New System.Drawing.Point(211, 46)
        Me.lblBaseName.Name = "lblBaseName"
        Me.lblBaseName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBaseName.Size = New System.Drawing.Size(24, 13)
        Me.lblBaseName.TabIndex = 36
        Me.lblBaseName.Text = "مبنا"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(788, 77)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(26, 13)
        Me.Label5.TabIndex = 35
        Me.Label5.Text = ":كالا"
        '
        'fgList
        '
        Me.fgList.AllowBigSelection = False
        Me.fgList.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.XpThemes
        Me.fgList.Cols = 30
        Me.fgList.ColumnInfo = resources.GetString("fgList.ColumnInfo")
        Me.fgList.Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDKbdMouse
        Me.fgList.ExplorerBar = C1.Win.C1FlexGrid.Classic.ExplorerBarSettings.flexExSortShow
        Me.fgList.ExtendLastCol = True
        Me.fgList.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.fgList.GridColorFixed = System.Drawing.SystemColors.ControlDark
        Me.fgList.Location = New System.Drawing.Point(3, 299)
        Me.fgList.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.fgList.Name = "fgList"
        Me.fgList.NodeClosedPicture = Nothing
        Me.fgList.NodeOpenPicture = Nothing
        Me.fgList.OutlineCol = -1
        Me.fgList.Rows = 1
        Me.fgList.Size = New System.Drawing.Size(912, 198)
        Me.fgList.StyleInfo = resources.GetString("fgList.StyleInfo")
        Me.fgList.TabIndex = 45
        Me.fgList.Tree.Indent = 18
        Me.fgList.TreeColor = System.Drawing.Color.DarkGray
        Me.fgList.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2010Silver
        '
        'ChkListAmount
        '
        Me.ChkListAmount.BackColor = System.Drawing.Color.Ivory
        Me.ChkListAmount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ChkListAmount.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.ChkListAmount.Items.AddRange(New Object() {" مقدار باقیمانده", " مانده بر اساس موجودی و انقضا روز بین"})
        Me.ChkListAmount.Location = New System.Drawing.Point(410, 501)
        Me.ChkListAmount.Name = "ChkListAmount"
        Me.ChkListAmount.Size = New System.Drawing.Size(497, 50)
        Me.ChkListAmount.TabIndex = 47
        '
        'TxtMinExpDays
        '
        Me.TxtMinExpDays.AcceptsReturn = True
        Me.TxtMinExpDays.BackColor = System.Drawing.Color.Ivory
        Me.TxtMinExpDays.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtMinExpDays.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtMinExpDays.Font = New System.Drawing.Font("Tahoma", 7.875!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TxtMinExpDays.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtMinExpDays.Location = New System.Drawing.Point(586, 515)
        Me.TxtMinExpDays.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.TxtMinExpDays.MaxLength = 6
        Me.TxtMinExpDays.Name = "TxtMinExpDays"
        Me.TxtMinExpDays.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtMinExpDays.Size = New System.Drawing.Size(84, 20)
        Me.TxtMinExpDays.TabIndex = 48
        '
        'TxtMaxExpDays
        '
        Me.TxtMaxExpDays.AcceptsReturn = True
        Me.TxtMaxExpDays.BackColor = System.Drawing.Color.Ivory
        Me.TxtMaxExpDays.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtMaxExpDays.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtMaxExpDays.Font = New System.Drawing.Font("Tahoma", 7.875!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TxtMaxExpDays.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtMaxExpDays.Location = New System.Drawing.Point(472, 515)
        Me.TxtMaxExpDays.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.TxtMaxExpDays.MaxLength = 6
        Me.TxtMaxExpDays.Name = "TxtMaxExpDays"
        Me.TxtMaxExpDays.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtMaxExpDays.Size = New System.Drawing.Size(84, 20)
        Me.TxtMaxExpDays.TabIndex = 49
        '
        'frmBaseSearchNested
        '
        Me.Appearance.Options.UseFont = True
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(914, 566)
        Me.ControlBox = False
        Me.Controls.Add(Me.TxtMaxExpDays)
        Me.Controls.Add(Me.TxtMinExpDays)
        Me.Controls.Add(Me.ChkListAmount)
        Me.Controls.Add(Me.fgList)
        Me.Controls.Add(Me.fraScndBase)
        Me.Controls.Add(Me.fraDetails)
        Me.Controls.Add(Me.fraFrstBase)
        Me.Controls.Add(Me.fraMain)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOk)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(133, 108)
        Me.LookAndFeel.SkinName = "Caramel"
        Me.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmBaseSearchNested"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "جستجو روي مبنا"
        CType(Me.fraScndBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraScndBase.ResumeLayout(False)
        Me.fraScndBase.PerformLayout()
        CType(Me.fraDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraDetails.ResumeLayout(False)
        Me.fraDetails.PerformLayout()
        CType(Me.fraFrstBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraFrstBase.ResumeLayout(False)
        Me.fraFrstBase.PerformLayout()
        CType(Me.fraMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraMain.ResumeLayout(False)
        Me.fraMain.PerformLayout()
        CType(Me.Command1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fgList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents fgList As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
    Friend WithEvents dcmInvCode As System.Windows.Forms.ComboBox
    Friend WithEvents ChkListAmount As System.Windows.Forms.CheckedListBox
    Public WithEvents TxtMinExpDays As System.Windows.Forms.TextBox
    Public WithEvents TxtMaxExpDays As System.Windows.Forms.TextBox
#End Region
End Class
