<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNCinfo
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
    Public WithEvents _NOCost_1 As System.Windows.Forms.RadioButton
    Public WithEvents _NOCost_0 As System.Windows.Forms.RadioButton
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents Frame5 As System.Windows.Forms.GroupBox
    Public WithEvents BaseDesc As System.Windows.Forms.TextBox
    Public WithEvents BaseCode As System.Windows.Forms.TextBox
    Public WithEvents _pdtype_0 As System.Windows.Forms.RadioButton
    Public WithEvents _pdtype_1 As System.Windows.Forms.RadioButton
    Public WithEvents ActiveFlag As System.Windows.Forms.CheckBox
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Frame9 As System.Windows.Forms.GroupBox
    Public WithEvents cmdOk As System.Windows.Forms.Button
    Public WithEvents cmdCancel As System.Windows.Forms.Button
    Public WithEvents _PayType_1 As System.Windows.Forms.RadioButton
    Public WithEvents _PayType_0 As System.Windows.Forms.RadioButton
    Public WithEvents _PayType_2 As System.Windows.Forms.RadioButton
    Public WithEvents Label12 As System.Windows.Forms.Label
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents _RemainType_1 As System.Windows.Forms.RadioButton
    Public WithEvents _RemainType_0 As System.Windows.Forms.RadioButton
    Public WithEvents Label11 As System.Windows.Forms.Label
    Public WithEvents Frame2 As System.Windows.Forms.GroupBox
    Public WithEvents chkRemainInFish As System.Windows.Forms.CheckBox
    Public WithEvents InsIn As System.Windows.Forms.CheckBox
    Public WithEvents TaxIn As System.Windows.Forms.CheckBox
    Public WithEvents TaxNc As System.Windows.Forms.CheckBox
    Public WithEvents Frame3 As System.Windows.Forms.GroupBox
    Public WithEvents Desc1Label As System.Windows.Forms.TextBox
    Public WithEvents Desc2Label As System.Windows.Forms.TextBox
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Frame6 As System.Windows.Forms.GroupBox
    Public WithEvents Frame8 As System.Windows.Forms.GroupBox
    Public WithEvents DetailDesc As System.Windows.Forms.TextBox
    Public WithEvents Detail As System.Windows.Forms.TextBox
    Public WithEvents _DetailType_0 As System.Windows.Forms.RadioButton
    Public WithEvents _DetailType_1 As System.Windows.Forms.RadioButton
    Public WithEvents AstAccDesc As System.Windows.Forms.TextBox
    Public WithEvents AstAcc As System.Windows.Forms.TextBox
    Public WithEvents chkIsDetailInDoc As System.Windows.Forms.CheckBox
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents Frame4 As System.Windows.Forms.GroupBox
    Public WithEvents DetailType As Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray
    Public WithEvents NOCost As Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray
    Public WithEvents PayType As Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray
    Public WithEvents RemainType As Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray
    Public WithEvents pdtype As Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmNCinfo))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdOk = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.Frame5 = New System.Windows.Forms.GroupBox()
        Me.AstAccGroupShow = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me._NOCost_1 = New System.Windows.Forms.RadioButton()
        Me._NOCost_0 = New System.Windows.Forms.RadioButton()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Frame9 = New System.Windows.Forms.GroupBox()
        Me.BaseDesc = New System.Windows.Forms.TextBox()
        Me.BaseCode = New System.Windows.Forms.TextBox()
        Me._pdtype_0 = New System.Windows.Forms.RadioButton()
        Me._pdtype_1 = New System.Windows.Forms.RadioButton()
        Me.ActiveFlag = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Frame8 = New System.Windows.Forms.GroupBox()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me._PayType_1 = New System.Windows.Forms.RadioButton()
        Me._PayType_0 = New System.Windows.Forms.RadioButton()
        Me._PayType_2 = New System.Windows.Forms.RadioButton()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me._RemainType_1 = New System.Windows.Forms.RadioButton()
        Me._RemainType_0 = New System.Windows.Forms.RadioButton()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Frame3 = New System.Windows.Forms.GroupBox()
        Me.chkRemainInFish = New System.Windows.Forms.CheckBox()
        Me.InsIn = New System.Windows.Forms.CheckBox()
        Me.TaxIn = New System.Windows.Forms.CheckBox()
        Me.TaxNc = New System.Windows.Forms.CheckBox()
        Me.Frame6 = New System.Windows.Forms.GroupBox()
        Me.Desc1Label = New System.Windows.Forms.TextBox()
        Me.Desc2Label = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Frame4 = New System.Windows.Forms.GroupBox()
        Me.DetailDesc = New System.Windows.Forms.TextBox()
        Me.Detail = New System.Windows.Forms.TextBox()
        Me._DetailType_0 = New System.Windows.Forms.RadioButton()
        Me._DetailType_1 = New System.Windows.Forms.RadioButton()
        Me.AstAccDesc = New System.Windows.Forms.TextBox()
        Me.AstAcc = New System.Windows.Forms.TextBox()
        Me.chkIsDetailInDoc = New System.Windows.Forms.CheckBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.DetailType = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
        Me.NOCost = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
        Me.PayType = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
        Me.RemainType = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
        Me.pdtype = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Frame5.SuspendLayout()
        CType(Me.AstAccGroupShow, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame9.SuspendLayout()
        Me.Frame8.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me.Frame3.SuspendLayout()
        Me.Frame6.SuspendLayout()
        Me.Frame4.SuspendLayout()
        CType(Me.DetailType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NOCost, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PayType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RemainType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pdtype, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdOk
        '
        Me.cmdOk.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOk.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOk.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdOk.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOk.Image = CType(resources.GetObject("cmdOk.Image"), System.Drawing.Image)
        Me.cmdOk.Location = New System.Drawing.Point(49, 24)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOk.Size = New System.Drawing.Size(65, 33)
        Me.cmdOk.TabIndex = 19
        Me.ToolTip1.SetToolTip(Me.cmdOk, "تاييد")
        Me.cmdOk.UseVisualStyleBackColor = False
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel.Image = CType(resources.GetObject("cmdCancel.Image"), System.Drawing.Image)
        Me.cmdCancel.Location = New System.Drawing.Point(47, 82)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCancel.Size = New System.Drawing.Size(65, 33)
        Me.cmdCancel.TabIndex = 20
        Me.ToolTip1.SetToolTip(Me.cmdCancel, "انصراف")
        Me.cmdCancel.UseVisualStyleBackColor = False
        '
        'Frame5
        '
        Me.Frame5.BackColor = System.Drawing.SystemColors.Control
        Me.Frame5.Controls.Add(Me.AstAccGroupShow)
        Me.Frame5.Controls.Add(Me._NOCost_1)
        Me.Frame5.Controls.Add(Me._NOCost_0)
        Me.Frame5.Controls.Add(Me.Label5)
        Me.Frame5.Controls.Add(Me.Label7)
        Me.Frame5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Frame5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame5.Location = New System.Drawing.Point(4, 160)
        Me.Frame5.Name = "Frame5"
        Me.Frame5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Frame5.Size = New System.Drawing.Size(652, 174)
        Me.Frame5.TabIndex = 37
        Me.Frame5.TabStop = False
        Me.Frame5.Text = "  سهم كارفرما ( در صورت وجود  )  "
        '
        'AstAccGroupShow
        '
        Me.AstAccGroupShow.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.XpThemes
        Me.AstAccGroupShow.Cols = 6
        Me.AstAccGroupShow.ColumnInfo = resources.GetString("AstAccGroupShow.ColumnInfo")
        Me.AstAccGroupShow.Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDKbdMouse
        Me.AstAccGroupShow.ExplorerBar = C1.Win.C1FlexGrid.Classic.ExplorerBarSettings.flexEXSortShow
        Me.AstAccGroupShow.ExtendLastCol = True
        Me.AstAccGroupShow.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.AstAccGroupShow.GridColorFixed = System.Drawing.SystemColors.ControlDark
        Me.AstAccGroupShow.Location = New System.Drawing.Point(2, 37)
        Me.AstAccGroupShow.Name = "AstAccGroupShow"
        Me.AstAccGroupShow.NodeClosedPicture = Nothing
        Me.AstAccGroupShow.NodeOpenPicture = Nothing
        Me.AstAccGroupShow.OutlineCol = -1
        Me.AstAccGroupShow.Rows = 2
        Me.AstAccGroupShow.Size = New System.Drawing.Size(644, 105)
        Me.AstAccGroupShow.StyleInfo = resources.GetString("AstAccGroupShow.StyleInfo")
        Me.AstAccGroupShow.TabIndex = 43
        Me.AstAccGroupShow.TreeColor = System.Drawing.Color.DarkGray
        Me.AstAccGroupShow.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2010Silver
        '
        '_NOCost_1
        '
        Me._NOCost_1.BackColor = System.Drawing.SystemColors.Control
        Me._NOCost_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._NOCost_1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._NOCost_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.NOCost.SetIndex(Me._NOCost_1, CType(1, Short))
        Me._NOCost_1.Location = New System.Drawing.Point(376, 150)
        Me._NOCost_1.Name = "_NOCost_1"
        Me._NOCost_1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._NOCost_1.Size = New System.Drawing.Size(111, 17)
        Me._NOCost_1.TabIndex = 39
        Me._NOCost_1.TabStop = True
        Me._NOCost_1.Text = "پرسنل"
        Me._NOCost_1.UseVisualStyleBackColor = False
        '
        '_NOCost_0
        '
        Me._NOCost_0.BackColor = System.Drawing.SystemColors.Control
        Me._NOCost_0.Checked = True
        Me._NOCost_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._NOCost_0.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._NOCost_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.NOCost.SetIndex(Me._NOCost_0, CType(0, Short))
        Me._NOCost_0.Location = New System.Drawing.Point(493, 150)
        Me._NOCost_0.Name = "_NOCost_0"
        Me._NOCost_0.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._NOCost_0.Size = New System.Drawing.Size(97, 17)
        Me._NOCost_0.TabIndex = 38
        Me._NOCost_0.TabStop = True
        Me._NOCost_0.Text = "مركزهزينه"
        Me._NOCost_0.UseVisualStyleBackColor = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(527, 17)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label5.Size = New System.Drawing.Size(41, 13)
        Me.Label5.TabIndex = 42
        Me.Label5.Text = " معين :"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(596, 152)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label7.Size = New System.Drawing.Size(50, 13)
        Me.Label7.TabIndex = 41
        Me.Label7.Text = " تفصيل : "
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Frame9
        '
        Me.Frame9.BackColor = System.Drawing.SystemColors.Control
        Me.Frame9.Controls.Add(Me.GroupBox1)
        Me.Frame9.Controls.Add(Me.BaseDesc)
        Me.Frame9.Controls.Add(Me.BaseCode)
        Me.Frame9.Controls.Add(Me.ActiveFlag)
        Me.Frame9.Controls.Add(Me.Label1)
        Me.Frame9.Controls.Add(Me.Label10)
        Me.Frame9.Controls.Add(Me.Label4)
        Me.Frame9.Font = New System.Drawing.Font("Tahoma", 3.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Frame9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame9.Location = New System.Drawing.Point(0, 3)
        Me.Frame9.Name = "Frame9"
        Me.Frame9.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Frame9.Size = New System.Drawing.Size(656, 69)
        Me.Frame9.TabIndex = 32
        Me.Frame9.TabStop = False
        '
        'BaseDesc
        '
        Me.BaseDesc.AcceptsReturn = True
        Me.BaseDesc.BackColor = System.Drawing.SystemColors.Window
        Me.BaseDesc.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.BaseDesc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.BaseDesc.ForeColor = System.Drawing.SystemColors.WindowText
        Me.BaseDesc.Location = New System.Drawing.Point(217, 39)
        Me.BaseDesc.MaxLength = 30
        Me.BaseDesc.Name = "BaseDesc"
        Me.BaseDesc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BaseDesc.Size = New System.Drawing.Size(387, 21)
        Me.BaseDesc.TabIndex = 4
        Me.BaseDesc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'BaseCode
        '
        Me.BaseCode.AcceptsReturn = True
        Me.BaseCode.BackColor = System.Drawing.Color.White
        Me.BaseCode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.BaseCode.Enabled = False
        Me.BaseCode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.BaseCode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.BaseCode.Location = New System.Drawing.Point(517, 12)
        Me.BaseCode.MaxLength = 6
        Me.BaseCode.Name = "BaseCode"
        Me.BaseCode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BaseCode.Size = New System.Drawing.Size(88, 21)
        Me.BaseCode.TabIndex = 1
        '
        '_pdtype_0
        '
        Me._pdtype_0.BackColor = System.Drawing.SystemColors.Control
        Me._pdtype_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._pdtype_0.Enabled = False
        Me._pdtype_0.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._pdtype_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.pdtype.SetIndex(Me._pdtype_0, CType(0, Short))
        Me._pdtype_0.Location = New System.Drawing.Point(122, 20)
        Me._pdtype_0.Name = "_pdtype_0"
        Me._pdtype_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._pdtype_0.Size = New System.Drawing.Size(57, 17)
        Me._pdtype_0.TabIndex = 2
        Me._pdtype_0.TabStop = True
        Me._pdtype_0.Text = "مزايا"
        Me._pdtype_0.UseVisualStyleBackColor = False
        '
        '_pdtype_1
        '
        Me._pdtype_1.BackColor = System.Drawing.SystemColors.Control
        Me._pdtype_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._pdtype_1.Enabled = False
        Me._pdtype_1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._pdtype_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.pdtype.SetIndex(Me._pdtype_1, CType(1, Short))
        Me._pdtype_1.Location = New System.Drawing.Point(27, 20)
        Me._pdtype_1.Name = "_pdtype_1"
        Me._pdtype_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._pdtype_1.Size = New System.Drawing.Size(57, 17)
        Me._pdtype_1.TabIndex = 3
        Me._pdtype_1.TabStop = True
        Me._pdtype_1.Text = "كسور"
        Me._pdtype_1.UseVisualStyleBackColor = False
        '
        'ActiveFlag
        '
        Me.ActiveFlag.BackColor = System.Drawing.SystemColors.Control
        Me.ActiveFlag.Checked = True
        Me.ActiveFlag.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ActiveFlag.Cursor = System.Windows.Forms.Cursors.Default
        Me.ActiveFlag.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ActiveFlag.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ActiveFlag.Location = New System.Drawing.Point(383, 14)
        Me.ActiveFlag.Name = "ActiveFlag"
        Me.ActiveFlag.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ActiveFlag.Size = New System.Drawing.Size(74, 19)
        Me.ActiveFlag.TabIndex = 0
        Me.ActiveFlag.Text = "فعال"
        Me.ActiveFlag.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(610, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(31, 13)
        Me.Label1.TabIndex = 36
        Me.Label1.Text = ":   كد"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(610, 40)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(37, 13)
        Me.Label10.TabIndex = 35
        Me.Label10.Text = ": شرح"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(463, 17)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(48, 13)
        Me.Label4.TabIndex = 33
        Me.Label4.Text = ": وضعيت"
        '
        'Frame8
        '
        Me.Frame8.BackColor = System.Drawing.SystemColors.Control
        Me.Frame8.Controls.Add(Me.cmdOk)
        Me.Frame8.Controls.Add(Me.cmdCancel)
        Me.Frame8.Controls.Add(Me.Frame1)
        Me.Frame8.Controls.Add(Me.Frame2)
        Me.Frame8.Controls.Add(Me.Frame3)
        Me.Frame8.Controls.Add(Me.Frame6)
        Me.Frame8.Font = New System.Drawing.Font("Tahoma", 3.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Frame8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame8.Location = New System.Drawing.Point(3, 336)
        Me.Frame8.Name = "Frame8"
        Me.Frame8.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Frame8.Size = New System.Drawing.Size(653, 141)
        Me.Frame8.TabIndex = 23
        Me.Frame8.TabStop = False
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me._PayType_1)
        Me.Frame1.Controls.Add(Me._PayType_0)
        Me.Frame1.Controls.Add(Me._PayType_2)
        Me.Frame1.Controls.Add(Me.Label12)
        Me.Frame1.Font = New System.Drawing.Font("Tahoma", 3.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(494, 4)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Frame1.Size = New System.Drawing.Size(153, 123)
        Me.Frame1.TabIndex = 30
        Me.Frame1.TabStop = False
        '
        '_PayType_1
        '
        Me._PayType_1.BackColor = System.Drawing.SystemColors.Control
        Me._PayType_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._PayType_1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._PayType_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PayType.SetIndex(Me._PayType_1, CType(1, Short))
        Me._PayType_1.Location = New System.Drawing.Point(74, 55)
        Me._PayType_1.Name = "_PayType_1"
        Me._PayType_1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._PayType_1.Size = New System.Drawing.Size(49, 17)
        Me._PayType_1.TabIndex = 9
        Me._PayType_1.TabStop = True
        Me._PayType_1.Text = "دائمي"
        Me._PayType_1.UseVisualStyleBackColor = False
        '
        '_PayType_0
        '
        Me._PayType_0.BackColor = System.Drawing.SystemColors.Control
        Me._PayType_0.Checked = True
        Me._PayType_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._PayType_0.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._PayType_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PayType.SetIndex(Me._PayType_0, CType(0, Short))
        Me._PayType_0.Location = New System.Drawing.Point(50, 32)
        Me._PayType_0.Name = "_PayType_0"
        Me._PayType_0.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._PayType_0.Size = New System.Drawing.Size(73, 17)
        Me._PayType_0.TabIndex = 8
        Me._PayType_0.TabStop = True
        Me._PayType_0.Text = "اقساطي"
        Me._PayType_0.UseVisualStyleBackColor = False
        '
        '_PayType_2
        '
        Me._PayType_2.BackColor = System.Drawing.SystemColors.Control
        Me._PayType_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._PayType_2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._PayType_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PayType.SetIndex(Me._PayType_2, CType(2, Short))
        Me._PayType_2.Location = New System.Drawing.Point(34, 78)
        Me._PayType_2.Name = "_PayType_2"
        Me._PayType_2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._PayType_2.Size = New System.Drawing.Size(89, 17)
        Me._PayType_2.TabIndex = 10
        Me._PayType_2.TabStop = True
        Me._PayType_2.Text = "غير مستمر"
        Me._PayType_2.UseVisualStyleBackColor = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(88, 8)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(47, 13)
        Me.Label12.TabIndex = 31
        Me.Label12.Text = ": پرداخت"
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me._RemainType_1)
        Me.Frame2.Controls.Add(Me._RemainType_0)
        Me.Frame2.Controls.Add(Me.Label11)
        Me.Frame2.Enabled = False
        Me.Frame2.Font = New System.Drawing.Font("Tahoma", 3.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(472, 320)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Frame2.Size = New System.Drawing.Size(141, 51)
        Me.Frame2.TabIndex = 28
        Me.Frame2.TabStop = False
        '
        '_RemainType_1
        '
        Me._RemainType_1.BackColor = System.Drawing.SystemColors.Control
        Me._RemainType_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._RemainType_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RemainType.SetIndex(Me._RemainType_1, CType(1, Short))
        Me._RemainType_1.Location = New System.Drawing.Point(6, 24)
        Me._RemainType_1.Name = "_RemainType_1"
        Me._RemainType_1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._RemainType_1.Size = New System.Drawing.Size(65, 17)
        Me._RemainType_1.TabIndex = 12
        Me._RemainType_1.TabStop = True
        Me._RemainType_1.Text = "حسابداري"
        Me._RemainType_1.UseVisualStyleBackColor = False
        '
        '_RemainType_0
        '
        Me._RemainType_0.BackColor = System.Drawing.SystemColors.Control
        Me._RemainType_0.Checked = True
        Me._RemainType_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._RemainType_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RemainType.SetIndex(Me._RemainType_0, CType(0, Short))
        Me._RemainType_0.Location = New System.Drawing.Point(96, 48)
        Me._RemainType_0.Name = "_RemainType_0"
        Me._RemainType_0.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._RemainType_0.Size = New System.Drawing.Size(89, 17)
        Me._RemainType_0.TabIndex = 11
        Me._RemainType_0.TabStop = True
        Me._RemainType_0.Text = "حقوق و دستمرد"
        Me._RemainType_0.UseVisualStyleBackColor = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(96, 9)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(46, 16)
        Me.Label11.TabIndex = 29
        Me.Label11.Text = ":مانده در"
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.SystemColors.Control
        Me.Frame3.Controls.Add(Me.chkRemainInFish)
        Me.Frame3.Controls.Add(Me.InsIn)
        Me.Frame3.Controls.Add(Me.TaxIn)
        Me.Frame3.Controls.Add(Me.TaxNc)
        Me.Frame3.Font = New System.Drawing.Font("Tahoma", 3.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.Location = New System.Drawing.Point(176, 4)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Frame3.Size = New System.Drawing.Size(312, 123)
        Me.Frame3.TabIndex = 27
        Me.Frame3.TabStop = False
        '
        'chkRemainInFish
        '
        Me.chkRemainInFish.BackColor = System.Drawing.SystemColors.Control
        Me.chkRemainInFish.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkRemainInFish.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.chkRemainInFish.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkRemainInFish.Location = New System.Drawing.Point(142, 85)
        Me.chkRemainInFish.Name = "chkRemainInFish"
        Me.chkRemainInFish.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkRemainInFish.Size = New System.Drawing.Size(157, 17)
        Me.chkRemainInFish.TabIndex = 16
        Me.chkRemainInFish.Text = " نمايش مانده در فيش"
        Me.chkRemainInFish.UseVisualStyleBackColor = False
        '
        'InsIn
        '
        Me.InsIn.BackColor = System.Drawing.SystemColors.Control
        Me.InsIn.Cursor = System.Windows.Forms.Cursors.Default
        Me.InsIn.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.InsIn.ForeColor = System.Drawing.SystemColors.ControlText
        Me.InsIn.Location = New System.Drawing.Point(150, 11)
        Me.InsIn.Name = "InsIn"
        Me.InsIn.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.InsIn.Size = New System.Drawing.Size(149, 17)
        Me.InsIn.TabIndex = 13
        Me.InsIn.Text = " مشمول بيمه"
        Me.InsIn.UseVisualStyleBackColor = False
        '
        'TaxIn
        '
        Me.TaxIn.BackColor = System.Drawing.SystemColors.Control
        Me.TaxIn.Cursor = System.Windows.Forms.Cursors.Default
        Me.TaxIn.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TaxIn.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TaxIn.Location = New System.Drawing.Point(142, 29)
        Me.TaxIn.Name = "TaxIn"
        Me.TaxIn.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TaxIn.Size = New System.Drawing.Size(157, 17)
        Me.TaxIn.TabIndex = 14
        Me.TaxIn.Text = " مشمول ماليات جدول"
        Me.TaxIn.UseVisualStyleBackColor = False
        '
        'TaxNc
        '
        Me.TaxNc.BackColor = System.Drawing.SystemColors.Control
        Me.TaxNc.Cursor = System.Windows.Forms.Cursors.Default
        Me.TaxNc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TaxNc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TaxNc.Location = New System.Drawing.Point(142, 45)
        Me.TaxNc.Name = "TaxNc"
        Me.TaxNc.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TaxNc.Size = New System.Drawing.Size(157, 25)
        Me.TaxNc.TabIndex = 15
        Me.TaxNc.Text = " مشمول ماليات غير مستمر"
        Me.TaxNc.UseVisualStyleBackColor = False
        '
        'Frame6
        '
        Me.Frame6.BackColor = System.Drawing.SystemColors.Control
        Me.Frame6.Controls.Add(Me.Desc1Label)
        Me.Frame6.Controls.Add(Me.Desc2Label)
        Me.Frame6.Controls.Add(Me.Label2)
        Me.Frame6.Controls.Add(Me.Label3)
        Me.Frame6.Font = New System.Drawing.Font("Tahoma", 3.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Frame6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame6.Location = New System.Drawing.Point(368, 32)
        Me.Frame6.Name = "Frame6"
        Me.Frame6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Frame6.Size = New System.Drawing.Size(120, 67)
        Me.Frame6.TabIndex = 24
        Me.Frame6.TabStop = False
        Me.Frame6.Visible = False
        '
        'Desc1Label
        '
        Me.Desc1Label.AcceptsReturn = True
        Me.Desc1Label.BackColor = System.Drawing.SystemColors.Window
        Me.Desc1Label.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Desc1Label.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Desc1Label.Location = New System.Drawing.Point(6, 39)
        Me.Desc1Label.MaxLength = 0
        Me.Desc1Label.Name = "Desc1Label"
        Me.Desc1Label.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Desc1Label.Size = New System.Drawing.Size(102, 12)
        Me.Desc1Label.TabIndex = 17
        '
        'Desc2Label
        '
        Me.Desc2Label.AcceptsReturn = True
        Me.Desc2Label.BackColor = System.Drawing.SystemColors.Window
        Me.Desc2Label.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Desc2Label.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Desc2Label.Location = New System.Drawing.Point(9, 87)
        Me.Desc2Label.MaxLength = 0
        Me.Desc2Label.Name = "Desc2Label"
        Me.Desc2Label.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Desc2Label.Size = New System.Drawing.Size(98, 12)
        Me.Desc2Label.TabIndex = 18
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(60, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label2.Size = New System.Drawing.Size(49, 17)
        Me.Label2.TabIndex = 26
        Me.Label2.Text = "توضيحات1:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(60, 66)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label3.Size = New System.Drawing.Size(49, 17)
        Me.Label3.TabIndex = 25
        Me.Label3.Text = "توضيحات2:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Frame4
        '
        Me.Frame4.BackColor = System.Drawing.SystemColors.Control
        Me.Frame4.Controls.Add(Me.DetailDesc)
        Me.Frame4.Controls.Add(Me.Detail)
        Me.Frame4.Controls.Add(Me._DetailType_0)
        Me.Frame4.Controls.Add(Me._DetailType_1)
        Me.Frame4.Controls.Add(Me.AstAccDesc)
        Me.Frame4.Controls.Add(Me.AstAcc)
        Me.Frame4.Controls.Add(Me.chkIsDetailInDoc)
        Me.Frame4.Controls.Add(Me.Label6)
        Me.Frame4.Controls.Add(Me.Label9)
        Me.Frame4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame4.Location = New System.Drawing.Point(0, 70)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Frame4.Size = New System.Drawing.Size(656, 86)
        Me.Frame4.TabIndex = 21
        Me.Frame4.TabStop = False
        Me.Frame4.Text = "سهم كارمند "
        '
        'DetailDesc
        '
        Me.DetailDesc.AcceptsReturn = True
        Me.DetailDesc.BackColor = System.Drawing.SystemColors.Window
        Me.DetailDesc.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DetailDesc.Enabled = False
        Me.DetailDesc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.DetailDesc.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DetailDesc.Location = New System.Drawing.Point(6, 53)
        Me.DetailDesc.MaxLength = 0
        Me.DetailDesc.Name = "DetailDesc"
        Me.DetailDesc.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.DetailDesc.Size = New System.Drawing.Size(438, 21)
        Me.DetailDesc.TabIndex = 47
        Me.DetailDesc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.DetailDesc.Visible = False
        '
        'Detail
        '
        Me.Detail.AcceptsReturn = True
        Me.Detail.BackColor = System.Drawing.SystemColors.Window
        Me.Detail.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Detail.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Detail.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Detail.Location = New System.Drawing.Point(6, 17)
        Me.Detail.MaxLength = 8
        Me.Detail.Name = "Detail"
        Me.Detail.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Detail.Size = New System.Drawing.Size(245, 21)
        Me.Detail.TabIndex = 46
        Me.Detail.Visible = False
        '
        '_DetailType_0
        '
        Me._DetailType_0.BackColor = System.Drawing.SystemColors.Control
        Me._DetailType_0.Checked = True
        Me._DetailType_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._DetailType_0.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._DetailType_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.DetailType.SetIndex(Me._DetailType_0, CType(0, Short))
        Me._DetailType_0.Location = New System.Drawing.Point(321, 18)
        Me._DetailType_0.Name = "_DetailType_0"
        Me._DetailType_0.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._DetailType_0.Size = New System.Drawing.Size(56, 17)
        Me._DetailType_0.TabIndex = 44
        Me._DetailType_0.TabStop = True
        Me._DetailType_0.Text = "كاركنان"
        Me._DetailType_0.UseVisualStyleBackColor = False
        Me._DetailType_0.Visible = False
        '
        '_DetailType_1
        '
        Me._DetailType_1.BackColor = System.Drawing.SystemColors.Control
        Me._DetailType_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._DetailType_1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._DetailType_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.DetailType.SetIndex(Me._DetailType_1, CType(1, Short))
        Me._DetailType_1.Location = New System.Drawing.Point(257, 17)
        Me._DetailType_1.Name = "_DetailType_1"
        Me._DetailType_1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._DetailType_1.Size = New System.Drawing.Size(53, 17)
        Me._DetailType_1.TabIndex = 43
        Me._DetailType_1.TabStop = True
        Me._DetailType_1.Text = "ساير"
        Me._DetailType_1.UseVisualStyleBackColor = False
        Me._DetailType_1.Visible = False
        '
        'AstAccDesc
        '
        Me.AstAccDesc.AcceptsReturn = True
        Me.AstAccDesc.BackColor = System.Drawing.SystemColors.Window
        Me.AstAccDesc.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.AstAccDesc.Enabled = False
        Me.AstAccDesc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.AstAccDesc.ForeColor = System.Drawing.SystemColors.WindowText
        Me.AstAccDesc.Location = New System.Drawing.Point(450, 53)
        Me.AstAccDesc.MaxLength = 0
        Me.AstAccDesc.Name = "AstAccDesc"
        Me.AstAccDesc.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.AstAccDesc.Size = New System.Drawing.Size(106, 21)
        Me.AstAccDesc.TabIndex = 6
        Me.AstAccDesc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'AstAcc
        '
        Me.AstAcc.AcceptsReturn = True
        Me.AstAcc.BackColor = System.Drawing.SystemColors.Window
        Me.AstAcc.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.AstAcc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.AstAcc.ForeColor = System.Drawing.SystemColors.WindowText
        Me.AstAcc.Location = New System.Drawing.Point(450, 18)
        Me.AstAcc.MaxLength = 6
        Me.AstAcc.Name = "AstAcc"
        Me.AstAcc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.AstAcc.Size = New System.Drawing.Size(141, 21)
        Me.AstAcc.TabIndex = 5
        '
        'chkIsDetailInDoc
        '
        Me.chkIsDetailInDoc.BackColor = System.Drawing.SystemColors.Control
        Me.chkIsDetailInDoc.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkIsDetailInDoc.Enabled = False
        Me.chkIsDetailInDoc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.chkIsDetailInDoc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkIsDetailInDoc.Location = New System.Drawing.Point(562, 53)
        Me.chkIsDetailInDoc.Name = "chkIsDetailInDoc"
        Me.chkIsDetailInDoc.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkIsDetailInDoc.Size = New System.Drawing.Size(88, 21)
        Me.chkIsDetailInDoc.TabIndex = 7
        Me.chkIsDetailInDoc.Text = "تفصيل دار"
        Me.chkIsDetailInDoc.UseVisualStyleBackColor = False
        Me.chkIsDetailInDoc.Visible = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(380, 21)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label6.Size = New System.Drawing.Size(47, 13)
        Me.Label6.TabIndex = 45
        Me.Label6.Text = "تفصيل : "
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Label6.Visible = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(597, 21)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(41, 13)
        Me.Label9.TabIndex = 22
        Me.Label9.Text = ": معين "
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me._pdtype_0)
        Me.GroupBox1.Controls.Add(Me._pdtype_1)
        Me.GroupBox1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(6, 11)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(185, 48)
        Me.GroupBox1.TabIndex = 37
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "نوع"
        '
        'frmNCinfo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(668, 486)
        Me.ControlBox = False
        Me.Controls.Add(Me.Frame5)
        Me.Controls.Add(Me.Frame9)
        Me.Controls.Add(Me.Frame8)
        Me.Controls.Add(Me.Frame4)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(164, 127)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmNCinfo"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "انواع مطالبات و ديون يا غير مستمر"
        Me.Frame5.ResumeLayout(False)
        Me.Frame5.PerformLayout()
        CType(Me.AstAccGroupShow, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame9.ResumeLayout(False)
        Me.Frame9.PerformLayout()
        Me.Frame8.ResumeLayout(False)
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        Me.Frame3.ResumeLayout(False)
        Me.Frame6.ResumeLayout(False)
        Me.Frame6.PerformLayout()
        Me.Frame4.ResumeLayout(False)
        Me.Frame4.PerformLayout()
        CType(Me.DetailType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NOCost, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PayType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RemainType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pdtype, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents AstAccGroupShow As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
#End Region
End Class
