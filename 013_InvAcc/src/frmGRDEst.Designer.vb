<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGRDEst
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
	Friend WithEvents fgList As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
	Private ADOBind_Inventory As Microsoft.VisualBasic.Compatibility.VB6.MBindingCollection
	Public WithEvents SumOfPrice As System.Windows.Forms.TextBox
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents ssfTot As System.Windows.Forms.GroupBox
	Public WithEvents cmdMod As System.Windows.Forms.Button
	Public WithEvents cmdRealDel As System.Windows.Forms.Button
	Public WithEvents cmdExit As System.Windows.Forms.Button
	Public WithEvents cmdSave As System.Windows.Forms.Button
	Public WithEvents ssfCB As System.Windows.Forms.GroupBox
	Public WithEvents txtEstDocYear As System.Windows.Forms.TextBox
	Public WithEvents txtEstDocNo As System.Windows.Forms.TextBox
	Public WithEvents Label7 As System.Windows.Forms.Label
	Public WithEvents ssfBase As System.Windows.Forms.GroupBox
	Public WithEvents DetailDesc As System.Windows.Forms.TextBox
	Public WithEvents DetailCode As System.Windows.Forms.TextBox
	Public WithEvents BaseNo As System.Windows.Forms.TextBox
	Public WithEvents RecDlvTypeDesc As System.Windows.Forms.TextBox
	Public WithEvents SerialNo As System.Windows.Forms.TextBox
	Public WithEvents Description As System.Windows.Forms.TextBox
	Public WithEvents RDNo As System.Windows.Forms.TextBox
	Public WithEvents StrDate As System.Windows.Forms.MaskedTextBox
	Public WithEvents DetailName As System.Windows.Forms.Label
	Public WithEvents BaseName As System.Windows.Forms.Label
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents Label10 As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents lblBackNo As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Frame3 As System.Windows.Forms.GroupBox
	Public WithEvents Report1 As AxCrystal.AxCrystalReport
	Public WithEvents txtGoodCode As System.Windows.Forms.TextBox
	
	Friend WithEvents Inv As System.Windows.Forms.ComboBox
	Friend WithEvents adcRecDlvTypeSource As System.Windows.Forms.BindingSource
	Friend WithEvents adcInvSource As System.Windows.Forms.BindingSource

	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGRDEst))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.ssfTot = New System.Windows.Forms.GroupBox()
		Me.SumOfPrice = New System.Windows.Forms.TextBox()
		Me.Label1 = New System.Windows.Forms.Label()
		Me.ssfCB = New System.Windows.Forms.GroupBox()
		Me.cmdMod = New System.Windows.Forms.Button()
		Me.cmdRealDel = New System.Windows.Forms.Button()
		Me.cmdExit = New System.Windows.Forms.Button()
		Me.cmdSave = New System.Windows.Forms.Button()
		Me.ssfBase = New System.Windows.Forms.GroupBox()
		Me.Report1 = New AxCrystal.AxCrystalReport()
		Me.txtEstDocYear = New System.Windows.Forms.TextBox()
		Me.txtEstDocNo = New System.Windows.Forms.TextBox()
		Me.Label7 = New System.Windows.Forms.Label()
		Me.Frame3 = New System.Windows.Forms.GroupBox()
		Me.Inv = New System.Windows.Forms.ComboBox()
		Me.DetailDesc = New System.Windows.Forms.TextBox()
		Me.DetailCode = New System.Windows.Forms.TextBox()
		Me.BaseNo = New System.Windows.Forms.TextBox()
		Me.RecDlvTypeDesc = New System.Windows.Forms.TextBox()
		Me.SerialNo = New System.Windows.Forms.TextBox()
		Me.Description = New System.Windows.Forms.TextBox()
		Me.RDNo = New System.Windows.Forms.TextBox()
		Me.StrDate = New System.Windows.Forms.MaskedTextBox()
		Me.DetailName = New System.Windows.Forms.Label()
		Me.BaseName = New System.Windows.Forms.Label()
		Me.Label4 = New System.Windows.Forms.Label()
		Me.Label5 = New System.Windows.Forms.Label()
		Me.Label10 = New System.Windows.Forms.Label()
		Me.Label2 = New System.Windows.Forms.Label()
		Me.lblBackNo = New System.Windows.Forms.Label()
		Me.Label3 = New System.Windows.Forms.Label()
		Me.fgList = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
		Me.txtGoodCode = New System.Windows.Forms.TextBox()
		Me.adcRecDlvTypeSource = New System.Windows.Forms.BindingSource(Me.components)
		Me.adcInvSource = New System.Windows.Forms.BindingSource(Me.components)
		Me.ssfTot.SuspendLayout()
		Me.ssfCB.SuspendLayout()
		Me.ssfBase.SuspendLayout()
		CType(Me.Report1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Frame3.SuspendLayout()
		CType(Me.fgList, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.adcRecDlvTypeSource, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.adcInvSource, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'ssfTot
		'
		Me.ssfTot.BackColor = System.Drawing.SystemColors.Control
		Me.ssfTot.Controls.Add(Me.SumOfPrice)
		Me.ssfTot.Controls.Add(Me.Label1)
		Me.ssfTot.Enabled = False
		Me.ssfTot.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.ssfTot.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ssfTot.Location = New System.Drawing.Point(8, 312)
		Me.ssfTot.Name = "ssfTot"
		Me.ssfTot.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.ssfTot.Size = New System.Drawing.Size(209, 49)
		Me.ssfTot.TabIndex = 14
		Me.ssfTot.TabStop = False
		'
		'SumOfPrice
		'
		Me.SumOfPrice.AcceptsReturn = True
		Me.SumOfPrice.BackColor = System.Drawing.SystemColors.Window
		Me.SumOfPrice.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.SumOfPrice.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.SumOfPrice.ForeColor = System.Drawing.SystemColors.WindowText
		Me.SumOfPrice.Location = New System.Drawing.Point(8, 16)
		Me.SumOfPrice.MaxLength = 0
		Me.SumOfPrice.Name = "SumOfPrice"
		Me.SumOfPrice.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.SumOfPrice.Size = New System.Drawing.Size(153, 20)
		Me.SumOfPrice.TabIndex = 15
		Me.SumOfPrice.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Label1
		'
		Me.Label1.BackColor = System.Drawing.SystemColors.Control
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(168, 16)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.Size = New System.Drawing.Size(22, 17)
		Me.Label1.TabIndex = 16
		Me.Label1.Text = ": جمع"
		'
		'ssfCB
		'
		Me.ssfCB.BackColor = System.Drawing.SystemColors.Control
		Me.ssfCB.Controls.Add(Me.cmdMod)
		Me.ssfCB.Controls.Add(Me.cmdRealDel)
		Me.ssfCB.Controls.Add(Me.cmdExit)
		Me.ssfCB.Controls.Add(Me.cmdSave)
		Me.ssfCB.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.ssfCB.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ssfCB.Location = New System.Drawing.Point(216, 312)
		Me.ssfCB.Name = "ssfCB"
		Me.ssfCB.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ssfCB.Size = New System.Drawing.Size(369, 49)
		Me.ssfCB.TabIndex = 7
		Me.ssfCB.TabStop = False
		'
		'cmdMod
		'
		Me.cmdMod.BackColor = System.Drawing.SystemColors.Control
		Me.cmdMod.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdMod.Enabled = False
		Me.cmdMod.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.cmdMod.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdMod.Location = New System.Drawing.Point(192, 16)
		Me.cmdMod.Name = "cmdMod"
		Me.cmdMod.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdMod.Size = New System.Drawing.Size(65, 25)
		Me.cmdMod.TabIndex = 27
		Me.cmdMod.Text = "اصلاح"
		Me.cmdMod.UseVisualStyleBackColor = False
		'
		'cmdRealDel
		'
		Me.cmdRealDel.BackColor = System.Drawing.SystemColors.Control
		Me.cmdRealDel.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdRealDel.Enabled = False
		Me.cmdRealDel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.cmdRealDel.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdRealDel.Location = New System.Drawing.Point(104, 16)
		Me.cmdRealDel.Name = "cmdRealDel"
		Me.cmdRealDel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdRealDel.Size = New System.Drawing.Size(65, 25)
		Me.cmdRealDel.TabIndex = 5
		Me.cmdRealDel.Text = "حذف "
		Me.cmdRealDel.UseVisualStyleBackColor = False
		'
		'cmdExit
		'
		Me.cmdExit.BackColor = System.Drawing.SystemColors.Control
		Me.cmdExit.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.cmdExit.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.cmdExit.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdExit.Location = New System.Drawing.Point(16, 16)
		Me.cmdExit.Name = "cmdExit"
		Me.cmdExit.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdExit.Size = New System.Drawing.Size(65, 25)
		Me.cmdExit.TabIndex = 6
		Me.cmdExit.Text = "خروج"
		Me.cmdExit.UseVisualStyleBackColor = False
		'
		'cmdSave
		'
		Me.cmdSave.BackColor = System.Drawing.SystemColors.Control
		Me.cmdSave.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdSave.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.cmdSave.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdSave.Location = New System.Drawing.Point(288, 16)
		Me.cmdSave.Name = "cmdSave"
		Me.cmdSave.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdSave.Size = New System.Drawing.Size(57, 25)
		Me.cmdSave.TabIndex = 4
		Me.cmdSave.Text = "ثبت "
		Me.cmdSave.UseVisualStyleBackColor = False
		'
		'ssfBase
		'
		Me.ssfBase.BackColor = System.Drawing.SystemColors.Control
		Me.ssfBase.Controls.Add(Me.Report1)
		Me.ssfBase.Controls.Add(Me.txtEstDocYear)
		Me.ssfBase.Controls.Add(Me.txtEstDocNo)
		Me.ssfBase.Controls.Add(Me.Label7)
		Me.ssfBase.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.ssfBase.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ssfBase.Location = New System.Drawing.Point(8, 96)
		Me.ssfBase.Name = "ssfBase"
		Me.ssfBase.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.ssfBase.Size = New System.Drawing.Size(577, 45)
		Me.ssfBase.TabIndex = 24
		Me.ssfBase.TabStop = False
		Me.ssfBase.Text = " "
		'
		'Report1
		'
		Me.Report1.Enabled = True
		Me.Report1.Location = New System.Drawing.Point(63, 82)
		Me.Report1.Name = "Report1"
		Me.Report1.OcxState = CType(resources.GetObject("Report1.OcxState"), System.Windows.Forms.AxHost.State)
		Me.Report1.Size = New System.Drawing.Size(28, 28)
		Me.Report1.TabIndex = 26
		'
		'txtEstDocYear
		'
		Me.txtEstDocYear.AcceptsReturn = True
		Me.txtEstDocYear.BackColor = System.Drawing.SystemColors.Window
		Me.txtEstDocYear.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.txtEstDocYear.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtEstDocYear.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtEstDocYear.Location = New System.Drawing.Point(372, 16)
		Me.txtEstDocYear.MaxLength = 5
		Me.txtEstDocYear.Name = "txtEstDocYear"
		Me.txtEstDocYear.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtEstDocYear.Size = New System.Drawing.Size(38, 21)
		Me.txtEstDocYear.TabIndex = 29
		'
		'txtEstDocNo
		'
		Me.txtEstDocNo.AcceptsReturn = True
		Me.txtEstDocNo.BackColor = System.Drawing.SystemColors.Window
		Me.txtEstDocNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.txtEstDocNo.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtEstDocNo.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtEstDocNo.Location = New System.Drawing.Point(408, 16)
		Me.txtEstDocNo.MaxLength = 5
		Me.txtEstDocNo.Name = "txtEstDocNo"
		Me.txtEstDocNo.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtEstDocNo.Size = New System.Drawing.Size(50, 21)
		Me.txtEstDocNo.TabIndex = 25
		'
		'Label7
		'
		Me.Label7.AutoSize = True
		Me.Label7.BackColor = System.Drawing.SystemColors.Control
		Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label7.Location = New System.Drawing.Point(464, 16)
		Me.Label7.Name = "Label7"
		Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.Label7.Size = New System.Drawing.Size(106, 13)
		Me.Label7.TabIndex = 26
		Me.Label7.Text = "شماره سند برآوردي :"
		'
		'Frame3
		'
		Me.Frame3.BackColor = System.Drawing.SystemColors.Control
		Me.Frame3.Controls.Add(Me.Inv)
		Me.Frame3.Controls.Add(Me.DetailDesc)
		Me.Frame3.Controls.Add(Me.DetailCode)
		Me.Frame3.Controls.Add(Me.BaseNo)
		Me.Frame3.Controls.Add(Me.RecDlvTypeDesc)
		Me.Frame3.Controls.Add(Me.SerialNo)
		Me.Frame3.Controls.Add(Me.Description)
		Me.Frame3.Controls.Add(Me.RDNo)
		Me.Frame3.Controls.Add(Me.StrDate)
		Me.Frame3.Controls.Add(Me.DetailName)
		Me.Frame3.Controls.Add(Me.BaseName)
		Me.Frame3.Controls.Add(Me.Label4)
		Me.Frame3.Controls.Add(Me.Label5)
		Me.Frame3.Controls.Add(Me.Label10)
		Me.Frame3.Controls.Add(Me.Label2)
		Me.Frame3.Controls.Add(Me.lblBackNo)
		Me.Frame3.Controls.Add(Me.Label3)
		Me.Frame3.Enabled = False
		Me.Frame3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame3.Location = New System.Drawing.Point(8, 0)
		Me.Frame3.Name = "Frame3"
		Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame3.Size = New System.Drawing.Size(577, 93)
		Me.Frame3.TabIndex = 8
		Me.Frame3.TabStop = False
		'
		'Inv
		'
		Me.Inv.DisplayMember = "InvName"
		Me.Inv.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Inv.FormattingEnabled = True
		Me.Inv.Location = New System.Drawing.Point(372, 13)
		Me.Inv.Name = "Inv"
		Me.Inv.Size = New System.Drawing.Size(138, 21)
		Me.Inv.TabIndex = 30
		Me.Inv.ValueMember = "InvCode"
		'
		'DetailDesc
		'
		Me.DetailDesc.AcceptsReturn = True
		Me.DetailDesc.BackColor = System.Drawing.Color.White
		Me.DetailDesc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.DetailDesc.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DetailDesc.Enabled = False
		Me.DetailDesc.ForeColor = System.Drawing.Color.Black
		Me.DetailDesc.Location = New System.Drawing.Point(24, 64)
		Me.DetailDesc.MaxLength = 0
		Me.DetailDesc.Name = "DetailDesc"
		Me.DetailDesc.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DetailDesc.Size = New System.Drawing.Size(173, 20)
		Me.DetailDesc.TabIndex = 21
		Me.DetailDesc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'DetailCode
		'
		Me.DetailCode.AcceptsReturn = True
		Me.DetailCode.BackColor = System.Drawing.SystemColors.Window
		Me.DetailCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.DetailCode.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DetailCode.ForeColor = System.Drawing.Color.Black
		Me.DetailCode.Location = New System.Drawing.Point(200, 64)
		Me.DetailCode.MaxLength = 6
		Me.DetailCode.Name = "DetailCode"
		Me.DetailCode.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DetailCode.Size = New System.Drawing.Size(65, 20)
		Me.DetailCode.TabIndex = 20
		'
		'BaseNo
		'
		Me.BaseNo.AcceptsReturn = True
		Me.BaseNo.BackColor = System.Drawing.SystemColors.Window
		Me.BaseNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.BaseNo.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.BaseNo.ForeColor = System.Drawing.SystemColors.WindowText
		Me.BaseNo.Location = New System.Drawing.Point(176, 40)
		Me.BaseNo.MaxLength = 5
		Me.BaseNo.Name = "BaseNo"
		Me.BaseNo.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.BaseNo.Size = New System.Drawing.Size(66, 20)
		Me.BaseNo.TabIndex = 19
		'
		'RecDlvTypeDesc
		'
		Me.RecDlvTypeDesc.AcceptsReturn = True
		Me.RecDlvTypeDesc.BackColor = System.Drawing.SystemColors.ActiveBorder
		Me.RecDlvTypeDesc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.RecDlvTypeDesc.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.RecDlvTypeDesc.Enabled = False
		Me.RecDlvTypeDesc.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.RecDlvTypeDesc.ForeColor = System.Drawing.SystemColors.WindowText
		Me.RecDlvTypeDesc.Location = New System.Drawing.Point(336, 64)
		Me.RecDlvTypeDesc.MaxLength = 50
		Me.RecDlvTypeDesc.Name = "RecDlvTypeDesc"
		Me.RecDlvTypeDesc.ReadOnly = True
		Me.RecDlvTypeDesc.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.RecDlvTypeDesc.Size = New System.Drawing.Size(174, 20)
		Me.RecDlvTypeDesc.TabIndex = 18
		Me.RecDlvTypeDesc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'SerialNo
		'
		Me.SerialNo.AcceptsReturn = True
		Me.SerialNo.BackColor = System.Drawing.SystemColors.Window
		Me.SerialNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.SerialNo.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.SerialNo.Enabled = False
		Me.SerialNo.ForeColor = System.Drawing.SystemColors.WindowText
		Me.SerialNo.Location = New System.Drawing.Point(104, 16)
		Me.SerialNo.MaxLength = 5
		Me.SerialNo.Name = "SerialNo"
		Me.SerialNo.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.SerialNo.Size = New System.Drawing.Size(49, 20)
		Me.SerialNo.TabIndex = 3
		'
		'Description
		'
		Me.Description.AcceptsReturn = True
		Me.Description.BackColor = System.Drawing.SystemColors.Window
		Me.Description.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Description.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Description.Enabled = False
		Me.Description.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Description.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Description.Location = New System.Drawing.Point(336, 40)
		Me.Description.MaxLength = 50
		Me.Description.Name = "Description"
		Me.Description.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Description.Size = New System.Drawing.Size(174, 20)
		Me.Description.TabIndex = 2
		Me.Description.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'RDNo
		'
		Me.RDNo.AcceptsReturn = True
		Me.RDNo.BackColor = System.Drawing.SystemColors.Window
		Me.RDNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.RDNo.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.RDNo.ForeColor = System.Drawing.SystemColors.WindowText
		Me.RDNo.Location = New System.Drawing.Point(232, 16)
		Me.RDNo.MaxLength = 5
		Me.RDNo.Name = "RDNo"
		Me.RDNo.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.RDNo.Size = New System.Drawing.Size(50, 20)
		Me.RDNo.TabIndex = 0
		'
		'StrDate
		'
		Me.StrDate.AllowPromptAsInput = False
		Me.StrDate.Enabled = False
		Me.StrDate.Location = New System.Drawing.Point(40, 40)
		Me.StrDate.Mask = "####/##/##"
		Me.StrDate.Name = "StrDate"
		Me.StrDate.Size = New System.Drawing.Size(73, 20)
		Me.StrDate.TabIndex = 1
		Me.StrDate.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
		'
		'DetailName
		'
		Me.DetailName.BackColor = System.Drawing.SystemColors.Control
		Me.DetailName.Cursor = System.Windows.Forms.Cursors.Default
		Me.DetailName.ForeColor = System.Drawing.SystemColors.ControlText
		Me.DetailName.Location = New System.Drawing.Point(272, 64)
		Me.DetailName.Name = "DetailName"
		Me.DetailName.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DetailName.Size = New System.Drawing.Size(75, 17)
		Me.DetailName.TabIndex = 23
		Me.DetailName.Text = "تفصيل"
		'
		'BaseName
		'
		Me.BaseName.BackColor = System.Drawing.SystemColors.Control
		Me.BaseName.Cursor = System.Windows.Forms.Cursors.Default
		Me.BaseName.ForeColor = System.Drawing.SystemColors.ControlText
		Me.BaseName.Location = New System.Drawing.Point(248, 40)
		Me.BaseName.Name = "BaseName"
		Me.BaseName.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.BaseName.Size = New System.Drawing.Size(94, 17)
		Me.BaseName.TabIndex = 22
		Me.BaseName.Text = "مبنا"
		'
		'Label4
		'
		Me.Label4.AutoSize = True
		Me.Label4.BackColor = System.Drawing.SystemColors.Control
		Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label4.Location = New System.Drawing.Point(520, 64)
		Me.Label4.Name = "Label4"
		Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label4.Size = New System.Drawing.Size(51, 14)
		Me.Label4.TabIndex = 17
		Me.Label4.Text = ": نوع رسيد "
		'
		'Label5
		'
		Me.Label5.BackColor = System.Drawing.SystemColors.Control
		Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label5.Location = New System.Drawing.Point(528, 16)
		Me.Label5.Name = "Label5"
		Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label5.Size = New System.Drawing.Size(31, 17)
		Me.Label5.TabIndex = 13
		Me.Label5.Text = ": انبار"
		'
		'Label10
		'
		Me.Label10.AutoSize = True
		Me.Label10.BackColor = System.Drawing.SystemColors.Control
		Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label10.Location = New System.Drawing.Point(160, 16)
		Me.Label10.Name = "Label10"
		Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label10.Size = New System.Drawing.Size(57, 14)
		Me.Label10.TabIndex = 12
		Me.Label10.Text = ": سريال چاپي"
		'
		'Label2
		'
		Me.Label2.BackColor = System.Drawing.SystemColors.Control
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Location = New System.Drawing.Point(120, 40)
		Me.Label2.Name = "Label2"
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.Size = New System.Drawing.Size(36, 17)
		Me.Label2.TabIndex = 11
		Me.Label2.Text = ": تاريخ"
		'
		'lblBackNo
		'
		Me.lblBackNo.BackColor = System.Drawing.SystemColors.Control
		Me.lblBackNo.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblBackNo.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblBackNo.Location = New System.Drawing.Point(288, 16)
		Me.lblBackNo.Name = "lblBackNo"
		Me.lblBackNo.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblBackNo.Size = New System.Drawing.Size(37, 17)
		Me.lblBackNo.TabIndex = 10
		Me.lblBackNo.Text = ": شماره"
		'
		'Label3
		'
		Me.Label3.BackColor = System.Drawing.SystemColors.Control
		Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label3.Location = New System.Drawing.Point(520, 40)
		Me.Label3.Name = "Label3"
		Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label3.Size = New System.Drawing.Size(50, 17)
		Me.Label3.TabIndex = 9
		Me.Label3.Text = ": توضيحات"
		'
		'fgList
		'
		Me.fgList.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.XpThemes
		Me.fgList.Cols = 22
		Me.fgList.ColumnInfo = resources.GetString("fgList.ColumnInfo")
		Me.fgList.Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDKbdMouse
		Me.fgList.ExplorerBar = C1.Win.C1FlexGrid.Classic.ExplorerBarSettings.flexExSortShow
		Me.fgList.ExtendLastCol = True
		Me.fgList.GridColorFixed = System.Drawing.SystemColors.ControlDark
		Me.fgList.Location = New System.Drawing.Point(8, 147)
		Me.fgList.Name = "fgList"
		Me.fgList.NodeClosedPicture = Nothing
		Me.fgList.NodeOpenPicture = Nothing
		Me.fgList.OutlineCol = -1
		Me.fgList.Rows = 2
		Me.fgList.Size = New System.Drawing.Size(577, 165)
		Me.fgList.StyleInfo = resources.GetString("fgList.StyleInfo")
		Me.fgList.TabIndex = 31
		Me.fgList.TreeColor = System.Drawing.Color.DarkGray
		Me.fgList.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2007Silver
		'
		'txtGoodCode
		'
		Me.txtGoodCode.AcceptsReturn = True
		Me.txtGoodCode.BackColor = System.Drawing.SystemColors.Window
		Me.txtGoodCode.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtGoodCode.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.txtGoodCode.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtGoodCode.Location = New System.Drawing.Point(259, 211)
		Me.txtGoodCode.MaxLength = 0
		Me.txtGoodCode.Name = "txtGoodCode"
		Me.txtGoodCode.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.txtGoodCode.Size = New System.Drawing.Size(81, 22)
		Me.txtGoodCode.TabIndex = 32
		Me.txtGoodCode.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.txtGoodCode.Visible = False
		'
		'frmGRDEst
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.CancelButton = Me.cmdExit
		Me.ClientSize = New System.Drawing.Size(589, 371)
		Me.ControlBox = False
		Me.Controls.Add(Me.txtGoodCode)
		Me.Controls.Add(Me.fgList)
		Me.Controls.Add(Me.ssfTot)
		Me.Controls.Add(Me.ssfCB)
		Me.Controls.Add(Me.ssfBase)
		Me.Controls.Add(Me.Frame3)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.KeyPreview = True
		Me.Location = New System.Drawing.Point(8, 104)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmGRDEst"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.WindowsDefaultLocation
		Me.Text = "ارزيابي رسيد"
		Me.ssfTot.ResumeLayout(False)
		Me.ssfTot.PerformLayout()
		Me.ssfCB.ResumeLayout(False)
		Me.ssfBase.ResumeLayout(False)
		Me.ssfBase.PerformLayout()
		CType(Me.Report1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.Frame3.ResumeLayout(False)
		Me.Frame3.PerformLayout()
		CType(Me.fgList, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.adcRecDlvTypeSource, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.adcInvSource, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
#End Region 
End Class
