<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmP_NCPDUsualNewMod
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
	Public WithEvents m_exit As System.Windows.Forms.Button
	Public WithEvents m_save As System.Windows.Forms.Button
	Public WithEvents Frame3 As System.Windows.Forms.GroupBox
	Public WithEvents txtYear As System.Windows.Forms.TextBox
	Public WithEvents Moonth As System.Windows.Forms.ComboBox
	Public WithEvents txtEmpAmount As System.Windows.Forms.TextBox
	Public WithEvents chkActive As System.Windows.Forms.CheckBox
	Public WithEvents Desc2 As System.Windows.Forms.TextBox
	Public WithEvents Desc1 As System.Windows.Forms.TextBox
	Public WithEvents Price As System.Windows.Forms.TextBox
	Public WithEvents totPayed As System.Windows.Forms.TextBox
	Public WithEvents totPrice As System.Windows.Forms.TextBox
	Public WithEvents Date_Renamed As System.Windows.Forms.MaskedTextBox
	Public WithEvents Label13 As System.Windows.Forms.Label
	Public WithEvents Label12 As System.Windows.Forms.Label
	Public WithEvents Label14 As System.Windows.Forms.Label
	Public WithEvents lblEmpAmount As System.Windows.Forms.Label
	Public WithEvents _Label2_2 As System.Windows.Forms.Label
	Public WithEvents _Label2_1 As System.Windows.Forms.Label
	Public WithEvents _Label2_0 As System.Windows.Forms.Label
	Public WithEvents Label9 As System.Windows.Forms.Label
	Public WithEvents Label8 As System.Windows.Forms.Label
	Public WithEvents Label7 As System.Windows.Forms.Label
	Public WithEvents lblTotalPrice As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents Frame2 As System.Windows.Forms.GroupBox
	Public WithEvents FLname As System.Windows.Forms.TextBox
	Public WithEvents pcode As System.Windows.Forms.TextBox
	Public WithEvents _pdtype_1 As System.Windows.Forms.RadioButton
	Public WithEvents _pdtype_0 As System.Windows.Forms.RadioButton
	Public WithEvents SSPanel1 As System.Windows.Forms.GroupBox
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents _Label6_1 As System.Windows.Forms.Label
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	Public WithEvents Label11 As System.Windows.Forms.Label
	Public WithEvents Label10 As System.Windows.Forms.Label
	Public WithEvents Label2 As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents Label6 As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents pdtype As Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmP_NCPDUsualNewMod))
