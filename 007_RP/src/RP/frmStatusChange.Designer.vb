Namespace RP
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmStatusChange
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
    Public WithEvents Label13 As System.Windows.Forms.Label
    Public WithEvents Frame5 As System.Windows.Forms.GroupBox
	Public WithEvents cmdExit As System.Windows.Forms.Button
    Public WithEvents cmdExport As System.Windows.Forms.Button
	Public WithEvents cmdOk As System.Windows.Forms.Button
    Public WithEvents Frame4 As System.Windows.Forms.GroupBox
    Public WithEvents StatusSerial As System.Windows.Forms.TextBox
    Public WithEvents cmdHelp2 As System.Windows.Forms.Button
    Public WithEvents DetailDesc2 As System.Windows.Forms.TextBox
    Public WithEvents DetailCode2 As System.Windows.Forms.TextBox
    Public WithEvents txtSerialNo As System.Windows.Forms.TextBox
    Public WithEvents txtDescription As System.Windows.Forms.TextBox
    Public WithEvents TempDocNo As System.Windows.Forms.TextBox
    Public WithEvents StrStatusDate As System.Windows.Forms.MaskedTextBox
    Public WithEvents _Label7_3 As System.Windows.Forms.Label
    Public WithEvents lblSUse As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents lblperson As System.Windows.Forms.Label
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents _Label7_1 As System.Windows.Forms.Label
    Public WithEvents Frame3 As System.Windows.Forms.GroupBox
    Public WithEvents cmdView2 As System.Windows.Forms.Button
    Public WithEvents cmdView As System.Windows.Forms.Button
    Public WithEvents cnb1 As System.Windows.Forms.Button
    Public WithEvents cnb3 As System.Windows.Forms.Button
    Public WithEvents cnb4 As System.Windows.Forms.Button
    Public WithEvents cnb2 As System.Windows.Forms.Button
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents Detail As System.Windows.Forms.TextBox
    Public WithEvents cmdLoad As System.Windows.Forms.Button
    Public WithEvents txtCheqNo As System.Windows.Forms.TextBox
    Public WithEvents txtPrice As System.Windows.Forms.TextBox
    Public WithEvents chkDate As System.Windows.Forms.CheckBox
    Public WithEvents mebFDate As System.Windows.Forms.MaskedTextBox
    Public WithEvents mebTDate As System.Windows.Forms.MaskedTextBox
    Public WithEvents DocReport As AxCrystal.AxCrystalReport
    Public WithEvents _Label7_2 As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents _Label7_0 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Frame2 As System.Windows.Forms.GroupBox
    Public WithEvents ImageList1 As System.Windows.Forms.ImageList
    Public WithEvents Report1 As AxCrystal.AxCrystalReport
    Public WithEvents Label7 As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmStatusChange))
Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
Me.cmdExit = New System.Windows.Forms.Button
Me.cmdOk = New System.Windows.Forms.Button
Me.cmdHelp2 = New System.Windows.Forms.Button
Me.cmdView2 = New System.Windows.Forms.Button
Me.cmdView = New System.Windows.Forms.Button
Me.cmdLoad = New System.Windows.Forms.Button
Me.cmdExport = New System.Windows.Forms.Button
Me.Frame5 = New System.Windows.Forms.GroupBox
Me.DeviceType = New System.Windows.Forms.ComboBox
Me.Label13 = New System.Windows.Forms.Label
Me.Frame4 = New System.Windows.Forms.GroupBox
Me.Frame3 = New System.Windows.Forms.GroupBox
Me.txtBaseNo = New System.Windows.Forms.TextBox
Me.txtBaseYear = New System.Windows.Forms.TextBox
Me.Label12 = New System.Windows.Forms.Label
Me.lblBaseTitle = New System.Windows.Forms.Label
Me.DetailDesc3 = New System.Windows.Forms.TextBox
Me.DetailCode3 = New System.Windows.Forms.TextBox
Me.LblDetail3 = New System.Windows.Forms.Label
Me.txtRPID = New System.Windows.Forms.TextBox
Me.SUse = New C1.Win.C1Input.C1DropDownControl
Me.StatusSerial = New System.Windows.Forms.TextBox
Me.DetailDesc2 = New System.Windows.Forms.TextBox
Me.DetailCode2 = New System.Windows.Forms.TextBox
Me.txtSerialNo = New System.Windows.Forms.TextBox
Me.txtDescription = New System.Windows.Forms.TextBox
Me.TempDocNo = New System.Windows.Forms.TextBox
Me.StrStatusDate = New System.Windows.Forms.MaskedTextBox
Me._Label7_3 = New System.Windows.Forms.Label
Me.lblSUse = New System.Windows.Forms.Label
Me.Label3 = New System.Windows.Forms.Label
Me.lblperson = New System.Windows.Forms.Label
Me.Label9 = New System.Windows.Forms.Label
Me.Label10 = New System.Windows.Forms.Label
Me._Label7_1 = New System.Windows.Forms.Label
Me.cnb1 = New System.Windows.Forms.Button
Me.cnb3 = New System.Windows.Forms.Button
Me.cnb4 = New System.Windows.Forms.Button
Me.cnb2 = New System.Windows.Forms.Button
Me.Frame1 = New System.Windows.Forms.GroupBox
Me.TStatus = New System.Windows.Forms.ComboBox
Me.FStatus = New System.Windows.Forms.ComboBox
Me.Label2 = New System.Windows.Forms.Label
Me.Label1 = New System.Windows.Forms.Label
Me.Frame2 = New System.Windows.Forms.GroupBox
Me.Detail = New System.Windows.Forms.TextBox
Me.txtCheqNo = New System.Windows.Forms.TextBox
Me.txtPrice = New System.Windows.Forms.TextBox
Me.chkDate = New System.Windows.Forms.CheckBox
Me.mebFDate = New System.Windows.Forms.MaskedTextBox
Me.mebTDate = New System.Windows.Forms.MaskedTextBox
Me.DocReport = New AxCrystal.AxCrystalReport
Me._Label7_2 = New System.Windows.Forms.Label
Me.Label6 = New System.Windows.Forms.Label
Me._Label7_0 = New System.Windows.Forms.Label
Me.Label4 = New System.Windows.Forms.Label
Me.Label5 = New System.Windows.Forms.Label
Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
Me.Report1 = New AxCrystal.AxCrystalReport
Me.Label7 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
Me.fgList1 = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
Me.fgList2 = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
Me.txtToPrice = New System.Windows.Forms.TextBox
Me.txtFromPrice = New System.Windows.Forms.TextBox
Me.Frame5.SuspendLayout()
Me.Frame4.SuspendLayout()
Me.Frame3.SuspendLayout()
CType(Me.SUse, System.ComponentModel.ISupportInitialize).BeginInit()
Me.Frame1.SuspendLayout()
Me.Frame2.SuspendLayout()
CType(Me.DocReport, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me.Report1, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me.Label7, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me.fgList1, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me.fgList2, System.ComponentModel.ISupportInitialize).BeginInit()
Me.SuspendLayout()
'
'cmdExit
'
Me.cmdExit.BackColor = System.Drawing.SystemColors.Control
Me.cmdExit.Cursor = System.Windows.Forms.Cursors.Default
Me.cmdExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
Me.cmdExit.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
Me.cmdExit.ForeColor = System.Drawing.SystemColors.ControlText
Me.cmdExit.Image = CType(resources.GetObject("cmdExit.Image"), System.Drawing.Image)
Me.cmdExit.Location = New System.Drawing.Point(9, 114)
Me.cmdExit.Name = "cmdExit"
Me.cmdExit.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.cmdExit.Size = New System.Drawing.Size(75, 29)
Me.cmdExit.TabIndex = 49
Me.ToolTip1.SetToolTip(Me.cmdExit, "خروج")
Me.cmdExit.UseVisualStyleBackColor = False
'
'cmdOk
'
Me.cmdOk.BackColor = System.Drawing.SystemColors.Control
Me.cmdOk.Cursor = System.Windows.Forms.Cursors.Default
Me.cmdOk.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
Me.cmdOk.ForeColor = System.Drawing.SystemColors.ControlText
Me.cmdOk.Image = CType(resources.GetObject("cmdOk.Image"), System.Drawing.Image)
Me.cmdOk.Location = New System.Drawing.Point(9, 10)
Me.cmdOk.Name = "cmdOk"
Me.cmdOk.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.cmdOk.Size = New System.Drawing.Size(75, 29)
Me.cmdOk.TabIndex = 0
Me.ToolTip1.SetToolTip(Me.cmdOk, "تاييد")
Me.cmdOk.UseVisualStyleBackColor = False
'
'cmdHelp2
'
Me.cmdHelp2.BackColor = System.Drawing.SystemColors.Control
Me.cmdHelp2.Cursor = System.Windows.Forms.Cursors.Default
Me.cmdHelp2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
Me.cmdHelp2.ForeColor = System.Drawing.SystemColors.ControlText
Me.cmdHelp2.Image = CType(resources.GetObject("cmdHelp2.Image"), System.Drawing.Image)
Me.cmdHelp2.Location = New System.Drawing.Point(447, 46)
Me.cmdHelp2.Name = "cmdHelp2"
Me.cmdHelp2.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.cmdHelp2.Size = New System.Drawing.Size(26, 23)
Me.cmdHelp2.TabIndex = 14
Me.cmdHelp2.TabStop = False
Me.cmdHelp2.Tag = "2"
Me.ToolTip1.SetToolTip(Me.cmdHelp2, "جستجو کد")
Me.cmdHelp2.UseVisualStyleBackColor = False
Me.cmdHelp2.Visible = False
'
'cmdView2
'
Me.cmdView2.BackColor = System.Drawing.SystemColors.Control
Me.cmdView2.Cursor = System.Windows.Forms.Cursors.Default
Me.cmdView2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
Me.cmdView2.ForeColor = System.Drawing.SystemColors.ControlText
Me.cmdView2.Image = CType(resources.GetObject("cmdView2.Image"), System.Drawing.Image)
Me.cmdView2.Location = New System.Drawing.Point(277, 330)
Me.cmdView2.Name = "cmdView2"
Me.cmdView2.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.cmdView2.Size = New System.Drawing.Size(72, 31)
Me.cmdView2.TabIndex = 32
Me.cmdView2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
Me.ToolTip1.SetToolTip(Me.cmdView2, "تغییر وضعیت ها")
Me.cmdView2.UseVisualStyleBackColor = False
'
'cmdView
'
Me.cmdView.BackColor = System.Drawing.SystemColors.Control
Me.cmdView.Cursor = System.Windows.Forms.Cursors.Default
Me.cmdView.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
Me.cmdView.ForeColor = System.Drawing.SystemColors.ControlText
Me.cmdView.Image = CType(resources.GetObject("cmdView.Image"), System.Drawing.Image)
Me.cmdView.Location = New System.Drawing.Point(717, 330)
Me.cmdView.Name = "cmdView"
Me.cmdView.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.cmdView.Size = New System.Drawing.Size(72, 31)
Me.cmdView.TabIndex = 31
Me.cmdView.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
Me.ToolTip1.SetToolTip(Me.cmdView, "مشاهده چک")
Me.cmdView.UseVisualStyleBackColor = False
'
'cmdLoad
'
Me.cmdLoad.BackColor = System.Drawing.SystemColors.Control
Me.cmdLoad.Cursor = System.Windows.Forms.Cursors.Default
Me.cmdLoad.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
Me.cmdLoad.ForeColor = System.Drawing.SystemColors.ControlText
Me.cmdLoad.Image = CType(resources.GetObject("cmdLoad.Image"), System.Drawing.Image)
Me.cmdLoad.Location = New System.Drawing.Point(9, 33)
Me.cmdLoad.Name = "cmdLoad"
Me.cmdLoad.RightToLeft = System.Windows.Forms.RightToLeft.Yes
Me.cmdLoad.Size = New System.Drawing.Size(65, 33)
Me.cmdLoad.TabIndex = 5
Me.ToolTip1.SetToolTip(Me.cmdLoad, "بازيابي")
Me.cmdLoad.UseVisualStyleBackColor = False
'
'cmdExport
'
Me.cmdExport.BackColor = System.Drawing.SystemColors.Control
Me.cmdExport.Cursor = System.Windows.Forms.Cursors.Default
Me.cmdExport.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
Me.cmdExport.ForeColor = System.Drawing.SystemColors.ControlText
Me.cmdExport.Image = CType(resources.GetObject("cmdExport.Image"), System.Drawing.Image)
Me.cmdExport.Location = New System.Drawing.Point(9, 63)
Me.cmdExport.Name = "cmdExport"
Me.cmdExport.RightToLeft = System.Windows.Forms.RightToLeft.Yes
Me.cmdExport.Size = New System.Drawing.Size(75, 29)
Me.cmdExport.TabIndex = 48
Me.ToolTip1.SetToolTip(Me.cmdExport, "چاپ")
Me.cmdExport.UseVisualStyleBackColor = False
'
'Frame5
'
Me.Frame5.BackColor = System.Drawing.Color.Transparent
Me.Frame5.Controls.Add(Me.DeviceType)
Me.Frame5.Controls.Add(Me.Label13)
Me.Frame5.ForeColor = System.Drawing.SystemColors.ControlText
Me.Frame5.Location = New System.Drawing.Point(8, 0)
Me.Frame5.Name = "Frame5"
Me.Frame5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
Me.Frame5.Size = New System.Drawing.Size(781, 41)
Me.Frame5.TabIndex = 0
Me.Frame5.TabStop = False
'
'DeviceType
'
Me.DeviceType.DisplayMember = "DevName"
Me.DeviceType.FlatStyle = System.Windows.Forms.FlatStyle.Flat
Me.DeviceType.FormattingEnabled = True
Me.DeviceType.Location = New System.Drawing.Point(16, 13)
Me.DeviceType.Name = "DeviceType"
Me.DeviceType.Size = New System.Drawing.Size(661, 21)
Me.DeviceType.TabIndex = 0
Me.DeviceType.ValueMember = "DevID"
'
'Label13
'
Me.Label13.AutoSize = True
Me.Label13.BackColor = System.Drawing.Color.Transparent
Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
Me.Label13.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
Me.Label13.Location = New System.Drawing.Point(687, 15)
Me.Label13.Name = "Label13"
Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.Yes
Me.Label13.Size = New System.Drawing.Size(57, 14)
Me.Label13.TabIndex = 44
Me.Label13.Text = "نوع سند :"
Me.Label13.TextAlign = System.Drawing.ContentAlignment.TopRight
'
'Frame4
'
Me.Frame4.BackColor = System.Drawing.Color.Transparent
Me.Frame4.Controls.Add(Me.cmdExit)
Me.Frame4.Controls.Add(Me.cmdExport)
Me.Frame4.Controls.Add(Me.cmdOk)
Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
Me.Frame4.Location = New System.Drawing.Point(0, 360)
Me.Frame4.Name = "Frame4"
Me.Frame4.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Frame4.Size = New System.Drawing.Size(93, 159)
Me.Frame4.TabIndex = 6
Me.Frame4.TabStop = False
'
'Frame3
'
Me.Frame3.BackColor = System.Drawing.Color.Transparent
Me.Frame3.Controls.Add(Me.txtBaseNo)
Me.Frame3.Controls.Add(Me.txtBaseYear)
Me.Frame3.Controls.Add(Me.Label12)
Me.Frame3.Controls.Add(Me.lblBaseTitle)
Me.Frame3.Controls.Add(Me.DetailDesc3)
Me.Frame3.Controls.Add(Me.DetailCode3)
Me.Frame3.Controls.Add(Me.LblDetail3)
Me.Frame3.Controls.Add(Me.txtRPID)
Me.Frame3.Controls.Add(Me.SUse)
Me.Frame3.Controls.Add(Me.StatusSerial)
Me.Frame3.Controls.Add(Me.cmdHelp2)
Me.Frame3.Controls.Add(Me.DetailDesc2)
Me.Frame3.Controls.Add(Me.DetailCode2)
Me.Frame3.Controls.Add(Me.txtSerialNo)
Me.Frame3.Controls.Add(Me.txtDescription)
Me.Frame3.Controls.Add(Me.TempDocNo)
Me.Frame3.Controls.Add(Me.StrStatusDate)
Me.Frame3.Controls.Add(Me._Label7_3)
Me.Frame3.Controls.Add(Me.lblSUse)
Me.Frame3.Controls.Add(Me.Label3)
Me.Frame3.Controls.Add(Me.lblperson)
Me.Frame3.Controls.Add(Me.Label9)
Me.Frame3.Controls.Add(Me.Label10)
Me.Frame3.Controls.Add(Me._Label7_1)
Me.Frame3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
Me.Frame3.Location = New System.Drawing.Point(96, 360)
Me.Frame3.Name = "Frame3"
Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
Me.Frame3.Size = New System.Drawing.Size(693, 159)
Me.Frame3.TabIndex = 5
Me.Frame3.TabStop = False
'
'txtBaseNo
'
Me.txtBaseNo.AcceptsReturn = True
Me.txtBaseNo.BackColor = System.Drawing.Color.Ivory
Me.txtBaseNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
Me.txtBaseNo.Cursor = System.Windows.Forms.Cursors.IBeam
Me.txtBaseNo.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
Me.txtBaseNo.ForeColor = System.Drawing.SystemColors.WindowText
Me.txtBaseNo.Location = New System.Drawing.Point(65, 14)
Me.txtBaseNo.MaxLength = 6
Me.txtBaseNo.Name = "txtBaseNo"
Me.txtBaseNo.RightToLeft = System.Windows.Forms.RightToLeft.Yes
Me.txtBaseNo.Size = New System.Drawing.Size(106, 22)
Me.txtBaseNo.TabIndex = 3
Me.txtBaseNo.Tag = "1"
Me.txtBaseNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
Me.txtBaseNo.Visible = False
'
'txtBaseYear
'
Me.txtBaseYear.AcceptsReturn = True
Me.txtBaseYear.BackColor = System.Drawing.Color.Ivory
Me.txtBaseYear.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
Me.txtBaseYear.Cursor = System.Windows.Forms.Cursors.IBeam
Me.txtBaseYear.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
Me.txtBaseYear.ForeColor = System.Drawing.SystemColors.WindowText
Me.txtBaseYear.Location = New System.Drawing.Point(5, 14)
Me.txtBaseYear.MaxLength = 5
Me.txtBaseYear.Name = "txtBaseYear"
Me.txtBaseYear.RightToLeft = System.Windows.Forms.RightToLeft.Yes
Me.txtBaseYear.Size = New System.Drawing.Size(59, 22)
Me.txtBaseYear.TabIndex = 2
Me.txtBaseYear.TabStop = False
Me.txtBaseYear.Tag = "1"
Me.txtBaseYear.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
Me.txtBaseYear.Visible = False
'
'Label12
'
Me.Label12.AutoSize = True
Me.Label12.BackColor = System.Drawing.Color.Transparent
Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
Me.Label12.Location = New System.Drawing.Point(174, 15)
Me.Label12.Name = "Label12"
Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Label12.Size = New System.Drawing.Size(11, 13)
Me.Label12.TabIndex = 19
Me.Label12.Tag = "1"
Me.Label12.Text = ":"
Me.Label12.Visible = False
'
'lblBaseTitle
'
Me.lblBaseTitle.AutoSize = True
Me.lblBaseTitle.BackColor = System.Drawing.Color.Transparent
Me.lblBaseTitle.Cursor = System.Windows.Forms.Cursors.Default
Me.lblBaseTitle.ForeColor = System.Drawing.SystemColors.ControlText
Me.lblBaseTitle.Location = New System.Drawing.Point(182, 15)
Me.lblBaseTitle.Name = "lblBaseTitle"
Me.lblBaseTitle.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.lblBaseTitle.Size = New System.Drawing.Size(49, 13)
Me.lblBaseTitle.TabIndex = 18
Me.lblBaseTitle.Tag = "1"
Me.lblBaseTitle.Text = "نوع مرجع"
Me.lblBaseTitle.Visible = False
'
'DetailDesc3
'
Me.DetailDesc3.AcceptsReturn = True
Me.DetailDesc3.BackColor = System.Drawing.SystemColors.Window
Me.DetailDesc3.BorderStyle = System.Windows.Forms.BorderStyle.None
Me.DetailDesc3.Cursor = System.Windows.Forms.Cursors.IBeam
Me.DetailDesc3.Enabled = False
Me.DetailDesc3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
Me.DetailDesc3.ForeColor = System.Drawing.Color.Black
Me.DetailDesc3.Location = New System.Drawing.Point(105, 89)
Me.DetailDesc3.MaxLength = 0
Me.DetailDesc3.Name = "DetailDesc3"
Me.DetailDesc3.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.DetailDesc3.Size = New System.Drawing.Size(178, 14)
Me.DetailDesc3.TabIndex = 21
Me.DetailDesc3.Tag = "3"
Me.DetailDesc3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
Me.DetailDesc3.Visible = False
'
'DetailCode3
'
Me.DetailCode3.AcceptsReturn = True
Me.DetailCode3.BackColor = System.Drawing.SystemColors.Window
Me.DetailCode3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
Me.DetailCode3.Cursor = System.Windows.Forms.Cursors.IBeam
Me.DetailCode3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
Me.DetailCode3.ForeColor = System.Drawing.SystemColors.WindowText
Me.DetailCode3.Location = New System.Drawing.Point(289, 87)
Me.DetailCode3.MaxLength = 8
Me.DetailCode3.Name = "DetailCode3"
Me.DetailCode3.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.DetailCode3.Size = New System.Drawing.Size(94, 21)
Me.DetailCode3.TabIndex = 7
Me.DetailCode3.Tag = "3"
Me.DetailCode3.Visible = False
'
'LblDetail3
'
Me.LblDetail3.AutoSize = True
Me.LblDetail3.BackColor = System.Drawing.Color.Transparent
Me.LblDetail3.Cursor = System.Windows.Forms.Cursors.Default
Me.LblDetail3.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
Me.LblDetail3.ForeColor = System.Drawing.SystemColors.ControlText
Me.LblDetail3.Location = New System.Drawing.Point(387, 92)
Me.LblDetail3.Name = "LblDetail3"
Me.LblDetail3.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.LblDetail3.Size = New System.Drawing.Size(42, 11)
Me.LblDetail3.TabIndex = 16
Me.LblDetail3.Tag = "3"
Me.LblDetail3.Text = ": ریز سوم"
Me.LblDetail3.Visible = False
'
'txtRPID
'
Me.txtRPID.AcceptsReturn = True
Me.txtRPID.BackColor = System.Drawing.SystemColors.Window
Me.txtRPID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
Me.txtRPID.Cursor = System.Windows.Forms.Cursors.IBeam
Me.txtRPID.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
Me.txtRPID.ForeColor = System.Drawing.SystemColors.WindowText
Me.txtRPID.Location = New System.Drawing.Point(479, 14)
Me.txtRPID.MaxLength = 8
Me.txtRPID.Name = "txtRPID"
Me.txtRPID.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.txtRPID.Size = New System.Drawing.Size(145, 22)
Me.txtRPID.TabIndex = 0
Me.txtRPID.Tag = "1"
'
'SUse
'
Me.SUse.AcceptsTab = True
Me.SUse.AllowDrop = True
Me.SUse.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
Me.SUse.DataType = GetType(Integer)
Me.SUse.DisableOnNoData = False
Me.SUse.DropDownFormAlign = C1.Win.C1Input.DropDownFormAlignmentEnum.Center
Me.SUse.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
Me.SUse.FormatType = C1.Win.C1Input.FormatTypeEnum.UseEvent
Me.SUse.ImagePadding = New System.Windows.Forms.Padding(0)
Me.SUse.Location = New System.Drawing.Point(262, 14)
Me.SUse.Name = "SUse"
Me.SUse.Size = New System.Drawing.Size(211, 20)
Me.SUse.TabIndex = 1
Me.SUse.Tag = "1"
Me.SUse.Value = 0
Me.SUse.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown
'
'StatusSerial
'
Me.StatusSerial.AcceptsReturn = True
Me.StatusSerial.BackColor = System.Drawing.SystemColors.Window
Me.StatusSerial.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
Me.StatusSerial.Cursor = System.Windows.Forms.Cursors.IBeam
Me.StatusSerial.Enabled = False
Me.StatusSerial.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
Me.StatusSerial.ForeColor = System.Drawing.SystemColors.WindowText
Me.StatusSerial.Location = New System.Drawing.Point(7, 128)
Me.StatusSerial.MaxLength = 5
Me.StatusSerial.Name = "StatusSerial"
Me.StatusSerial.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.StatusSerial.Size = New System.Drawing.Size(57, 22)
Me.StatusSerial.TabIndex = 10
Me.StatusSerial.TabStop = False
Me.StatusSerial.Tag = "2"
Me.StatusSerial.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
'
'DetailDesc2
'
Me.DetailDesc2.AcceptsReturn = True
Me.DetailDesc2.BackColor = System.Drawing.SystemColors.Window
Me.DetailDesc2.BorderStyle = System.Windows.Forms.BorderStyle.None
Me.DetailDesc2.Cursor = System.Windows.Forms.Cursors.IBeam
Me.DetailDesc2.Enabled = False
Me.DetailDesc2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
Me.DetailDesc2.ForeColor = System.Drawing.Color.Black
Me.DetailDesc2.Location = New System.Drawing.Point(105, 50)
Me.DetailDesc2.MaxLength = 0
Me.DetailDesc2.Name = "DetailDesc2"
Me.DetailDesc2.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.DetailDesc2.Size = New System.Drawing.Size(178, 14)
Me.DetailDesc2.TabIndex = 20
Me.DetailDesc2.Tag = "2"
Me.DetailDesc2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
Me.DetailDesc2.Visible = False
'
'DetailCode2
'
Me.DetailCode2.AcceptsReturn = True
Me.DetailCode2.BackColor = System.Drawing.SystemColors.Window
Me.DetailCode2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
Me.DetailCode2.Cursor = System.Windows.Forms.Cursors.IBeam
Me.DetailCode2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
Me.DetailCode2.ForeColor = System.Drawing.SystemColors.WindowText
Me.DetailCode2.Location = New System.Drawing.Point(289, 46)
Me.DetailCode2.MaxLength = 8
Me.DetailCode2.Name = "DetailCode2"
Me.DetailCode2.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.DetailCode2.Size = New System.Drawing.Size(94, 21)
Me.DetailCode2.TabIndex = 5
Me.DetailCode2.Tag = "2"
Me.DetailCode2.Visible = False
'
'txtSerialNo
'
Me.txtSerialNo.AcceptsReturn = True
Me.txtSerialNo.BackColor = System.Drawing.SystemColors.Window
Me.txtSerialNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
Me.txtSerialNo.Cursor = System.Windows.Forms.Cursors.IBeam
Me.txtSerialNo.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
Me.txtSerialNo.ForeColor = System.Drawing.SystemColors.WindowText
Me.txtSerialNo.Location = New System.Drawing.Point(479, 87)
Me.txtSerialNo.MaxLength = 20
Me.txtSerialNo.Name = "txtSerialNo"
Me.txtSerialNo.RightToLeft = System.Windows.Forms.RightToLeft.Yes
Me.txtSerialNo.Size = New System.Drawing.Size(145, 22)
Me.txtSerialNo.TabIndex = 6
Me.txtSerialNo.Tag = "2"
Me.txtSerialNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
'
'txtDescription
'
Me.txtDescription.AcceptsReturn = True
Me.txtDescription.BackColor = System.Drawing.SystemColors.Window
Me.txtDescription.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
Me.txtDescription.Cursor = System.Windows.Forms.Cursors.IBeam
Me.txtDescription.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
Me.txtDescription.ForeColor = System.Drawing.SystemColors.WindowText
Me.txtDescription.Location = New System.Drawing.Point(248, 128)
Me.txtDescription.MaxLength = 100
Me.txtDescription.Name = "txtDescription"
Me.txtDescription.RightToLeft = System.Windows.Forms.RightToLeft.Yes
Me.txtDescription.Size = New System.Drawing.Size(376, 22)
Me.txtDescription.TabIndex = 8
Me.txtDescription.Tag = "2"
Me.txtDescription.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
'
'TempDocNo
'
Me.TempDocNo.AcceptsReturn = True
Me.TempDocNo.BackColor = System.Drawing.SystemColors.Window
Me.TempDocNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
Me.TempDocNo.Cursor = System.Windows.Forms.Cursors.IBeam
Me.TempDocNo.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
Me.TempDocNo.ForeColor = System.Drawing.SystemColors.WindowText
Me.TempDocNo.Location = New System.Drawing.Point(107, 128)
Me.TempDocNo.MaxLength = 5
Me.TempDocNo.Name = "TempDocNo"
Me.TempDocNo.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.TempDocNo.Size = New System.Drawing.Size(80, 22)
Me.TempDocNo.TabIndex = 9
Me.TempDocNo.TabStop = False
Me.TempDocNo.Tag = "2"
Me.TempDocNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
'
'StrStatusDate
'
Me.StrStatusDate.AllowPromptAsInput = False
Me.StrStatusDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
Me.StrStatusDate.Location = New System.Drawing.Point(479, 51)
Me.StrStatusDate.Mask = "####/##/##"
Me.StrStatusDate.Name = "StrStatusDate"
Me.StrStatusDate.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.StrStatusDate.Size = New System.Drawing.Size(145, 21)
Me.StrStatusDate.TabIndex = 4
Me.StrStatusDate.Tag = "2"
Me.StrStatusDate.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
'
'_Label7_3
'
Me._Label7_3.AutoSize = True
Me._Label7_3.BackColor = System.Drawing.Color.Transparent
Me._Label7_3.Cursor = System.Windows.Forms.Cursors.Default
Me._Label7_3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
Me._Label7_3.ForeColor = System.Drawing.SystemColors.ControlText
Me.Label7.SetIndex(Me._Label7_3, CType(3, Short))
Me._Label7_3.Location = New System.Drawing.Point(70, 130)
Me._Label7_3.Name = "_Label7_3"
Me._Label7_3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
Me._Label7_3.Size = New System.Drawing.Size(38, 13)
Me._Label7_3.TabIndex = 23
Me._Label7_3.Tag = "2"
Me._Label7_3.Text = "مرتبه :"
'
'lblSUse
'
Me.lblSUse.AutoSize = True
Me.lblSUse.BackColor = System.Drawing.Color.Transparent
Me.lblSUse.Cursor = System.Windows.Forms.Cursors.Default
Me.lblSUse.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
Me.lblSUse.ForeColor = System.Drawing.SystemColors.ControlText
Me.lblSUse.Location = New System.Drawing.Point(625, 15)
Me.lblSUse.Name = "lblSUse"
Me.lblSUse.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.lblSUse.Size = New System.Drawing.Size(34, 13)
Me.lblSUse.TabIndex = 11
Me.lblSUse.Tag = "1"
Me.lblSUse.Text = ": منيع"
'
'Label3
'
Me.Label3.BackColor = System.Drawing.Color.Transparent
Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
Me.Label3.Location = New System.Drawing.Point(624, 54)
Me.Label3.Name = "Label3"
Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Label3.Size = New System.Drawing.Size(41, 17)
Me.Label3.TabIndex = 12
Me.Label3.Tag = "2"
Me.Label3.Text = ": تاريخ"
'
'lblperson
'
Me.lblperson.AutoSize = True
Me.lblperson.BackColor = System.Drawing.Color.Transparent
Me.lblperson.Cursor = System.Windows.Forms.Cursors.Default
Me.lblperson.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
Me.lblperson.ForeColor = System.Drawing.SystemColors.ControlText
Me.lblperson.Location = New System.Drawing.Point(387, 53)
Me.lblperson.Name = "lblperson"
Me.lblperson.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.lblperson.Size = New System.Drawing.Size(36, 11)
Me.lblperson.TabIndex = 15
Me.lblperson.Tag = "2"
Me.lblperson.Text = ": شخص"
Me.lblperson.Visible = False
'
'Label9
'
Me.Label9.AutoSize = True
Me.Label9.BackColor = System.Drawing.Color.Transparent
Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
Me.Label9.Location = New System.Drawing.Point(624, 90)
Me.Label9.Name = "Label9"
Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.Yes
Me.Label9.Size = New System.Drawing.Size(70, 13)
Me.Label9.TabIndex = 13
Me.Label9.Tag = "2"
Me.Label9.Text = "سريال چاپي :"
Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopRight
'
'Label10
'
Me.Label10.AutoSize = True
Me.Label10.BackColor = System.Drawing.Color.Transparent
Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
Me.Label10.Location = New System.Drawing.Point(625, 131)
Me.Label10.Name = "Label10"
Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.Yes
Me.Label10.Size = New System.Drawing.Size(54, 13)
Me.Label10.TabIndex = 17
Me.Label10.Tag = "2"
Me.Label10.Text = "توضيحات :"
Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopRight
'
'_Label7_1
'
Me._Label7_1.AutoSize = True
Me._Label7_1.BackColor = System.Drawing.Color.Transparent
Me._Label7_1.Cursor = System.Windows.Forms.Cursors.Default
Me._Label7_1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
Me._Label7_1.ForeColor = System.Drawing.SystemColors.ControlText
Me.Label7.SetIndex(Me._Label7_1, CType(1, Short))
Me._Label7_1.Location = New System.Drawing.Point(193, 130)
Me._Label7_1.Name = "_Label7_1"
Me._Label7_1.RightToLeft = System.Windows.Forms.RightToLeft.No
Me._Label7_1.Size = New System.Drawing.Size(35, 13)
Me._Label7_1.TabIndex = 22
Me._Label7_1.Tag = "2"
Me._Label7_1.Text = ": سند"
'
'cnb1
'
Me.cnb1.BackColor = System.Drawing.Color.Salmon
Me.cnb1.Cursor = System.Windows.Forms.Cursors.Default
Me.cnb1.ForeColor = System.Drawing.SystemColors.ControlText
Me.cnb1.Image = CType(resources.GetObject("cnb1.Image"), System.Drawing.Image)
Me.cnb1.Location = New System.Drawing.Point(371, 209)
Me.cnb1.Name = "cnb1"
Me.cnb1.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.cnb1.Size = New System.Drawing.Size(57, 31)
Me.cnb1.TabIndex = 10
Me.cnb1.Text = "<"
Me.cnb1.UseVisualStyleBackColor = False
'
'cnb3
'
Me.cnb3.BackColor = System.Drawing.Color.Salmon
Me.cnb3.Cursor = System.Windows.Forms.Cursors.Default
Me.cnb3.ForeColor = System.Drawing.SystemColors.ControlText
Me.cnb3.Image = CType(resources.GetObject("cnb3.Image"), System.Drawing.Image)
Me.cnb3.Location = New System.Drawing.Point(371, 257)
Me.cnb3.Name = "cnb3"
Me.cnb3.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.cnb3.Size = New System.Drawing.Size(57, 31)
Me.cnb3.TabIndex = 12
Me.cnb3.Text = ">"
Me.cnb3.UseVisualStyleBackColor = False
'
'cnb4
'
Me.cnb4.BackColor = System.Drawing.Color.Tomato
Me.cnb4.Cursor = System.Windows.Forms.Cursors.Default
Me.cnb4.ForeColor = System.Drawing.SystemColors.ControlText
Me.cnb4.Image = CType(resources.GetObject("cnb4.Image"), System.Drawing.Image)
Me.cnb4.Location = New System.Drawing.Point(371, 292)
Me.cnb4.Name = "cnb4"
Me.cnb4.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.cnb4.Size = New System.Drawing.Size(57, 31)
Me.cnb4.TabIndex = 13
Me.cnb4.Text = ">>"
Me.cnb4.UseVisualStyleBackColor = False
'
'cnb2
'
Me.cnb2.BackColor = System.Drawing.Color.Tomato
Me.cnb2.Cursor = System.Windows.Forms.Cursors.Default
Me.cnb2.ForeColor = System.Drawing.SystemColors.ControlText
Me.cnb2.Image = CType(resources.GetObject("cnb2.Image"), System.Drawing.Image)
Me.cnb2.Location = New System.Drawing.Point(371, 170)
Me.cnb2.Name = "cnb2"
Me.cnb2.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.cnb2.Size = New System.Drawing.Size(57, 33)
Me.cnb2.TabIndex = 11
Me.cnb2.Text = "<<"
Me.cnb2.UseVisualStyleBackColor = False
'
'Frame1
'
Me.Frame1.BackColor = System.Drawing.Color.Transparent
Me.Frame1.Controls.Add(Me.TStatus)
Me.Frame1.Controls.Add(Me.FStatus)
Me.Frame1.Controls.Add(Me.Label2)
Me.Frame1.Controls.Add(Me.Label1)
Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
Me.Frame1.Location = New System.Drawing.Point(8, 40)
Me.Frame1.Name = "Frame1"
Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
Me.Frame1.Size = New System.Drawing.Size(781, 49)
Me.Frame1.TabIndex = 1
Me.Frame1.TabStop = False
'
'TStatus
'
Me.TStatus.DisplayMember = "TStatusName"
Me.TStatus.FlatStyle = System.Windows.Forms.FlatStyle.Flat
Me.TStatus.FormattingEnabled = True
Me.TStatus.Location = New System.Drawing.Point(16, 14)
Me.TStatus.Name = "TStatus"
Me.TStatus.Size = New System.Drawing.Size(189, 21)
Me.TStatus.TabIndex = 1
Me.TStatus.ValueMember = "TStatus"
'
'FStatus
'
Me.FStatus.DisplayMember = "StatusName"
Me.FStatus.FlatStyle = System.Windows.Forms.FlatStyle.Flat
Me.FStatus.FormattingEnabled = True
Me.FStatus.Location = New System.Drawing.Point(476, 14)
Me.FStatus.Name = "FStatus"
Me.FStatus.Size = New System.Drawing.Size(201, 21)
Me.FStatus.TabIndex = 0
Me.FStatus.ValueMember = "StatusCode"
'
'Label2
'
Me.Label2.BackColor = System.Drawing.Color.Transparent
Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
Me.Label2.Location = New System.Drawing.Point(211, 16)
Me.Label2.Name = "Label2"
Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
Me.Label2.Size = New System.Drawing.Size(49, 17)
Me.Label2.TabIndex = 24
Me.Label2.Text = "به"
Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
'
'Label1
'
Me.Label1.BackColor = System.Drawing.Color.Transparent
Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
Me.Label1.Location = New System.Drawing.Point(684, 17)
Me.Label1.Name = "Label1"
Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
Me.Label1.Size = New System.Drawing.Size(86, 17)
Me.Label1.TabIndex = 23
Me.Label1.Text = "تغيير وضعيت از"
Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
'
'Frame2
'
Me.Frame2.BackColor = System.Drawing.Color.Transparent
Me.Frame2.Controls.Add(Me.Detail)
Me.Frame2.Controls.Add(Me.cmdLoad)
Me.Frame2.Controls.Add(Me.txtCheqNo)
Me.Frame2.Controls.Add(Me.txtPrice)
Me.Frame2.Controls.Add(Me.chkDate)
Me.Frame2.Controls.Add(Me.mebFDate)
Me.Frame2.Controls.Add(Me.mebTDate)
Me.Frame2.Controls.Add(Me.DocReport)
Me.Frame2.Controls.Add(Me._Label7_2)
Me.Frame2.Controls.Add(Me.Label6)
Me.Frame2.Controls.Add(Me._Label7_0)
Me.Frame2.Controls.Add(Me.Label4)
Me.Frame2.Controls.Add(Me.Label5)
Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
Me.Frame2.Location = New System.Drawing.Point(8, 90)
Me.Frame2.Name = "Frame2"
Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
Me.Frame2.Size = New System.Drawing.Size(781, 73)
Me.Frame2.TabIndex = 2
Me.Frame2.TabStop = False
'
'Detail
'
Me.Detail.AcceptsReturn = True
Me.Detail.BackColor = System.Drawing.SystemColors.Window
Me.Detail.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
Me.Detail.Cursor = System.Windows.Forms.Cursors.IBeam
Me.Detail.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
Me.Detail.ForeColor = System.Drawing.SystemColors.WindowText
Me.Detail.Location = New System.Drawing.Point(99, 16)
Me.Detail.MaxLength = 0
Me.Detail.Name = "Detail"
Me.Detail.RightToLeft = System.Windows.Forms.RightToLeft.Yes
Me.Detail.Size = New System.Drawing.Size(158, 22)
Me.Detail.TabIndex = 4
Me.Detail.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
'
'txtCheqNo
'
Me.txtCheqNo.AcceptsReturn = True
Me.txtCheqNo.BackColor = System.Drawing.SystemColors.Window
Me.txtCheqNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
Me.txtCheqNo.Cursor = System.Windows.Forms.Cursors.IBeam
Me.txtCheqNo.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
Me.txtCheqNo.ForeColor = System.Drawing.SystemColors.WindowText
Me.txtCheqNo.Location = New System.Drawing.Point(543, 40)
Me.txtCheqNo.MaxLength = 0
Me.txtCheqNo.Name = "txtCheqNo"
Me.txtCheqNo.RightToLeft = System.Windows.Forms.RightToLeft.Yes
Me.txtCheqNo.Size = New System.Drawing.Size(135, 22)
Me.txtCheqNo.TabIndex = 2
Me.txtCheqNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
'
'txtPrice
'
Me.txtPrice.AcceptsReturn = True
Me.txtPrice.BackColor = System.Drawing.SystemColors.Window
Me.txtPrice.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
Me.txtPrice.Cursor = System.Windows.Forms.Cursors.IBeam
Me.txtPrice.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
Me.txtPrice.ForeColor = System.Drawing.SystemColors.WindowText
Me.txtPrice.Location = New System.Drawing.Point(350, 40)
Me.txtPrice.MaxLength = 0
Me.txtPrice.Name = "txtPrice"
Me.txtPrice.RightToLeft = System.Windows.Forms.RightToLeft.Yes
Me.txtPrice.Size = New System.Drawing.Size(150, 22)
Me.txtPrice.TabIndex = 3
Me.txtPrice.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
'
'chkDate
'
Me.chkDate.BackColor = System.Drawing.Color.Transparent
Me.chkDate.Cursor = System.Windows.Forms.Cursors.Default
Me.chkDate.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
Me.chkDate.ForeColor = System.Drawing.SystemColors.ControlText
Me.chkDate.Location = New System.Drawing.Point(701, 16)
Me.chkDate.Name = "chkDate"
Me.chkDate.RightToLeft = System.Windows.Forms.RightToLeft.Yes
Me.chkDate.Size = New System.Drawing.Size(65, 21)
Me.chkDate.TabIndex = 26
Me.chkDate.Text = "تاريخ :"
Me.chkDate.UseVisualStyleBackColor = False
'
'mebFDate
'
Me.mebFDate.AllowPromptAsInput = False
Me.mebFDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
Me.mebFDate.Enabled = False
Me.mebFDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
Me.mebFDate.Location = New System.Drawing.Point(543, 16)
Me.mebFDate.Mask = "####/##/##"
Me.mebFDate.Name = "mebFDate"
Me.mebFDate.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.mebFDate.Size = New System.Drawing.Size(134, 21)
Me.mebFDate.TabIndex = 0
Me.mebFDate.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
'
'mebTDate
'
Me.mebTDate.AllowPromptAsInput = False
Me.mebTDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
Me.mebTDate.Enabled = False
Me.mebTDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
Me.mebTDate.Location = New System.Drawing.Point(350, 16)
Me.mebTDate.Mask = "####/##/##"
Me.mebTDate.Name = "mebTDate"
Me.mebTDate.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.mebTDate.Size = New System.Drawing.Size(150, 21)
Me.mebTDate.TabIndex = 1
Me.mebTDate.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
'
'DocReport
'
Me.DocReport.Enabled = True
Me.DocReport.Location = New System.Drawing.Point(80, 8)
Me.DocReport.Name = "DocReport"
Me.DocReport.OcxState = CType(resources.GetObject("DocReport.OcxState"), System.Windows.Forms.AxHost.State)
Me.DocReport.Size = New System.Drawing.Size(28, 28)
Me.DocReport.TabIndex = 27
'
'_Label7_2
'
Me._Label7_2.AutoSize = True
Me._Label7_2.BackColor = System.Drawing.Color.Transparent
Me._Label7_2.Cursor = System.Windows.Forms.Cursors.Default
Me._Label7_2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
Me._Label7_2.ForeColor = System.Drawing.SystemColors.ControlText
Me.Label7.SetIndex(Me._Label7_2, CType(2, Short))
Me._Label7_2.Location = New System.Drawing.Point(268, 18)
Me._Label7_2.Name = "_Label7_2"
Me._Label7_2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
Me._Label7_2.Size = New System.Drawing.Size(75, 14)
Me._Label7_2.TabIndex = 45
Me._Label7_2.Text = "بانك/صندوق :"
Me._Label7_2.TextAlign = System.Drawing.ContentAlignment.TopRight
'
'Label6
'
Me.Label6.AutoSize = True
Me.Label6.BackColor = System.Drawing.Color.Transparent
Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
Me.Label6.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
Me.Label6.Location = New System.Drawing.Point(701, 45)
Me.Label6.Name = "Label6"
Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
Me.Label6.Size = New System.Drawing.Size(70, 14)
Me.Label6.TabIndex = 30
Me.Label6.Text = "شماره چك :"
Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
'
'_Label7_0
'
Me._Label7_0.AutoSize = True
Me._Label7_0.BackColor = System.Drawing.Color.Transparent
Me._Label7_0.Cursor = System.Windows.Forms.Cursors.Default
Me._Label7_0.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
Me._Label7_0.ForeColor = System.Drawing.SystemColors.ControlText
Me.Label7.SetIndex(Me._Label7_0, CType(0, Short))
Me._Label7_0.Location = New System.Drawing.Point(501, 45)
Me._Label7_0.Name = "_Label7_0"
Me._Label7_0.RightToLeft = System.Windows.Forms.RightToLeft.Yes
Me._Label7_0.Size = New System.Drawing.Size(36, 14)
Me._Label7_0.TabIndex = 29
Me._Label7_0.Text = "مبلغ :"
Me._Label7_0.TextAlign = System.Drawing.ContentAlignment.TopRight
'
'Label4
'
Me.Label4.AutoSize = True
Me.Label4.BackColor = System.Drawing.Color.Transparent
Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
Me.Label4.Location = New System.Drawing.Point(687, 18)
Me.Label4.Name = "Label4"
Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
Me.Label4.Size = New System.Drawing.Size(14, 14)
Me.Label4.TabIndex = 28
Me.Label4.Text = "از"
Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
'
'Label5
'
Me.Label5.AutoSize = True
Me.Label5.BackColor = System.Drawing.Color.Transparent
Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
Me.Label5.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
Me.Label5.Location = New System.Drawing.Point(513, 18)
Me.Label5.Name = "Label5"
Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
Me.Label5.Size = New System.Drawing.Size(14, 14)
Me.Label5.TabIndex = 27
Me.Label5.Text = "تا"
Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
'
'ImageList1
'
Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
Me.ImageList1.TransparentColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
'
'Report1
'
Me.Report1.Enabled = True
Me.Report1.Location = New System.Drawing.Point(226, 325)
Me.Report1.Name = "Report1"
Me.Report1.OcxState = CType(resources.GetObject("Report1.OcxState"), System.Windows.Forms.AxHost.State)
Me.Report1.Size = New System.Drawing.Size(28, 28)
Me.Report1.TabIndex = 44
'
'fgList1
'
Me.fgList1.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.XpThemes
Me.fgList1.Cols = 6
Me.fgList1.ColumnInfo = resources.GetString("fgList1.ColumnInfo")
Me.fgList1.ExplorerBar = C1.Win.C1FlexGrid.Classic.ExplorerBarSettings.flexExSortShow
Me.fgList1.ExtendLastCol = True
Me.fgList1.Font = New System.Drawing.Font("Tahoma", 8.25!)
Me.fgList1.GridColorFixed = System.Drawing.SystemColors.ControlDark
Me.fgList1.Location = New System.Drawing.Point(449, 169)
Me.fgList1.Name = "fgList1"
Me.fgList1.NodeClosedPicture = Nothing
Me.fgList1.NodeOpenPicture = Nothing
Me.fgList1.OutlineCol = -1
Me.fgList1.Rows = 2
Me.fgList1.Size = New System.Drawing.Size(340, 159)
Me.fgList1.StyleInfo = resources.GetString("fgList1.StyleInfo")
Me.fgList1.TabIndex = 3
Me.fgList1.TreeColor = System.Drawing.Color.DarkGray
Me.fgList1.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2010Silver
'
'fgList2
'
Me.fgList2.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.XpThemes
Me.fgList2.Cols = 6
Me.fgList2.ColumnInfo = resources.GetString("fgList2.ColumnInfo")
Me.fgList2.ExplorerBar = C1.Win.C1FlexGrid.Classic.ExplorerBarSettings.flexExSortShow
Me.fgList2.ExtendLastCol = True
Me.fgList2.Font = New System.Drawing.Font("Tahoma", 8.25!)
Me.fgList2.GridColorFixed = System.Drawing.SystemColors.ControlDark
Me.fgList2.Location = New System.Drawing.Point(8, 169)
Me.fgList2.Name = "fgList2"
Me.fgList2.NodeClosedPicture = Nothing
Me.fgList2.NodeOpenPicture = Nothing
Me.fgList2.OutlineCol = -1
Me.fgList2.Rows = 2
Me.fgList2.Size = New System.Drawing.Size(340, 159)
Me.fgList2.StyleInfo = resources.GetString("fgList2.StyleInfo")
Me.fgList2.TabIndex = 4
Me.fgList2.TreeColor = System.Drawing.Color.DarkGray
Me.fgList2.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2010Silver
'
'txtToPrice
'
Me.txtToPrice.AcceptsReturn = True
Me.txtToPrice.BackColor = System.Drawing.SystemColors.Window
Me.txtToPrice.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
Me.txtToPrice.Cursor = System.Windows.Forms.Cursors.IBeam
Me.txtToPrice.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
Me.txtToPrice.ForeColor = System.Drawing.SystemColors.WindowText
Me.txtToPrice.Location = New System.Drawing.Point(9, 334)
Me.txtToPrice.MaxLength = 8
Me.txtToPrice.Name = "txtToPrice"
Me.txtToPrice.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.txtToPrice.Size = New System.Drawing.Size(151, 21)
Me.txtToPrice.TabIndex = 46
Me.txtToPrice.TabStop = False
Me.txtToPrice.Tag = "2"
'
'txtFromPrice
'
Me.txtFromPrice.AcceptsReturn = True
Me.txtFromPrice.BackColor = System.Drawing.SystemColors.Window
Me.txtFromPrice.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
Me.txtFromPrice.Cursor = System.Windows.Forms.Cursors.IBeam
Me.txtFromPrice.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
Me.txtFromPrice.ForeColor = System.Drawing.SystemColors.WindowText
Me.txtFromPrice.Location = New System.Drawing.Point(449, 332)
Me.txtFromPrice.MaxLength = 8
Me.txtFromPrice.Name = "txtFromPrice"
Me.txtFromPrice.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.txtFromPrice.Size = New System.Drawing.Size(151, 21)
Me.txtFromPrice.TabIndex = 45
Me.txtFromPrice.TabStop = False
Me.txtFromPrice.Tag = "2"
'
'frmStatusChange
'
Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
Me.CancelButton = Me.cmdExit
Me.ClientSize = New System.Drawing.Size(794, 520)
Me.Controls.Add(Me.txtToPrice)
Me.Controls.Add(Me.txtFromPrice)
Me.Controls.Add(Me.fgList2)
Me.Controls.Add(Me.fgList1)
Me.Controls.Add(Me.Frame5)
Me.Controls.Add(Me.Frame4)
Me.Controls.Add(Me.Frame3)
Me.Controls.Add(Me.cmdView2)
Me.Controls.Add(Me.cmdView)
Me.Controls.Add(Me.cnb1)
Me.Controls.Add(Me.cnb3)
Me.Controls.Add(Me.cnb4)
Me.Controls.Add(Me.cnb2)
Me.Controls.Add(Me.Frame1)
Me.Controls.Add(Me.Frame2)
Me.Controls.Add(Me.Report1)
Me.Cursor = System.Windows.Forms.Cursors.Default
Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
Me.KeyPreview = True
Me.Location = New System.Drawing.Point(3, 22)
Me.MaximizeBox = False
Me.MinimizeBox = False
Me.Name = "frmStatusChange"
Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
Me.ShowInTaskbar = False
Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
Me.Text = "تغيير وضعيت"
Me.Frame5.ResumeLayout(False)
Me.Frame5.PerformLayout
Me.Frame4.ResumeLayout(False)
Me.Frame3.ResumeLayout(False)
Me.Frame3.PerformLayout
CType(Me.SUse, System.ComponentModel.ISupportInitialize).EndInit
Me.Frame1.ResumeLayout(False)
Me.Frame2.ResumeLayout(False)
Me.Frame2.PerformLayout
CType(Me.DocReport, System.ComponentModel.ISupportInitialize).EndInit
CType(Me.Report1, System.ComponentModel.ISupportInitialize).EndInit
CType(Me.Label7, System.ComponentModel.ISupportInitialize).EndInit
CType(Me.fgList1, System.ComponentModel.ISupportInitialize).EndInit
CType(Me.fgList2, System.ComponentModel.ISupportInitialize).EndInit
Me.ResumeLayout(False)
Me.PerformLayout

End Sub
    Friend WithEvents fgList1 As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
    Friend WithEvents fgList2 As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
    Friend WithEvents DeviceType As System.Windows.Forms.ComboBox
    Friend WithEvents TStatus As System.Windows.Forms.ComboBox
    Friend WithEvents FStatus As System.Windows.Forms.ComboBox
    Friend WithEvents SUse As C1.Win.C1Input.C1DropDownControl
    Public WithEvents DetailDesc3 As System.Windows.Forms.TextBox
    Public WithEvents DetailCode3 As System.Windows.Forms.TextBox
    Public WithEvents LblDetail3 As System.Windows.Forms.Label
    Public WithEvents txtRPID As System.Windows.Forms.TextBox
    Public WithEvents txtToPrice As System.Windows.Forms.TextBox
    Public WithEvents txtFromPrice As System.Windows.Forms.TextBox
    Public WithEvents txtBaseNo As System.Windows.Forms.TextBox
    Public WithEvents txtBaseYear As System.Windows.Forms.TextBox
    Public WithEvents Label12 As System.Windows.Forms.Label
    Public WithEvents lblBaseTitle As System.Windows.Forms.Label
#End Region 
End Class
End Namespace
