<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEstRep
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
	Public WithEvents chkMerge As System.Windows.Forms.CheckBox
	Public WithEvents cmdChap As System.Windows.Forms.Button
	Public WithEvents cmdView As System.Windows.Forms.Button
	Public WithEvents cmdExit As System.Windows.Forms.Button
	Public WithEvents chkRecDlvType As System.Windows.Forms.CheckBox
	Public WithEvents chkInv As System.Windows.Forms.CheckBox
	Public WithEvents _optPriceType_2 As System.Windows.Forms.RadioButton
	Public WithEvents _optPriceType_1 As System.Windows.Forms.RadioButton
	Public WithEvents _optPriceType_0 As System.Windows.Forms.RadioButton
	Public WithEvents fraPrice As System.Windows.Forms.GroupBox
	Public WithEvents toRDNo As System.Windows.Forms.TextBox
	Public WithEvents RDNo As System.Windows.Forms.TextBox
	Public WithEvents FromDate As System.Windows.Forms.MaskedTextBox
	Public WithEvents ToDate As System.Windows.Forms.MaskedTextBox
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label13 As System.Windows.Forms.Label
	Public WithEvents Label As System.Windows.Forms.Label
	Public WithEvents Label6 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	Public WithEvents optPriceType As Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEstRep))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.chkMerge = New System.Windows.Forms.CheckBox()
		Me.Frame1 = New System.Windows.Forms.GroupBox()
		Me.RecDlvType = New System.Windows.Forms.ComboBox()
		Me.adcRecDlvTypeSource = New System.Windows.Forms.BindingSource(Me.components)
		Me.Inv = New System.Windows.Forms.ComboBox()
		Me.adcInvSource = New System.Windows.Forms.BindingSource(Me.components)
		Me.cmdChap = New System.Windows.Forms.Button()
		Me.cmdView = New System.Windows.Forms.Button()
		Me.cmdExit = New System.Windows.Forms.Button()
		Me.chkRecDlvType = New System.Windows.Forms.CheckBox()
		Me.chkInv = New System.Windows.Forms.CheckBox()
		Me.fraPrice = New System.Windows.Forms.GroupBox()
		Me._optPriceType_2 = New System.Windows.Forms.RadioButton()
		Me._optPriceType_1 = New System.Windows.Forms.RadioButton()
		Me._optPriceType_0 = New System.Windows.Forms.RadioButton()
		Me.toRDNo = New System.Windows.Forms.TextBox()
		Me.RDNo = New System.Windows.Forms.TextBox()
		Me.FromDate = New System.Windows.Forms.MaskedTextBox()
		Me.ToDate = New System.Windows.Forms.MaskedTextBox()
		Me.Label2 = New System.Windows.Forms.Label()
		Me.Label13 = New System.Windows.Forms.Label()
		Me.Label = New System.Windows.Forms.Label()
		Me.Label6 = New System.Windows.Forms.Label()
		Me.Label1 = New System.Windows.Forms.Label()
		Me.Label3 = New System.Windows.Forms.Label()
		Me.optPriceType = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
		Me.fgList = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
		Me.Frame1.SuspendLayout
		CType(Me.adcRecDlvTypeSource,System.ComponentModel.ISupportInitialize).BeginInit
		CType(Me.adcInvSource,System.ComponentModel.ISupportInitialize).BeginInit
		Me.fraPrice.SuspendLayout
		CType(Me.optPriceType,System.ComponentModel.ISupportInitialize).BeginInit
		CType(Me.fgList,System.ComponentModel.ISupportInitialize).BeginInit
		Me.SuspendLayout
		'
		'chkMerge
		'
		Me.chkMerge.BackColor = System.Drawing.SystemColors.Control
		Me.chkMerge.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.chkMerge.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkMerge.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178,Byte))
		Me.chkMerge.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkMerge.Location = New System.Drawing.Point(208, 368)
		Me.chkMerge.Name = "chkMerge"
		Me.chkMerge.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.chkMerge.Size = New System.Drawing.Size(233, 16)
		Me.chkMerge.TabIndex = 22
		Me.chkMerge.Text = "ادغام سطرها"
		Me.chkMerge.UseVisualStyleBackColor = false
		'
		'Frame1
		'
		Me.Frame1.BackColor = System.Drawing.SystemColors.Control
		Me.Frame1.Controls.Add(Me.RecDlvType)
		Me.Frame1.Controls.Add(Me.Inv)
		Me.Frame1.Controls.Add(Me.cmdChap)
		Me.Frame1.Controls.Add(Me.cmdView)
		Me.Frame1.Controls.Add(Me.cmdExit)
		Me.Frame1.Controls.Add(Me.chkRecDlvType)
		Me.Frame1.Controls.Add(Me.chkInv)
		Me.Frame1.Controls.Add(Me.fraPrice)
		Me.Frame1.Controls.Add(Me.toRDNo)
		Me.Frame1.Controls.Add(Me.RDNo)
		Me.Frame1.Controls.Add(Me.FromDate)
		Me.Frame1.Controls.Add(Me.ToDate)
		Me.Frame1.Controls.Add(Me.Label2)
		Me.Frame1.Controls.Add(Me.Label13)
		Me.Frame1.Controls.Add(Me.Label)
		Me.Frame1.Controls.Add(Me.Label6)
		Me.Frame1.Controls.Add(Me.Label1)
		Me.Frame1.Controls.Add(Me.Label3)
		Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame1.Location = New System.Drawing.Point(0, 0)
		Me.Frame1.Name = "Frame1"
		Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame1.Size = New System.Drawing.Size(449, 193)
		Me.Frame1.TabIndex = 0
		Me.Frame1.TabStop = false
		'
		'RecDlvType
		'
		Me.RecDlvType.DataSource = Me.adcRecDlvTypeSource
		Me.RecDlvType.DisplayMember = "RecDlvTypeDsc"
		Me.RecDlvType.ValueMember = "RecDlvType"
		Me.RecDlvType.FormattingEnabled = true
		Me.RecDlvType.Location = New System.Drawing.Point(168, 104)
		Me.RecDlvType.Name = "RecDlvType"
		Me.RecDlvType.Size = New System.Drawing.Size(185, 24)
		Me.RecDlvType.TabIndex = 27
		'
		'Inv
		'
		Me.Inv.DataSource = Me.adcInvSource
		Me.Inv.DisplayMember = "InvName"
		Me.Inv.ValueMember = "InvCode"
		Me.Inv.FormattingEnabled = true
		Me.Inv.Location = New System.Drawing.Point(168, 69)
		Me.Inv.Name = "Inv"
		Me.Inv.Size = New System.Drawing.Size(185, 24)
		Me.Inv.TabIndex = 26
		'
		'cmdChap
		'
		Me.cmdChap.BackColor = System.Drawing.SystemColors.Control
		Me.cmdChap.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdChap.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178,Byte))
		Me.cmdChap.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdChap.Location = New System.Drawing.Point(168, 160)
		Me.cmdChap.Name = "cmdChap"
		Me.cmdChap.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdChap.Size = New System.Drawing.Size(89, 25)
		Me.cmdChap.TabIndex = 23
		Me.cmdChap.Text = "چاپ"
		Me.cmdChap.UseVisualStyleBackColor = false
		'
		'cmdView
		'
		Me.cmdView.BackColor = System.Drawing.SystemColors.Control
		Me.cmdView.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdView.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178,Byte))
		Me.cmdView.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdView.Location = New System.Drawing.Point(304, 160)
		Me.cmdView.Name = "cmdView"
		Me.cmdView.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdView.Size = New System.Drawing.Size(89, 25)
		Me.cmdView.TabIndex = 20
		Me.cmdView.Text = "مشاهده"
		Me.cmdView.UseVisualStyleBackColor = false
		'
		'cmdExit
		'
		Me.cmdExit.BackColor = System.Drawing.SystemColors.Control
		Me.cmdExit.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdExit.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178,Byte))
		Me.cmdExit.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdExit.Location = New System.Drawing.Point(48, 160)
		Me.cmdExit.Name = "cmdExit"
		Me.cmdExit.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdExit.Size = New System.Drawing.Size(81, 25)
		Me.cmdExit.TabIndex = 19
		Me.cmdExit.Text = "خروج"
		Me.cmdExit.UseVisualStyleBackColor = false
		'
		'chkRecDlvType
		'
		Me.chkRecDlvType.BackColor = System.Drawing.SystemColors.Control
		Me.chkRecDlvType.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.chkRecDlvType.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkRecDlvType.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkRecDlvType.Location = New System.Drawing.Point(424, 104)
		Me.chkRecDlvType.Name = "chkRecDlvType"
		Me.chkRecDlvType.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.chkRecDlvType.Size = New System.Drawing.Size(17, 17)
		Me.chkRecDlvType.TabIndex = 7
		Me.chkRecDlvType.Text = "Check1"
		Me.chkRecDlvType.UseVisualStyleBackColor = false
		'
		'chkInv
		'
		Me.chkInv.BackColor = System.Drawing.SystemColors.Control
		Me.chkInv.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.chkInv.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkInv.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkInv.Location = New System.Drawing.Point(424, 72)
		Me.chkInv.Name = "chkInv"
		Me.chkInv.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.chkInv.Size = New System.Drawing.Size(17, 17)
		Me.chkInv.TabIndex = 5
		Me.chkInv.UseVisualStyleBackColor = false
		'
		'fraPrice
		'
		Me.fraPrice.BackColor = System.Drawing.SystemColors.Control
		Me.fraPrice.Controls.Add(Me._optPriceType_2)
		Me.fraPrice.Controls.Add(Me._optPriceType_1)
		Me.fraPrice.Controls.Add(Me._optPriceType_0)
		Me.fraPrice.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fraPrice.Location = New System.Drawing.Point(8, 64)
		Me.fraPrice.Name = "fraPrice"
		Me.fraPrice.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.fraPrice.Size = New System.Drawing.Size(121, 89)
		Me.fraPrice.TabIndex = 15
		Me.fraPrice.TabStop = false
		'
		'_optPriceType_2
		'
		Me._optPriceType_2.BackColor = System.Drawing.SystemColors.Control
		Me._optPriceType_2.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
		Me._optPriceType_2.Checked = true
		Me._optPriceType_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._optPriceType_2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178,Byte))
		Me._optPriceType_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optPriceType.SetIndex(Me._optPriceType_2, CType(2,Short))
		Me._optPriceType_2.Location = New System.Drawing.Point(24, 64)
		Me._optPriceType_2.Name = "_optPriceType_2"
		Me._optPriceType_2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me._optPriceType_2.Size = New System.Drawing.Size(89, 16)
		Me._optPriceType_2.TabIndex = 18
		Me._optPriceType_2.TabStop = true
		Me._optPriceType_2.Text = "همه"
		Me._optPriceType_2.UseVisualStyleBackColor = false
		'
		'_optPriceType_1
		'
		Me._optPriceType_1.BackColor = System.Drawing.SystemColors.Control
		Me._optPriceType_1.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
		Me._optPriceType_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._optPriceType_1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178,Byte))
		Me._optPriceType_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optPriceType.SetIndex(Me._optPriceType_1, CType(1,Short))
		Me._optPriceType_1.Location = New System.Drawing.Point(24, 40)
		Me._optPriceType_1.Name = "_optPriceType_1"
		Me._optPriceType_1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me._optPriceType_1.Size = New System.Drawing.Size(89, 17)
		Me._optPriceType_1.TabIndex = 17
		Me._optPriceType_1.TabStop = true
		Me._optPriceType_1.Text = "ارزيابي نشده ها"
		Me._optPriceType_1.UseVisualStyleBackColor = false
		'
		'_optPriceType_0
		'
		Me._optPriceType_0.BackColor = System.Drawing.SystemColors.Control
		Me._optPriceType_0.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
		Me._optPriceType_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._optPriceType_0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178,Byte))
		Me._optPriceType_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optPriceType.SetIndex(Me._optPriceType_0, CType(0,Short))
		Me._optPriceType_0.Location = New System.Drawing.Point(24, 16)
		Me._optPriceType_0.Name = "_optPriceType_0"
		Me._optPriceType_0.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me._optPriceType_0.Size = New System.Drawing.Size(89, 16)
		Me._optPriceType_0.TabIndex = 16
		Me._optPriceType_0.TabStop = true
		Me._optPriceType_0.Text = "ارزيابي شده ها"
		Me._optPriceType_0.UseVisualStyleBackColor = false
		'
		'toRDNo
		'
		Me.toRDNo.AcceptsReturn = true
		Me.toRDNo.BackColor = System.Drawing.SystemColors.Window
		Me.toRDNo.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.toRDNo.ForeColor = System.Drawing.SystemColors.WindowText
		Me.toRDNo.Location = New System.Drawing.Point(16, 16)
		Me.toRDNo.MaxLength = 6
		Me.toRDNo.Name = "toRDNo"
		Me.toRDNo.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.toRDNo.Size = New System.Drawing.Size(65, 22)
		Me.toRDNo.TabIndex = 2
		'
		'RDNo
		'
		Me.RDNo.AcceptsReturn = true
		Me.RDNo.BackColor = System.Drawing.SystemColors.Window
		Me.RDNo.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.RDNo.ForeColor = System.Drawing.SystemColors.WindowText
		Me.RDNo.Location = New System.Drawing.Point(320, 16)
		Me.RDNo.MaxLength = 6
		Me.RDNo.Name = "RDNo"
		Me.RDNo.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.RDNo.Size = New System.Drawing.Size(65, 22)
		Me.RDNo.TabIndex = 1
		'
		'FromDate
		'
		Me.FromDate.AllowPromptAsInput = false
		Me.FromDate.Location = New System.Drawing.Point(312, 40)
		Me.FromDate.Mask = "####/##/##"
		Me.FromDate.Name = "FromDate"
		Me.FromDate.Size = New System.Drawing.Size(73, 22)
		Me.FromDate.TabIndex = 3
		Me.FromDate.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
		'
		'ToDate
		'
		Me.ToDate.AllowPromptAsInput = false
		Me.ToDate.Location = New System.Drawing.Point(8, 40)
		Me.ToDate.Mask = "####/##/##"
		Me.ToDate.Name = "ToDate"
		Me.ToDate.Size = New System.Drawing.Size(73, 22)
		Me.ToDate.TabIndex = 4
		Me.ToDate.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
		'
		'Label2
		'
		Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192,Byte),Integer), CType(CType(192,Byte),Integer), CType(CType(192,Byte),Integer))
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178,Byte))
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Location = New System.Drawing.Point(88, 16)
		Me.Label2.Name = "Label2"
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.Size = New System.Drawing.Size(49, 17)
		Me.Label2.TabIndex = 14
		Me.Label2.Text = ": تا شماره"
		'
		'Label13
		'
		Me.Label13.BackColor = System.Drawing.Color.FromArgb(CType(CType(192,Byte),Integer), CType(CType(192,Byte),Integer), CType(CType(192,Byte),Integer))
		Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label13.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178,Byte))
		Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label13.Location = New System.Drawing.Point(88, 40)
		Me.Label13.Name = "Label13"
		Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label13.Size = New System.Drawing.Size(65, 17)
		Me.Label13.TabIndex = 13
		Me.Label13.Text = ": تا تاريخ"
		'
		'Label
		'
		Me.Label.AutoSize = true
		Me.Label.BackColor = System.Drawing.Color.FromArgb(CType(CType(192,Byte),Integer), CType(CType(192,Byte),Integer), CType(CType(192,Byte),Integer))
		Me.Label.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178,Byte))
		Me.Label.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label.Location = New System.Drawing.Point(392, 40)
		Me.Label.Name = "Label"
		Me.Label.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label.Size = New System.Drawing.Size(53, 16)
		Me.Label.TabIndex = 12
		Me.Label.Text = ": از تاريخ"
		'
		'Label6
		'
		Me.Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(192,Byte),Integer), CType(CType(192,Byte),Integer), CType(CType(192,Byte),Integer))
		Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label6.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178,Byte))
		Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label6.Location = New System.Drawing.Point(359, 104)
		Me.Label6.Name = "Label6"
		Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label6.Size = New System.Drawing.Size(66, 17)
		Me.Label6.TabIndex = 11
		Me.Label6.Text = ": نوع"
		'
		'Label1
		'
		Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192,Byte),Integer), CType(CType(192,Byte),Integer), CType(CType(192,Byte),Integer))
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178,Byte))
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(392, 16)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.Size = New System.Drawing.Size(49, 17)
		Me.Label1.TabIndex = 10
		Me.Label1.Text = ": از شماره"
		'
		'Label3
		'
		Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192,Byte),Integer), CType(CType(192,Byte),Integer), CType(CType(192,Byte),Integer))
		Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178,Byte))
		Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label3.Location = New System.Drawing.Point(359, 72)
		Me.Label3.Name = "Label3"
		Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label3.Size = New System.Drawing.Size(66, 17)
		Me.Label3.TabIndex = 9
		Me.Label3.Text = ": انبار "
		'
		'fgList
		'
		Me.fgList.BorderStyle = CType(4, C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum)
		Me.fgList.ColumnInfo = resources.GetString("fgList.ColumnInfo")
		Me.fgList.Editable = CType(2, C1.Win.C1FlexGrid.Classic.EditableSettings)
		Me.fgList.ExplorerBar = CType(5, C1.Win.C1FlexGrid.Classic.ExplorerBarSettings)
		Me.fgList.ExtendLastCol = true
		Me.fgList.GridColorFixed = System.Drawing.SystemColors.ControlDark
		Me.fgList.Location = New System.Drawing.Point(8, 199)
		Me.fgList.Name = "fgList"
		Me.fgList.NodeClosedPicture = Nothing
		Me.fgList.NodeOpenPicture = Nothing
		Me.fgList.OutlineCol = -1
		Me.fgList.Rows = 2
		Me.fgList.Size = New System.Drawing.Size(437, 163)
		Me.fgList.StyleInfo = resources.GetString("fgList.StyleInfo")
		Me.fgList.TabIndex = 23
		Me.fgList.TreeColor = System.Drawing.Color.DarkGray
		Me.fgList.VisualStyle = CType(3, C1.Win.C1FlexGrid.VisualStyle)
		'
		'frmEstRep
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(8!, 16!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192,Byte),Integer), CType(CType(192,Byte),Integer), CType(CType(192,Byte),Integer))
		Me.ClientSize = New System.Drawing.Size(452, 388)
		Me.ControlBox = false
		Me.Controls.Add(Me.fgList)
		Me.Controls.Add(Me.chkMerge)
		Me.Controls.Add(Me.Frame1)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Location = New System.Drawing.Point(108, 100)
		Me.Name = "frmEstRep"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "گزارش ارزيابي"
		Me.Frame1.ResumeLayout(false)
		Me.Frame1.PerformLayout
		CType(Me.adcRecDlvTypeSource,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.adcInvSource,System.ComponentModel.ISupportInitialize).EndInit
		Me.fraPrice.ResumeLayout(false)
		CType(Me.optPriceType,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.fgList,System.ComponentModel.ISupportInitialize).EndInit
		Me.ResumeLayout(false)
		
End Sub
	Friend WithEvents fgList As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
	Friend WithEvents RecDlvType As System.Windows.Forms.ComboBox
	Friend WithEvents Inv As System.Windows.Forms.ComboBox
	Friend WithEvents adcRecDlvTypeSource As System.Windows.Forms.BindingSource
	Friend WithEvents adcInvSource As System.Windows.Forms.BindingSource
#End Region 
End Class