Me.ToolTip1 = New System.Windows.Forms.ToolTip()
Me.m_exit = New System.Windows.Forms.Button()
Me.m_save = New System.Windows.Forms.Button()
Me.Frame3 = New System.Windows.Forms.GroupBox()
Me.Frame2 = New System.Windows.Forms.GroupBox()
Me.txtYear = New System.Windows.Forms.TextBox()
Me.Moonth = New System.Windows.Forms.ComboBox()
Me.txtEmpAmount = New System.Windows.Forms.TextBox()
Me.chkActive = New System.Windows.Forms.CheckBox()
Me.Desc2 = New System.Windows.Forms.TextBox()
Me.Desc1 = New System.Windows.Forms.TextBox()
Me.Price = New System.Windows.Forms.TextBox()
Me.totPayed = New System.Windows.Forms.TextBox()
Me.totPrice = New System.Windows.Forms.TextBox()
Me.Date_Renamed = New System.Windows.Forms.MaskedTextBox()
Me.Label13 = New System.Windows.Forms.Label()
Me.Label12 = New System.Windows.Forms.Label()
Me.Label14 = New System.Windows.Forms.Label()
Me.lblEmpAmount = New System.Windows.Forms.Label()
Me._Label2_2 = New System.Windows.Forms.Label()
Me._Label2_1 = New System.Windows.Forms.Label()
Me._Label2_0 = New System.Windows.Forms.Label()
Me.Label9 = New System.Windows.Forms.Label()
Me.Label8 = New System.Windows.Forms.Label()
Me.Label7 = New System.Windows.Forms.Label()
Me.lblTotalPrice = New System.Windows.Forms.Label()
Me.Label1 = New System.Windows.Forms.Label()
Me.Label5 = New System.Windows.Forms.Label()
Me.Frame1 = New System.Windows.Forms.GroupBox()
Me.PayDef = New System.Windows.Forms.ComboBox()
Me.FLname = New System.Windows.Forms.TextBox()
Me.pcode = New System.Windows.Forms.TextBox()
Me.SSPanel1 = New System.Windows.Forms.GroupBox()
Me._pdtype_1 = New System.Windows.Forms.RadioButton()
Me._pdtype_0 = New System.Windows.Forms.RadioButton()
Me.Label3 = New System.Windows.Forms.Label()
Me._Label6_1 = New System.Windows.Forms.Label()
Me.Label4 = New System.Windows.Forms.Label()
Me.DtcNcISource = New System.Windows.Forms.BindingSource()
Me.Label11 = New System.Windows.Forms.Label()
Me.Label10 = New System.Windows.Forms.Label()
Me.Label2 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray()
Me.Label6 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray()
Me.pdtype = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray()
Me.Frame3.SuspendLayout()
Me.Frame2.SuspendLayout()
Me.Frame1.SuspendLayout()
Me.SSPanel1.SuspendLayout()
CType(Me.DtcNcISource, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me.pdtype, System.ComponentModel.ISupportInitialize).BeginInit()
Me.SuspendLayout()
'
'm_exit
'
Me.m_exit.BackColor = System.Drawing.SystemColors.Control
Me.m_exit.Cursor = System.Windows.Forms.Cursors.Default
Me.m_exit.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
Me.m_exit.ForeColor = System.Drawing.SystemColors.ControlText
Me.m_exit.Image = CType(resources.GetObject("m_exit.Image"), System.Drawing.Image)
Me.m_exit.Location = New System.Drawing.Point(12, 8)
Me.m_exit.Name = "m_exit"
Me.m_exit.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.m_exit.Size = New System.Drawing.Size(65, 34)
Me.m_exit.TabIndex = 15
Me.ToolTip1.SetToolTip(Me.m_exit, "خروج")
Me.m_exit.UseVisualStyleBackColor = False
'
'm_save
'
Me.m_save.BackColor = System.Drawing.SystemColors.Control
Me.m_save.Cursor = System.Windows.Forms.Cursors.Default
Me.m_save.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
Me.m_save.ForeColor = System.Drawing.SystemColors.ControlText
Me.m_save.Image = CType(resources.GetObject("m_save.Image"), System.Drawing.Image)
Me.m_save.Location = New System.Drawing.Point(83, 9)
Me.m_save.Name = "m_save"
Me.m_save.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.m_save.Size = New System.Drawing.Size(73, 34)
Me.m_save.TabIndex = 14
Me.ToolTip1.SetToolTip(Me.m_save, "ثبت")
Me.m_save.UseVisualStyleBackColor = False
'
'Frame3
'
Me.Frame3.BackColor = System.Drawing.SystemColors.Control
Me.Frame3.Controls.Add(Me.m_exit)
Me.Frame3.Controls.Add(Me.m_save)
Me.Frame3.Font = New System.Drawing.Font("Tahoma", 3.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
Me.Frame3.Location = New System.Drawing.Point(0, 260)
Me.Frame3.Name = "Frame3"
Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
Me.Frame3.Size = New System.Drawing.Size(413, 49)
Me.Frame3.TabIndex = 33
Me.Frame3.TabStop = False
'
'Frame2
'
Me.Frame2.BackColor = System.Drawing.SystemColors.Control
Me.Frame2.Controls.Add(Me.txtYear)
Me.Frame2.Controls.Add(Me.Moonth)
Me.Frame2.Controls.Add(Me.txtEmpAmount)
Me.Frame2.Controls.Add(Me.chkActive)
Me.Frame2.Controls.Add(Me.Desc2)
Me.Frame2.Controls.Add(Me.Desc1)
Me.Frame2.Controls.Add(Me.Price)
Me.Frame2.Controls.Add(Me.totPayed)
Me.Frame2.Controls.Add(Me.totPrice)
Me.Frame2.Controls.Add(Me.Date_Renamed)
Me.Frame2.Controls.Add(Me.Label13)
Me.Frame2.Controls.Add(Me.Label12)
Me.Frame2.Controls.Add(Me.Label14)
Me.Frame2.Controls.Add(Me.lblEmpAmount)
Me.Frame2.Controls.Add(Me._Label2_2)
Me.Frame2.Controls.Add(Me._Label2_1)
Me.Frame2.Controls.Add(Me._Label2_0)
Me.Frame2.Controls.Add(Me.Label9)
Me.Frame2.Controls.Add(Me.Label8)
Me.Frame2.Controls.Add(Me.Label7)
Me.Frame2.Controls.Add(Me.lblTotalPrice)
Me.Frame2.Controls.Add(Me.Label1)
Me.Frame2.Controls.Add(Me.Label5)
Me.Frame2.Font = New System.Drawing.Font("Tahoma", 3.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
Me.Frame2.Location = New System.Drawing.Point(0, 88)
Me.Frame2.Name = "Frame2"
Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Frame2.Size = New System.Drawing.Size(417, 169)
Me.Frame2.TabIndex = 17
Me.Frame2.TabStop = False
Me.Frame2.Text = "V"
'
'txtYear
'
Me.txtYear.AcceptsReturn = True
Me.txtYear.BackColor = System.Drawing.SystemColors.Window
Me.txtYear.Cursor = System.Windows.Forms.Cursors.IBeam
Me.txtYear.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.txtYear.ForeColor = System.Drawing.SystemColors.WindowText
Me.txtYear.Location = New System.Drawing.Point(272, 117)
Me.txtYear.MaxLength = 4
Me.txtYear.Name = "txtYear"
Me.txtYear.RightToLeft = System.Windows.Forms.RightToLeft.Yes
Me.txtYear.Size = New System.Drawing.Size(41, 21)
Me.txtYear.TabIndex = 10
Me.txtYear.Text = "1380"
Me.txtYear.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
'
'Moonth
'
Me.Moonth.BackColor = System.Drawing.SystemColors.Window
Me.Moonth.Cursor = System.Windows.Forms.Cursors.Default
Me.Moonth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
Me.Moonth.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
Me.Moonth.ForeColor = System.Drawing.SystemColors.WindowText
Me.Moonth.Location = New System.Drawing.Point(233, 140)
Me.Moonth.Name = "Moonth"
Me.Moonth.RightToLeft = System.Windows.Forms.RightToLeft.Yes
Me.Moonth.Size = New System.Drawing.Size(81, 21)
Me.Moonth.TabIndex = 11
'
'txtEmpAmount
'
Me.txtEmpAmount.AcceptsReturn = True
Me.txtEmpAmount.BackColor = System.Drawing.SystemColors.Window
Me.txtEmpAmount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
Me.txtEmpAmount.Cursor = System.Windows.Forms.Cursors.IBeam
Me.txtEmpAmount.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
Me.txtEmpAmount.ForeColor = System.Drawing.SystemColors.WindowText
Me.txtEmpAmount.Location = New System.Drawing.Point(244, 72)
Me.txtEmpAmount.MaxLength = 0
Me.txtEmpAmount.Name = "txtEmpAmount"
Me.txtEmpAmount.RightToLeft = System.Windows.Forms.RightToLeft.Yes
Me.txtEmpAmount.Size = New System.Drawing.Size(92, 21)
Me.txtEmpAmount.TabIndex = 8
Me.txtEmpAmount.Text = "0"
Me.txtEmpAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
Me.txtEmpAmount.Visible = False
'
'chkActive
'
Me.chkActive.BackColor = System.Drawing.SystemColors.Control
Me.chkActive.Checked = True
Me.chkActive.CheckState = System.Windows.Forms.CheckState.Checked
Me.chkActive.Cursor = System.Windows.Forms.Cursors.Default
Me.chkActive.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
Me.chkActive.ForeColor = System.Drawing.SystemColors.ControlText
Me.chkActive.Location = New System.Drawing.Point(79, 77)
Me.chkActive.Name = "chkActive"
Me.chkActive.RightToLeft = System.Windows.Forms.RightToLeft.Yes
Me.chkActive.Size = New System.Drawing.Size(49, 25)
Me.chkActive.TabIndex = 9
Me.chkActive.Text = "فعال"
Me.chkActive.UseVisualStyleBackColor = False
'
'Desc2
'
Me.Desc2.AcceptsReturn = True
Me.Desc2.BackColor = System.Drawing.SystemColors.Window
Me.Desc2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
Me.Desc2.Cursor = System.Windows.Forms.Cursors.IBeam
Me.Desc2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
Me.Desc2.ForeColor = System.Drawing.SystemColors.WindowText
Me.Desc2.Location = New System.Drawing.Point(32, 140)
Me.Desc2.MaxLength = 0
Me.Desc2.Name = "Desc2"
Me.Desc2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
Me.Desc2.Size = New System.Drawing.Size(97, 21)
Me.Desc2.TabIndex = 13
Me.Desc2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
'
'Desc1
'
Me.Desc1.AcceptsReturn = True
Me.Desc1.BackColor = System.Drawing.SystemColors.Window
Me.Desc1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
Me.Desc1.Cursor = System.Windows.Forms.Cursors.IBeam
Me.Desc1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
Me.Desc1.ForeColor = System.Drawing.SystemColors.WindowText
Me.Desc1.Location = New System.Drawing.Point(32, 118)
Me.Desc1.MaxLength = 0
Me.Desc1.Name = "Desc1"
Me.Desc1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
Me.Desc1.Size = New System.Drawing.Size(97, 21)
Me.Desc1.TabIndex = 12
Me.Desc1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
'
'Price
'
Me.Price.AcceptsReturn = True
Me.Price.BackColor = System.Drawing.SystemColors.Window
Me.Price.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
Me.Price.Cursor = System.Windows.Forms.Cursors.IBeam
Me.Price.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
Me.Price.ForeColor = System.Drawing.SystemColors.WindowText
Me.Price.Location = New System.Drawing.Point(244, 40)
Me.Price.MaxLength = 0
Me.Price.Name = "Price"
Me.Price.RightToLeft = System.Windows.Forms.RightToLeft.Yes
Me.Price.Size = New System.Drawing.Size(92, 21)
Me.Price.TabIndex = 6
Me.Price.Text = "0"
Me.Price.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
'
'totPayed
'
Me.totPayed.AcceptsReturn = True
Me.totPayed.BackColor = System.Drawing.SystemColors.Window
Me.totPayed.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
Me.totPayed.Cursor = System.Windows.Forms.Cursors.IBeam
Me.totPayed.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
Me.totPayed.ForeColor = System.Drawing.SystemColors.WindowText
Me.totPayed.Location = New System.Drawing.Point(33, 40)
Me.totPayed.MaxLength = 0
Me.totPayed.Name = "totPayed"
Me.totPayed.RightToLeft = System.Windows.Forms.RightToLeft.Yes
Me.totPayed.Size = New System.Drawing.Size(96, 21)
Me.totPayed.TabIndex = 7
Me.totPayed.Text = "0"
Me.totPayed.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
'
'totPrice
'
Me.totPrice.AcceptsReturn = True
Me.totPrice.BackColor = System.Drawing.SystemColors.Window
Me.totPrice.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
Me.totPrice.Cursor = System.Windows.Forms.Cursors.IBeam
Me.totPrice.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
Me.totPrice.ForeColor = System.Drawing.SystemColors.WindowText
Me.totPrice.Location = New System.Drawing.Point(33, 10)
Me.totPrice.MaxLength = 0
Me.totPrice.Name = "totPrice"
Me.totPrice.RightToLeft = System.Windows.Forms.RightToLeft.Yes
Me.totPrice.Size = New System.Drawing.Size(96, 21)
Me.totPrice.TabIndex = 5
Me.totPrice.Text = "0"
Me.totPrice.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
'
'Date_Renamed
'
Me.Date_Renamed.AllowPromptAsInput = False
Me.Date_Renamed.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
Me.Date_Renamed.Location = New System.Drawing.Point(244, 12)
Me.Date_Renamed.Mask = "####/##/##"
Me.Date_Renamed.Name = "Date_Renamed"
Me.Date_Renamed.Size = New System.Drawing.Size(91, 21)
Me.Date_Renamed.TabIndex = 4
Me.Date_Renamed.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
'
'Label13
'
Me.Label13.AutoSize = True
Me.Label13.BackColor = System.Drawing.SystemColors.Control
Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
Me.Label13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
Me.Label13.Location = New System.Drawing.Point(348, 100)
Me.Label13.Name = "Label13"
Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.Yes
Me.Label13.Size = New System.Drawing.Size(65, 13)
Me.Label13.TabIndex = 38
Me.Label13.Text = "اولين قسط :"
'
'Label12
'
Me.Label12.AutoSize = True
Me.Label12.BackColor = System.Drawing.SystemColors.Control
Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
Me.Label12.Location = New System.Drawing.Point(324, 143)
Me.Label12.Name = "Label12"
Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.Yes
Me.Label12.Size = New System.Drawing.Size(28, 13)
Me.Label12.TabIndex = 37
Me.Label12.Text = "ماه :"
'
'Label14
'
Me.Label14.AutoSize = True
Me.Label14.BackColor = System.Drawing.SystemColors.Control
Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
Me.Label14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
Me.Label14.Location = New System.Drawing.Point(324, 120)
Me.Label14.Name = "Label14"
Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.Yes
Me.Label14.Size = New System.Drawing.Size(35, 13)
Me.Label14.TabIndex = 36
Me.Label14.Text = "سال :"
'
'lblEmpAmount
'
Me.lblEmpAmount.AutoSize = True
Me.lblEmpAmount.BackColor = System.Drawing.SystemColors.Control
Me.lblEmpAmount.Cursor = System.Windows.Forms.Cursors.Default
Me.lblEmpAmount.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
Me.lblEmpAmount.ForeColor = System.Drawing.SystemColors.ControlText
Me.lblEmpAmount.Location = New System.Drawing.Point(342, 73)
Me.lblEmpAmount.Name = "lblEmpAmount"
Me.lblEmpAmount.RightToLeft = System.Windows.Forms.RightToLeft.Yes
Me.lblEmpAmount.Size = New System.Drawing.Size(73, 13)
Me.lblEmpAmount.TabIndex = 32
Me.lblEmpAmount.Text = "سهم كارفرما :"
Me.lblEmpAmount.Visible = False
'
'_Label2_2
'
Me._Label2_2.AutoSize = True
Me._Label2_2.BackColor = System.Drawing.SystemColors.Control
Me._Label2_2.Cursor = System.Windows.Forms.Cursors.Default
Me._Label2_2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
Me._Label2_2.ForeColor = System.Drawing.SystemColors.ControlText
Me.Label2.SetIndex(Me._Label2_2, CType(2, Short))
Me._Label2_2.Location = New System.Drawing.Point(8, 44)
Me._Label2_2.Name = "_Label2_2"
Me._Label2_2.RightToLeft = System.Windows.Forms.RightToLeft.No
Me._Label2_2.Size = New System.Drawing.Size(22, 13)
Me._Label2_2.TabIndex = 31
Me._Label2_2.Text = "ريال"
'
'_Label2_1
'
Me._Label2_1.AutoSize = True
Me._Label2_1.BackColor = System.Drawing.SystemColors.Control
Me._Label2_1.Cursor = System.Windows.Forms.Cursors.Default
Me._Label2_1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
Me._Label2_1.ForeColor = System.Drawing.SystemColors.ControlText
Me.Label2.SetIndex(Me._Label2_1, CType(1, Short))
Me._Label2_1.Location = New System.Drawing.Point(8, 15)
Me._Label2_1.Name = "_Label2_1"
Me._Label2_1.RightToLeft = System.Windows.Forms.RightToLeft.No
Me._Label2_1.Size = New System.Drawing.Size(22, 13)
Me._Label2_1.TabIndex = 30
Me._Label2_1.Text = "ريال"
'
'_Label2_0
'
Me._Label2_0.AutoSize = True
Me._Label2_0.BackColor = System.Drawing.SystemColors.Control
Me._Label2_0.Cursor = System.Windows.Forms.Cursors.Default
Me._Label2_0.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
Me._Label2_0.ForeColor = System.Drawing.SystemColors.ControlText
Me.Label2.SetIndex(Me._Label2_0, CType(0, Short))
Me._Label2_0.Location = New System.Drawing.Point(216, 44)
Me._Label2_0.Name = "_Label2_0"
Me._Label2_0.RightToLeft = System.Windows.Forms.RightToLeft.No
Me._Label2_0.Size = New System.Drawing.Size(22, 13)
Me._Label2_0.TabIndex = 29
Me._Label2_0.Text = "ريال"
'
'Label9
'
Me.Label9.AutoSize = True
Me.Label9.BackColor = System.Drawing.SystemColors.Control
Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
Me.Label9.Location = New System.Drawing.Point(133, 120)
Me.Label9.Name = "Label9"
Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Label9.Size = New System.Drawing.Size(63, 13)
Me.Label9.TabIndex = 28
Me.Label9.Text = ": توضيحات 1"
'
'Label8
'
Me.Label8.AutoSize = True
Me.Label8.BackColor = System.Drawing.SystemColors.Control
Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
Me.Label8.Location = New System.Drawing.Point(345, 44)
Me.Label8.Name = "Label8"
Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Label8.Size = New System.Drawing.Size(62, 13)
Me.Label8.TabIndex = 27
Me.Label8.Text = ": مبلغ قسط"
'
'Label7
'
Me.Label7.AutoSize = True
Me.Label7.BackColor = System.Drawing.SystemColors.Control
Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
Me.Label7.Location = New System.Drawing.Point(133, 44)
Me.Label7.Name = "Label7"
Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Label7.Size = New System.Drawing.Size(72, 13)
Me.Label7.TabIndex = 26
Me.Label7.Text = ": پرداخت شده"
'
'lblTotalPrice
'
Me.lblTotalPrice.AutoSize = True
Me.lblTotalPrice.BackColor = System.Drawing.SystemColors.Control
Me.lblTotalPrice.Cursor = System.Windows.Forms.Cursors.Default
Me.lblTotalPrice.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
Me.lblTotalPrice.ForeColor = System.Drawing.SystemColors.ControlText
Me.lblTotalPrice.Location = New System.Drawing.Point(134, 15)
Me.lblTotalPrice.Name = "lblTotalPrice"
Me.lblTotalPrice.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.lblTotalPrice.Size = New System.Drawing.Size(50, 13)
Me.lblTotalPrice.TabIndex = 25
Me.lblTotalPrice.Text = ": مبلغ كل"
'
'Label1
'
Me.Label1.AutoSize = True
Me.Label1.BackColor = System.Drawing.SystemColors.Control
Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
Me.Label1.Location = New System.Drawing.Point(344, 12)
Me.Label1.Name = "Label1"
Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Label1.Size = New System.Drawing.Size(35, 13)
Me.Label1.TabIndex = 24
Me.Label1.Text = ": تاريخ"
'
'Label5
'
Me.Label5.AutoSize = True
Me.Label5.BackColor = System.Drawing.SystemColors.Control
Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
Me.Label5.Location = New System.Drawing.Point(134, 143)
Me.Label5.Name = "Label5"
Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Label5.Size = New System.Drawing.Size(63, 13)
Me.Label5.TabIndex = 18
Me.Label5.Text = ": توضيحات 2"
'
'Frame1
'
Me.Frame1.BackColor = System.Drawing.SystemColors.Control
Me.Frame1.Controls.Add(Me.PayDef)
Me.Frame1.Controls.Add(Me.FLname)
Me.Frame1.Controls.Add(Me.pcode)
Me.Frame1.Controls.Add(Me.SSPanel1)
Me.Frame1.Controls.Add(Me.Label3)
Me.Frame1.Controls.Add(Me._Label6_1)
Me.Frame1.Controls.Add(Me.Label4)
Me.Frame1.Font = New System.Drawing.Font("Tahoma", 3.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
Me.Frame1.Location = New System.Drawing.Point(0, 0)
Me.Frame1.Name = "Frame1"
Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Frame1.Size = New System.Drawing.Size(417, 88)
Me.Frame1.TabIndex = 16
Me.Frame1.TabStop = False
'
'PayDef
'
Me.PayDef.DisplayMember = "PDDesc"
Me.PayDef.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
Me.PayDef.FormattingEnabled = True
Me.PayDef.Location = New System.Drawing.Point(11, 25)
Me.PayDef.Name = "PayDef"
Me.PayDef.Size = New System.Drawing.Size(162, 21)
Me.PayDef.TabIndex = 24
Me.PayDef.ValueMember = "PDCode"
'
'FLname
'
Me.FLname.AcceptsReturn = True
Me.FLname.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
Me.FLname.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
Me.FLname.Cursor = System.Windows.Forms.Cursors.IBeam
Me.FLname.Enabled = False
Me.FLname.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
Me.FLname.ForeColor = System.Drawing.Color.Blue
Me.FLname.Location = New System.Drawing.Point(136, 56)
Me.FLname.MaxLength = 25
Me.FLname.Name = "FLname"
Me.FLname.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.FLname.Size = New System.Drawing.Size(178, 22)
Me.FLname.TabIndex = 23
Me.FLname.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
'
'pcode
'
Me.pcode.AcceptsReturn = True
Me.pcode.BackColor = System.Drawing.SystemColors.Window
Me.pcode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
Me.pcode.Cursor = System.Windows.Forms.Cursors.IBeam
Me.pcode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
Me.pcode.ForeColor = System.Drawing.SystemColors.WindowText
Me.pcode.Location = New System.Drawing.Point(312, 56)
Me.pcode.MaxLength = 8
Me.pcode.Name = "pcode"
Me.pcode.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.pcode.Size = New System.Drawing.Size(49, 21)
Me.pcode.TabIndex = 3
Me.pcode.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
'
'SSPanel1
'
Me.SSPanel1.BackColor = System.Drawing.SystemColors.Control
Me.SSPanel1.Controls.Add(Me._pdtype_1)
Me.SSPanel1.Controls.Add(Me._pdtype_0)
Me.SSPanel1.Font = New System.Drawing.Font("Tahoma", 3.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
Me.SSPanel1.ForeColor = System.Drawing.SystemColors.ControlText
Me.SSPanel1.Location = New System.Drawing.Point(227, 20)
Me.SSPanel1.Name = "SSPanel1"
Me.SSPanel1.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.SSPanel1.Size = New System.Drawing.Size(136, 28)
Me.SSPanel1.TabIndex = 20
Me.SSPanel1.TabStop = False
'
'_pdtype_1
'
Me._pdtype_1.BackColor = System.Drawing.SystemColors.Control
Me._pdtype_1.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
Me._pdtype_1.Cursor = System.Windows.Forms.Cursors.Default
Me._pdtype_1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
Me._pdtype_1.ForeColor = System.Drawing.SystemColors.ControlText
Me.pdtype.SetIndex(Me._pdtype_1, CType(1, Short))
Me._pdtype_1.Location = New System.Drawing.Point(6, 4)
Me._pdtype_1.Name = "_pdtype_1"
Me._pdtype_1.RightToLeft = System.Windows.Forms.RightToLeft.No
Me._pdtype_1.Size = New System.Drawing.Size(64, 22)
Me._pdtype_1.TabIndex = 1
Me._pdtype_1.TabStop = True
Me._pdtype_1.Text = "كسور"
Me._pdtype_1.UseVisualStyleBackColor = False
'
'_pdtype_0
'
Me._pdtype_0.BackColor = System.Drawing.SystemColors.Control
Me._pdtype_0.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
Me._pdtype_0.Cursor = System.Windows.Forms.Cursors.Default
Me._pdtype_0.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
Me._pdtype_0.ForeColor = System.Drawing.SystemColors.ControlText
Me.pdtype.SetIndex(Me._pdtype_0, CType(0, Short))
Me._pdtype_0.Location = New System.Drawing.Point(76, 5)
Me._pdtype_0.Name = "_pdtype_0"
Me._pdtype_0.RightToLeft = System.Windows.Forms.RightToLeft.No
Me._pdtype_0.Size = New System.Drawing.Size(53, 21)
Me._pdtype_0.TabIndex = 0
Me._pdtype_0.TabStop = True
Me._pdtype_0.Text = "مزايا"
Me._pdtype_0.UseVisualStyleBackColor = False
'
'Label3
'
Me.Label3.AutoSize = True
Me.Label3.BackColor = System.Drawing.SystemColors.Control
Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
Me.Label3.Location = New System.Drawing.Point(368, 56)
Me.Label3.Name = "Label3"
Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Label3.Size = New System.Drawing.Size(45, 13)
Me.Label3.TabIndex = 22
Me.Label3.Text = ": پرسنل"
'
'_Label6_1
'
Me._Label6_1.AutoSize = True
Me._Label6_1.BackColor = System.Drawing.SystemColors.Control
Me._Label6_1.Cursor = System.Windows.Forms.Cursors.Default
Me._Label6_1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
Me._Label6_1.ForeColor = System.Drawing.SystemColors.ControlText
Me.Label6.SetIndex(Me._Label6_1, CType(1, Short))
Me._Label6_1.Location = New System.Drawing.Point(368, 29)
Me._Label6_1.Name = "_Label6_1"
Me._Label6_1.RightToLeft = System.Windows.Forms.RightToLeft.No
Me._Label6_1.Size = New System.Drawing.Size(29, 13)
Me._Label6_1.TabIndex = 21
Me._Label6_1.Text = ": نوع"
Me._Label6_1.Visible = False
'
'Label4
'
Me.Label4.AutoSize = True
Me.Label4.BackColor = System.Drawing.SystemColors.Control
Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
Me.Label4.Location = New System.Drawing.Point(179, 25)
Me.Label4.Name = "Label4"
Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Label4.Size = New System.Drawing.Size(47, 13)
Me.Label4.TabIndex = 19
Me.Label4.Text = ": پرداخت"
'
'Label11
'
Me.Label11.AutoSize = True
Me.Label11.BackColor = System.Drawing.SystemColors.Control
Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
Me.Label11.Location = New System.Drawing.Point(32, 112)
Me.Label11.Name = "Label11"
Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.Yes
Me.Label11.Size = New System.Drawing.Size(73, 13)
Me.Label11.TabIndex = 35
Me.Label11.Text = "سهم كارفرما :"
Me.Label11.Visible = False
'
'Label10
'
Me.Label10.AutoSize = True
Me.Label10.BackColor = System.Drawing.SystemColors.Control
Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
Me.Label10.Location = New System.Drawing.Point(320, 192)
Me.Label10.Name = "Label10"
Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.Yes
Me.Label10.Size = New System.Drawing.Size(73, 13)
Me.Label10.TabIndex = 34
Me.Label10.Text = "سهم كارفرما :"
Me.Label10.Visible = False
'
'frmP_NCPDUsualNewMod
'
Me.Appearance.Options.UseFont = True
Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
Me.ClientSize = New System.Drawing.Size(417, 314)
Me.ControlBox = False
Me.Controls.Add(Me.Frame3)
Me.Controls.Add(Me.Frame2)
Me.Controls.Add(Me.Frame1)
Me.Controls.Add(Me.Label11)
Me.Controls.Add(Me.Label10)
Me.Cursor = System.Windows.Forms.Cursors.Default
Me.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
Me.KeyPreview = True
Me.Location = New System.Drawing.Point(138, 123)
Me.MaximizeBox = False
Me.MinimizeBox = False
Me.Name = "frmP_NCPDUsualNewMod"
Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
Me.Text = "مطالبات يا ديون"
Me.Frame3.ResumeLayout(False)
Me.Frame2.ResumeLayout(False)
Me.Frame2.PerformLayout()
Me.Frame1.ResumeLayout(False)
Me.Frame1.PerformLayout()
Me.SSPanel1.ResumeLayout(False)
CType(Me.DtcNcISource, System.ComponentModel.ISupportInitialize).EndInit()
CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
CType(Me.pdtype, System.ComponentModel.ISupportInitialize).EndInit()
Me.ResumeLayout(False)
Me.PerformLayout()

End Sub
    Friend WithEvents PayDef As System.Windows.Forms.ComboBox
    Friend WithEvents DtcNcISource As System.Windows.Forms.BindingSource
#End Region 
End Class
