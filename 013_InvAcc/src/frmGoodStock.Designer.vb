<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGoodStock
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
	Private ADOBind_adcRep As System.Windows.Forms.BindingsCollection
	Public WithEvents Text17 As System.Windows.Forms.TextBox
	Public WithEvents Text16 As System.Windows.Forms.TextBox
	Public WithEvents Text10 As System.Windows.Forms.TextBox
	Public WithEvents Text15 As System.Windows.Forms.TextBox
	Public WithEvents Text11 As System.Windows.Forms.TextBox
	Public WithEvents Text8 As System.Windows.Forms.TextBox
	Public WithEvents Text9 As System.Windows.Forms.TextBox
	Public WithEvents Text14 As System.Windows.Forms.TextBox
	Public WithEvents Text4 As System.Windows.Forms.TextBox
	Public WithEvents Text12 As System.Windows.Forms.TextBox
	Public WithEvents Text13 As System.Windows.Forms.TextBox
	Public WithEvents txtBackRcvAmount As System.Windows.Forms.TextBox
	Public WithEvents txtRcvAmount As System.Windows.Forms.TextBox
	Public WithEvents txtBackDlvAmount As System.Windows.Forms.TextBox
	Public WithEvents txtDlvAmount As System.Windows.Forms.TextBox
	Public WithEvents Text1 As System.Windows.Forms.TextBox
	Public WithEvents Text2 As System.Windows.Forms.TextBox
	Public WithEvents Text6 As System.Windows.Forms.TextBox
	Public WithEvents _Label6_16 As System.Windows.Forms.Label
	Public WithEvents _Label6_17 As System.Windows.Forms.Label
	Public WithEvents _Label6_5 As System.Windows.Forms.Label
	Public WithEvents _Label6_4 As System.Windows.Forms.Label
	Public WithEvents _Label6_3 As System.Windows.Forms.Label
	Public WithEvents _Label6_6 As System.Windows.Forms.Label
	Public WithEvents _Label6_7 As System.Windows.Forms.Label
	Public WithEvents _Label6_8 As System.Windows.Forms.Label
	Public WithEvents _Label6_1 As System.Windows.Forms.Label
	Public WithEvents _Label6_2 As System.Windows.Forms.Label
	Public WithEvents _Label6_10 As System.Windows.Forms.Label
	Public WithEvents _Label6_11 As System.Windows.Forms.Label
	Public WithEvents Frame3 As System.Windows.Forms.GroupBox
	Public WithEvents Text5 As System.Windows.Forms.TextBox
	Public WithEvents Text7 As System.Windows.Forms.TextBox
	Public WithEvents Text3 As System.Windows.Forms.TextBox
	Public WithEvents txtCountUnit As System.Windows.Forms.TextBox
	Public WithEvents txtGoodName As System.Windows.Forms.TextBox
	Public WithEvents txtGoodCode As System.Windows.Forms.TextBox
	Public WithEvents Label10 As System.Windows.Forms.Label
	Public WithEvents Label9 As System.Windows.Forms.Label
	Public WithEvents _Label6_12 As System.Windows.Forms.Label
	Public WithEvents _Label6_19 As System.Windows.Forms.Label
	Public WithEvents _Label6_15 As System.Windows.Forms.Label
	Public WithEvents _Label6_13 As System.Windows.Forms.Label
	Public WithEvents _Label6_14 As System.Windows.Forms.Label
	Public WithEvents _Label6_18 As System.Windows.Forms.Label
	Public WithEvents _Label6_0 As System.Windows.Forms.Label
	Public WithEvents _Label6_9 As System.Windows.Forms.Label
	Public WithEvents Label8 As System.Windows.Forms.Label
	Public WithEvents Label7 As System.Windows.Forms.Label
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Frame2 As System.Windows.Forms.GroupBox
	Public WithEvents cmdSrch As System.Windows.Forms.Button
    Public WithEvents txtName As System.Windows.Forms.TextBox
    Public WithEvents txtCode As System.Windows.Forms.TextBox
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents Label6 As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGoodStock))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdSrch = New System.Windows.Forms.Button()
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me.Text17 = New System.Windows.Forms.TextBox()
        Me.Text16 = New System.Windows.Forms.TextBox()
        Me.Text10 = New System.Windows.Forms.TextBox()
        Me.Text15 = New System.Windows.Forms.TextBox()
        Me.Text11 = New System.Windows.Forms.TextBox()
        Me.Text8 = New System.Windows.Forms.TextBox()
        Me.Text9 = New System.Windows.Forms.TextBox()
        Me.Text14 = New System.Windows.Forms.TextBox()
        Me.Text4 = New System.Windows.Forms.TextBox()
        Me.Frame3 = New System.Windows.Forms.GroupBox()
        Me.Text12 = New System.Windows.Forms.TextBox()
        Me.Text13 = New System.Windows.Forms.TextBox()
        Me.txtBackRcvAmount = New System.Windows.Forms.TextBox()
        Me.txtRcvAmount = New System.Windows.Forms.TextBox()
        Me.txtBackDlvAmount = New System.Windows.Forms.TextBox()
        Me.txtDlvAmount = New System.Windows.Forms.TextBox()
        Me.Text1 = New System.Windows.Forms.TextBox()
        Me.Text2 = New System.Windows.Forms.TextBox()
        Me.Text6 = New System.Windows.Forms.TextBox()
        Me._Label6_16 = New System.Windows.Forms.Label()
        Me._Label6_17 = New System.Windows.Forms.Label()
        Me._Label6_5 = New System.Windows.Forms.Label()
        Me._Label6_4 = New System.Windows.Forms.Label()
        Me._Label6_3 = New System.Windows.Forms.Label()
        Me._Label6_6 = New System.Windows.Forms.Label()
        Me._Label6_7 = New System.Windows.Forms.Label()
        Me._Label6_8 = New System.Windows.Forms.Label()
        Me._Label6_1 = New System.Windows.Forms.Label()
        Me._Label6_2 = New System.Windows.Forms.Label()
        Me._Label6_10 = New System.Windows.Forms.Label()
        Me._Label6_11 = New System.Windows.Forms.Label()
        Me.Text5 = New System.Windows.Forms.TextBox()
        Me.Text7 = New System.Windows.Forms.TextBox()
        Me.Text3 = New System.Windows.Forms.TextBox()
        Me.txtCountUnit = New System.Windows.Forms.TextBox()
        Me.txtGoodName = New System.Windows.Forms.TextBox()
        Me.txtGoodCode = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me._Label6_12 = New System.Windows.Forms.Label()
        Me._Label6_19 = New System.Windows.Forms.Label()
        Me._Label6_15 = New System.Windows.Forms.Label()
        Me._Label6_13 = New System.Windows.Forms.Label()
        Me._Label6_14 = New System.Windows.Forms.Label()
        Me._Label6_18 = New System.Windows.Forms.Label()
        Me._Label6_0 = New System.Windows.Forms.Label()
        Me._Label6_9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.txtCode = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label6 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.adcRepSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.adcRep = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.BindingNavigatorMoveFirstItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMovePreviousItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorPositionItem = New System.Windows.Forms.ToolStripTextBox()
        Me.BindingNavigatorSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorMoveNextItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMoveLastItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.Frame2.SuspendLayout()
        Me.Frame3.SuspendLayout()
        Me.Frame1.SuspendLayout()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.adcRepSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.adcRep, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.adcRep.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdSrch
        '
        Me.cmdSrch.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSrch.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSrch.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdSrch.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSrch.Image = CType(resources.GetObject("cmdSrch.Image"), System.Drawing.Image)
        Me.cmdSrch.Location = New System.Drawing.Point(24, 16)
        Me.cmdSrch.Name = "cmdSrch"
        Me.cmdSrch.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmdSrch.Size = New System.Drawing.Size(54, 31)
        Me.cmdSrch.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.cmdSrch, "جستجو")
        Me.cmdSrch.UseVisualStyleBackColor = False
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.Color.Transparent
        Me.Frame2.Controls.Add(Me.Text17)
        Me.Frame2.Controls.Add(Me.Text16)
        Me.Frame2.Controls.Add(Me.Text10)
        Me.Frame2.Controls.Add(Me.Text15)
        Me.Frame2.Controls.Add(Me.Text11)
        Me.Frame2.Controls.Add(Me.Text8)
        Me.Frame2.Controls.Add(Me.Text9)
        Me.Frame2.Controls.Add(Me.Text14)
        Me.Frame2.Controls.Add(Me.Text4)
        Me.Frame2.Controls.Add(Me.Frame3)
        Me.Frame2.Controls.Add(Me.Text5)
        Me.Frame2.Controls.Add(Me.Text7)
        Me.Frame2.Controls.Add(Me.Text3)
        Me.Frame2.Controls.Add(Me.txtCountUnit)
        Me.Frame2.Controls.Add(Me.txtGoodName)
        Me.Frame2.Controls.Add(Me.txtGoodCode)
        Me.Frame2.Controls.Add(Me.Label10)
        Me.Frame2.Controls.Add(Me.Label9)
        Me.Frame2.Controls.Add(Me._Label6_12)
        Me.Frame2.Controls.Add(Me._Label6_19)
        Me.Frame2.Controls.Add(Me._Label6_15)
        Me.Frame2.Controls.Add(Me._Label6_13)
        Me.Frame2.Controls.Add(Me._Label6_14)
        Me.Frame2.Controls.Add(Me._Label6_18)
        Me.Frame2.Controls.Add(Me._Label6_0)
        Me.Frame2.Controls.Add(Me._Label6_9)
        Me.Frame2.Controls.Add(Me.Label8)
        Me.Frame2.Controls.Add(Me.Label7)
        Me.Frame2.Controls.Add(Me.Label5)
        Me.Frame2.Controls.Add(Me.Label4)
        Me.Frame2.Controls.Add(Me.Label3)
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(4, 47)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Frame2.Size = New System.Drawing.Size(552, 292)
        Me.Frame2.TabIndex = 6
        Me.Frame2.TabStop = False
        '
        'Text17
        '
        Me.Text17.AcceptsReturn = True
        Me.Text17.BackColor = System.Drawing.SystemColors.Window
        Me.Text17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Text17.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text17.ForeColor = System.Drawing.Color.Red
        Me.Text17.Location = New System.Drawing.Point(232, 84)
        Me.Text17.MaxLength = 0
        Me.Text17.Name = "Text17"
        Me.Text17.ReadOnly = True
        Me.Text17.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Text17.Size = New System.Drawing.Size(57, 21)
        Me.Text17.TabIndex = 57
        Me.Text17.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Text16
        '
        Me.Text16.AcceptsReturn = True
        Me.Text16.BackColor = System.Drawing.SystemColors.Window
        Me.Text16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Text16.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text16.ForeColor = System.Drawing.Color.Red
        Me.Text16.Location = New System.Drawing.Point(56, 84)
        Me.Text16.MaxLength = 0
        Me.Text16.Name = "Text16"
        Me.Text16.ReadOnly = True
        Me.Text16.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Text16.Size = New System.Drawing.Size(57, 21)
        Me.Text16.TabIndex = 55
        Me.Text16.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Text10
        '
        Me.Text10.AcceptsReturn = True
        Me.Text10.BackColor = System.Drawing.SystemColors.Window
        Me.Text10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Text10.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text10.ForeColor = System.Drawing.Color.Red
        Me.Text10.Location = New System.Drawing.Point(16, 60)
        Me.Text10.MaxLength = 0
        Me.Text10.Name = "Text10"
        Me.Text10.ReadOnly = True
        Me.Text10.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Text10.Size = New System.Drawing.Size(49, 21)
        Me.Text10.TabIndex = 49
        Me.Text10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Text15
        '
        Me.Text15.AcceptsReturn = True
        Me.Text15.BackColor = System.Drawing.SystemColors.Window
        Me.Text15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Text15.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text15.ForeColor = System.Drawing.Color.Red
        Me.Text15.Location = New System.Drawing.Point(120, 132)
        Me.Text15.MaxLength = 0
        Me.Text15.Name = "Text15"
        Me.Text15.ReadOnly = True
        Me.Text15.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Text15.Size = New System.Drawing.Size(73, 21)
        Me.Text15.TabIndex = 47
        Me.Text15.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Text11
        '
        Me.Text11.AcceptsReturn = True
        Me.Text11.BackColor = System.Drawing.SystemColors.Window
        Me.Text11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Text11.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text11.ForeColor = System.Drawing.Color.Red
        Me.Text11.Location = New System.Drawing.Point(392, 132)
        Me.Text11.MaxLength = 0
        Me.Text11.Name = "Text11"
        Me.Text11.ReadOnly = True
        Me.Text11.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Text11.Size = New System.Drawing.Size(73, 21)
        Me.Text11.TabIndex = 45
        Me.Text11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Text8
        '
        Me.Text8.AcceptsReturn = True
        Me.Text8.BackColor = System.Drawing.SystemColors.Window
        Me.Text8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Text8.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text8.ForeColor = System.Drawing.Color.Red
        Me.Text8.Location = New System.Drawing.Point(8, 16)
        Me.Text8.MaxLength = 0
        Me.Text8.Name = "Text8"
        Me.Text8.ReadOnly = True
        Me.Text8.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Text8.Size = New System.Drawing.Size(57, 21)
        Me.Text8.TabIndex = 42
        Me.Text8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Text9
        '
        Me.Text9.AcceptsReturn = True
        Me.Text9.BackColor = System.Drawing.SystemColors.Window
        Me.Text9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Text9.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text9.ForeColor = System.Drawing.Color.Red
        Me.Text9.Location = New System.Drawing.Point(248, 60)
        Me.Text9.MaxLength = 0
        Me.Text9.Name = "Text9"
        Me.Text9.ReadOnly = True
        Me.Text9.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Text9.Size = New System.Drawing.Size(57, 21)
        Me.Text9.TabIndex = 41
        Me.Text9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Text14
        '
        Me.Text14.AcceptsReturn = True
        Me.Text14.BackColor = System.Drawing.SystemColors.Window
        Me.Text14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Text14.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text14.ForeColor = System.Drawing.Color.Red
        Me.Text14.Location = New System.Drawing.Point(120, 108)
        Me.Text14.MaxLength = 0
        Me.Text14.Name = "Text14"
        Me.Text14.ReadOnly = True
        Me.Text14.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Text14.Size = New System.Drawing.Size(73, 21)
        Me.Text14.TabIndex = 39
        Me.Text14.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Text4
        '
        Me.Text4.AcceptsReturn = True
        Me.Text4.BackColor = System.Drawing.SystemColors.Window
        Me.Text4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Text4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text4.ForeColor = System.Drawing.Color.Red
        Me.Text4.Location = New System.Drawing.Point(144, 60)
        Me.Text4.MaxLength = 0
        Me.Text4.Name = "Text4"
        Me.Text4.ReadOnly = True
        Me.Text4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Text4.Size = New System.Drawing.Size(49, 21)
        Me.Text4.TabIndex = 37
        Me.Text4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.Color.Transparent
        Me.Frame3.Controls.Add(Me.Text12)
        Me.Frame3.Controls.Add(Me.Text13)
        Me.Frame3.Controls.Add(Me.txtBackRcvAmount)
        Me.Frame3.Controls.Add(Me.txtRcvAmount)
        Me.Frame3.Controls.Add(Me.txtBackDlvAmount)
        Me.Frame3.Controls.Add(Me.txtDlvAmount)
        Me.Frame3.Controls.Add(Me.Text1)
        Me.Frame3.Controls.Add(Me.Text2)
        Me.Frame3.Controls.Add(Me.Text6)
        Me.Frame3.Controls.Add(Me._Label6_16)
        Me.Frame3.Controls.Add(Me._Label6_17)
        Me.Frame3.Controls.Add(Me._Label6_5)
        Me.Frame3.Controls.Add(Me._Label6_4)
        Me.Frame3.Controls.Add(Me._Label6_3)
        Me.Frame3.Controls.Add(Me._Label6_6)
        Me.Frame3.Controls.Add(Me._Label6_7)
        Me.Frame3.Controls.Add(Me._Label6_8)
        Me.Frame3.Controls.Add(Me._Label6_1)
        Me.Frame3.Controls.Add(Me._Label6_2)
        Me.Frame3.Controls.Add(Me._Label6_10)
        Me.Frame3.Controls.Add(Me._Label6_11)
        Me.Frame3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Frame3.Location = New System.Drawing.Point(8, 152)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Frame3.Size = New System.Drawing.Size(537, 130)
        Me.Frame3.TabIndex = 19
        Me.Frame3.TabStop = False
        '
        'Text12
        '
        Me.Text12.AcceptsReturn = True
        Me.Text12.BackColor = System.Drawing.SystemColors.Window
        Me.Text12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Text12.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Text12.Location = New System.Drawing.Point(4, 40)
        Me.Text12.MaxLength = 0
        Me.Text12.Name = "Text12"
        Me.Text12.ReadOnly = True
        Me.Text12.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Text12.Size = New System.Drawing.Size(73, 21)
        Me.Text12.TabIndex = 52
        Me.Text12.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Text13
        '
        Me.Text13.AcceptsReturn = True
        Me.Text13.BackColor = System.Drawing.SystemColors.Window
        Me.Text13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Text13.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text13.ForeColor = System.Drawing.Color.Red
        Me.Text13.Location = New System.Drawing.Point(4, 64)
        Me.Text13.MaxLength = 0
        Me.Text13.Name = "Text13"
        Me.Text13.ReadOnly = True
        Me.Text13.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Text13.Size = New System.Drawing.Size(73, 21)
        Me.Text13.TabIndex = 51
        Me.Text13.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtBackRcvAmount
        '
        Me.txtBackRcvAmount.AcceptsReturn = True
        Me.txtBackRcvAmount.BackColor = System.Drawing.SystemColors.Window
        Me.txtBackRcvAmount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBackRcvAmount.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBackRcvAmount.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtBackRcvAmount.Location = New System.Drawing.Point(172, 40)
        Me.txtBackRcvAmount.MaxLength = 0
        Me.txtBackRcvAmount.Name = "txtBackRcvAmount"
        Me.txtBackRcvAmount.ReadOnly = True
        Me.txtBackRcvAmount.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtBackRcvAmount.Size = New System.Drawing.Size(73, 21)
        Me.txtBackRcvAmount.TabIndex = 26
        Me.txtBackRcvAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtRcvAmount
        '
        Me.txtRcvAmount.AcceptsReturn = True
        Me.txtRcvAmount.BackColor = System.Drawing.SystemColors.Window
        Me.txtRcvAmount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRcvAmount.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtRcvAmount.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtRcvAmount.Location = New System.Drawing.Point(340, 40)
        Me.txtRcvAmount.MaxLength = 0
        Me.txtRcvAmount.Name = "txtRcvAmount"
        Me.txtRcvAmount.ReadOnly = True
        Me.txtRcvAmount.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtRcvAmount.Size = New System.Drawing.Size(73, 21)
        Me.txtRcvAmount.TabIndex = 25
        Me.txtRcvAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtBackDlvAmount
        '
        Me.txtBackDlvAmount.AcceptsReturn = True
        Me.txtBackDlvAmount.BackColor = System.Drawing.SystemColors.Window
        Me.txtBackDlvAmount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBackDlvAmount.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBackDlvAmount.ForeColor = System.Drawing.Color.Red
        Me.txtBackDlvAmount.Location = New System.Drawing.Point(172, 64)
        Me.txtBackDlvAmount.MaxLength = 0
        Me.txtBackDlvAmount.Name = "txtBackDlvAmount"
        Me.txtBackDlvAmount.ReadOnly = True
        Me.txtBackDlvAmount.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtBackDlvAmount.Size = New System.Drawing.Size(73, 21)
        Me.txtBackDlvAmount.TabIndex = 24
        Me.txtBackDlvAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtDlvAmount
        '
        Me.txtDlvAmount.AcceptsReturn = True
        Me.txtDlvAmount.BackColor = System.Drawing.SystemColors.Window
        Me.txtDlvAmount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDlvAmount.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDlvAmount.ForeColor = System.Drawing.Color.Red
        Me.txtDlvAmount.Location = New System.Drawing.Point(340, 64)
        Me.txtDlvAmount.MaxLength = 0
        Me.txtDlvAmount.Name = "txtDlvAmount"
        Me.txtDlvAmount.ReadOnly = True
        Me.txtDlvAmount.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtDlvAmount.Size = New System.Drawing.Size(73, 21)
        Me.txtDlvAmount.TabIndex = 23
        Me.txtDlvAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Text1
        '
        Me.Text1.AcceptsReturn = True
        Me.Text1.BackColor = System.Drawing.SystemColors.Window
        Me.Text1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Text1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Text1.Location = New System.Drawing.Point(340, 88)
        Me.Text1.MaxLength = 0
        Me.Text1.Name = "Text1"
        Me.Text1.ReadOnly = True
        Me.Text1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Text1.Size = New System.Drawing.Size(73, 21)
        Me.Text1.TabIndex = 22
        Me.Text1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Text2
        '
        Me.Text2.AcceptsReturn = True
        Me.Text2.BackColor = System.Drawing.SystemColors.Window
        Me.Text2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Text2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Text2.Location = New System.Drawing.Point(172, 16)
        Me.Text2.MaxLength = 0
        Me.Text2.Name = "Text2"
        Me.Text2.ReadOnly = True
        Me.Text2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Text2.Size = New System.Drawing.Size(73, 21)
        Me.Text2.TabIndex = 21
        Me.Text2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Text6
        '
        Me.Text6.AcceptsReturn = True
        Me.Text6.BackColor = System.Drawing.SystemColors.Window
        Me.Text6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Text6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Text6.Location = New System.Drawing.Point(340, 16)
        Me.Text6.MaxLength = 0
        Me.Text6.Name = "Text6"
        Me.Text6.ReadOnly = True
        Me.Text6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Text6.Size = New System.Drawing.Size(73, 21)
        Me.Text6.TabIndex = 20
        Me.Text6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_Label6_16
        '
        Me._Label6_16.AutoSize = True
        Me._Label6_16.BackColor = System.Drawing.Color.Transparent
        Me._Label6_16.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label6_16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.SetIndex(Me._Label6_16, CType(16, Short))
        Me._Label6_16.Location = New System.Drawing.Point(84, 40)
        Me._Label6_16.Name = "_Label6_16"
        Me._Label6_16.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._Label6_16.Size = New System.Drawing.Size(80, 13)
        Me._Label6_16.TabIndex = 54
        Me._Label6_16.Text = "وارده سال قبل :"
        Me._Label6_16.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_Label6_17
        '
        Me._Label6_17.AutoSize = True
        Me._Label6_17.BackColor = System.Drawing.Color.Transparent
        Me._Label6_17.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label6_17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.SetIndex(Me._Label6_17, CType(17, Short))
        Me._Label6_17.Location = New System.Drawing.Point(84, 64)
        Me._Label6_17.Name = "_Label6_17"
        Me._Label6_17.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._Label6_17.Size = New System.Drawing.Size(85, 13)
        Me._Label6_17.TabIndex = 53
        Me._Label6_17.Text = "خارجه سال قبل :"
        Me._Label6_17.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_Label6_5
        '
        Me._Label6_5.AutoSize = True
        Me._Label6_5.BackColor = System.Drawing.Color.Transparent
        Me._Label6_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label6_5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._Label6_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.SetIndex(Me._Label6_5, CType(5, Short))
        Me._Label6_5.Location = New System.Drawing.Point(460, 40)
        Me._Label6_5.Name = "_Label6_5"
        Me._Label6_5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._Label6_5.Size = New System.Drawing.Size(74, 13)
        Me._Label6_5.TabIndex = 36
        Me._Label6_5.Text = "ورود به انبار :"
        Me._Label6_5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_Label6_4
        '
        Me._Label6_4.AutoSize = True
        Me._Label6_4.BackColor = System.Drawing.Color.Transparent
        Me._Label6_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label6_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.SetIndex(Me._Label6_4, CType(4, Short))
        Me._Label6_4.Location = New System.Drawing.Point(420, 40)
        Me._Label6_4.Name = "_Label6_4"
        Me._Label6_4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._Label6_4.Size = New System.Drawing.Size(32, 13)
        Me._Label6_4.TabIndex = 35
        Me._Label6_4.Text = "رسيد"
        Me._Label6_4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_Label6_3
        '
        Me._Label6_3.AutoSize = True
        Me._Label6_3.BackColor = System.Drawing.Color.Transparent
        Me._Label6_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label6_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.SetIndex(Me._Label6_3, CType(3, Short))
        Me._Label6_3.Location = New System.Drawing.Point(252, 40)
        Me._Label6_3.Name = "_Label6_3"
        Me._Label6_3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._Label6_3.Size = New System.Drawing.Size(81, 13)
        Me._Label6_3.TabIndex = 34
        Me._Label6_3.Text = "برگشت از تحويل"
        Me._Label6_3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_Label6_6
        '
        Me._Label6_6.AutoSize = True
        Me._Label6_6.BackColor = System.Drawing.Color.Transparent
        Me._Label6_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label6_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.SetIndex(Me._Label6_6, CType(6, Short))
        Me._Label6_6.Location = New System.Drawing.Point(252, 64)
        Me._Label6_6.Name = "_Label6_6"
        Me._Label6_6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._Label6_6.Size = New System.Drawing.Size(80, 13)
        Me._Label6_6.TabIndex = 33
        Me._Label6_6.Text = "برگشت از رسيد"
        Me._Label6_6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_Label6_7
        '
        Me._Label6_7.AutoSize = True
        Me._Label6_7.BackColor = System.Drawing.Color.Transparent
        Me._Label6_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label6_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.SetIndex(Me._Label6_7, CType(7, Short))
        Me._Label6_7.Location = New System.Drawing.Point(419, 64)
        Me._Label6_7.Name = "_Label6_7"
        Me._Label6_7.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._Label6_7.Size = New System.Drawing.Size(33, 13)
        Me._Label6_7.TabIndex = 32
        Me._Label6_7.Text = "تحويل"
        Me._Label6_7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_Label6_8
        '
        Me._Label6_8.AutoSize = True
        Me._Label6_8.BackColor = System.Drawing.Color.Transparent
        Me._Label6_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label6_8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._Label6_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.SetIndex(Me._Label6_8, CType(8, Short))
        Me._Label6_8.Location = New System.Drawing.Point(460, 64)
        Me._Label6_8.Name = "_Label6_8"
        Me._Label6_8.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._Label6_8.Size = New System.Drawing.Size(77, 13)
        Me._Label6_8.TabIndex = 31
        Me._Label6_8.Text = "خروج از انبار :"
        Me._Label6_8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_Label6_1
        '
        Me._Label6_1.AutoSize = True
        Me._Label6_1.BackColor = System.Drawing.Color.Transparent
        Me._Label6_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label6_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.SetIndex(Me._Label6_1, CType(1, Short))
        Me._Label6_1.Location = New System.Drawing.Point(420, 88)
        Me._Label6_1.Name = "_Label6_1"
        Me._Label6_1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._Label6_1.Size = New System.Drawing.Size(81, 13)
        Me._Label6_1.TabIndex = 30
        Me._Label6_1.Text = "موجودي فعلي :"
        Me._Label6_1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_Label6_2
        '
        Me._Label6_2.AutoSize = True
        Me._Label6_2.BackColor = System.Drawing.Color.Transparent
        Me._Label6_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label6_2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._Label6_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.SetIndex(Me._Label6_2, CType(2, Short))
        Me._Label6_2.Location = New System.Drawing.Point(477, 16)
        Me._Label6_2.Name = "_Label6_2"
        Me._Label6_2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._Label6_2.Size = New System.Drawing.Size(57, 13)
        Me._Label6_2.TabIndex = 29
        Me._Label6_2.Text = "اول دوره :"
        Me._Label6_2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_Label6_10
        '
        Me._Label6_10.AutoSize = True
        Me._Label6_10.BackColor = System.Drawing.Color.Transparent
        Me._Label6_10.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label6_10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.SetIndex(Me._Label6_10, CType(10, Short))
        Me._Label6_10.Location = New System.Drawing.Point(420, 16)
        Me._Label6_10.Name = "_Label6_10"
        Me._Label6_10.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._Label6_10.Size = New System.Drawing.Size(45, 13)
        Me._Label6_10.TabIndex = 28
        Me._Label6_10.Text = "موجودي"
        Me._Label6_10.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_Label6_11
        '
        Me._Label6_11.AutoSize = True
        Me._Label6_11.BackColor = System.Drawing.Color.Transparent
        Me._Label6_11.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label6_11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.SetIndex(Me._Label6_11, CType(11, Short))
        Me._Label6_11.Location = New System.Drawing.Point(248, 16)
        Me._Label6_11.Name = "_Label6_11"
        Me._Label6_11.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._Label6_11.Size = New System.Drawing.Size(85, 13)
        Me._Label6_11.TabIndex = 27
        Me._Label6_11.Text = "آخرين انبارگرداني"
        Me._Label6_11.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Text5
        '
        Me.Text5.AcceptsReturn = True
        Me.Text5.BackColor = System.Drawing.SystemColors.Window
        Me.Text5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Text5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text5.ForeColor = System.Drawing.Color.Red
        Me.Text5.Location = New System.Drawing.Point(392, 108)
        Me.Text5.MaxLength = 0
        Me.Text5.Name = "Text5"
        Me.Text5.ReadOnly = True
        Me.Text5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Text5.Size = New System.Drawing.Size(73, 21)
        Me.Text5.TabIndex = 17
        Me.Text5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Text7
        '
        Me.Text7.AcceptsReturn = True
        Me.Text7.BackColor = System.Drawing.SystemColors.Window
        Me.Text7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Text7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text7.ForeColor = System.Drawing.Color.Red
        Me.Text7.Location = New System.Drawing.Point(408, 84)
        Me.Text7.MaxLength = 0
        Me.Text7.Name = "Text7"
        Me.Text7.ReadOnly = True
        Me.Text7.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Text7.Size = New System.Drawing.Size(57, 21)
        Me.Text7.TabIndex = 15
        Me.Text7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Text3
        '
        Me.Text3.AcceptsReturn = True
        Me.Text3.BackColor = System.Drawing.SystemColors.Window
        Me.Text3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Text3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text3.ForeColor = System.Drawing.Color.Red
        Me.Text3.Location = New System.Drawing.Point(352, 60)
        Me.Text3.MaxLength = 0
        Me.Text3.Name = "Text3"
        Me.Text3.ReadOnly = True
        Me.Text3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Text3.Size = New System.Drawing.Size(113, 21)
        Me.Text3.TabIndex = 13
        Me.Text3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtCountUnit
        '
        Me.txtCountUnit.AcceptsReturn = True
        Me.txtCountUnit.BackColor = System.Drawing.SystemColors.Window
        Me.txtCountUnit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCountUnit.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCountUnit.ForeColor = System.Drawing.Color.Red
        Me.txtCountUnit.Location = New System.Drawing.Point(112, 16)
        Me.txtCountUnit.MaxLength = 0
        Me.txtCountUnit.Name = "txtCountUnit"
        Me.txtCountUnit.ReadOnly = True
        Me.txtCountUnit.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtCountUnit.Size = New System.Drawing.Size(57, 21)
        Me.txtCountUnit.TabIndex = 11
        Me.txtCountUnit.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtGoodName
        '
        Me.txtGoodName.AcceptsReturn = True
        Me.txtGoodName.BackColor = System.Drawing.SystemColors.Window
        Me.txtGoodName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtGoodName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtGoodName.ForeColor = System.Drawing.Color.Red
        Me.txtGoodName.Location = New System.Drawing.Point(222, 16)
        Me.txtGoodName.MaxLength = 0
        Me.txtGoodName.Name = "txtGoodName"
        Me.txtGoodName.ReadOnly = True
        Me.txtGoodName.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtGoodName.Size = New System.Drawing.Size(169, 21)
        Me.txtGoodName.TabIndex = 8
        Me.txtGoodName.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtGoodCode
        '
        Me.txtGoodCode.AcceptsReturn = True
        Me.txtGoodCode.BackColor = System.Drawing.SystemColors.Window
        Me.txtGoodCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtGoodCode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtGoodCode.ForeColor = System.Drawing.Color.Red
        Me.txtGoodCode.Location = New System.Drawing.Point(430, 16)
        Me.txtGoodCode.MaxLength = 0
        Me.txtGoodCode.Name = "txtGoodCode"
        Me.txtGoodCode.ReadOnly = True
        Me.txtGoodCode.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtGoodCode.Size = New System.Drawing.Size(73, 21)
        Me.txtGoodCode.TabIndex = 7
        Me.txtGoodCode.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(294, 84)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label10.Size = New System.Drawing.Size(103, 13)
        Me.Label10.TabIndex = 58
        Me.Label10.Text = "نقطه سفارش سوم :"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(128, 84)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label9.Size = New System.Drawing.Size(79, 13)
        Me.Label9.TabIndex = 56
        Me.Label9.Text = "مقدار سفارش :"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_Label6_12
        '
        Me._Label6_12.AutoSize = True
        Me._Label6_12.BackColor = System.Drawing.Color.Transparent
        Me._Label6_12.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label6_12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.SetIndex(Me._Label6_12, CType(12, Short))
        Me._Label6_12.Location = New System.Drawing.Point(72, 60)
        Me._Label6_12.Name = "_Label6_12"
        Me._Label6_12.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._Label6_12.Size = New System.Drawing.Size(72, 13)
        Me._Label6_12.TabIndex = 50
        Me._Label6_12.Text = "شماره قطعه :"
        Me._Label6_12.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_Label6_19
        '
        Me._Label6_19.AutoSize = True
        Me._Label6_19.BackColor = System.Drawing.Color.Transparent
        Me._Label6_19.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label6_19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.SetIndex(Me._Label6_19, CType(19, Short))
        Me._Label6_19.Location = New System.Drawing.Point(216, 132)
        Me._Label6_19.Name = "_Label6_19"
        Me._Label6_19.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._Label6_19.Size = New System.Drawing.Size(166, 13)
        Me._Label6_19.TabIndex = 48
        Me._Label6_19.Text = "جمع درخواست مصرف سال جاري :"
        Me._Label6_19.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_Label6_15
        '
        Me._Label6_15.AutoSize = True
        Me._Label6_15.BackColor = System.Drawing.Color.Transparent
        Me._Label6_15.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label6_15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.SetIndex(Me._Label6_15, CType(15, Short))
        Me._Label6_15.Location = New System.Drawing.Point(472, 132)
        Me._Label6_15.Name = "_Label6_15"
        Me._Label6_15.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._Label6_15.Size = New System.Drawing.Size(85, 13)
        Me._Label6_15.TabIndex = 46
        Me._Label6_15.Text = "مقدار مصرف باز :"
        Me._Label6_15.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_Label6_13
        '
        Me._Label6_13.AutoSize = True
        Me._Label6_13.BackColor = System.Drawing.Color.Transparent
        Me._Label6_13.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label6_13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.SetIndex(Me._Label6_13, CType(13, Short))
        Me._Label6_13.Location = New System.Drawing.Point(312, 60)
        Me._Label6_13.Name = "_Label6_13"
        Me._Label6_13.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._Label6_13.Size = New System.Drawing.Size(33, 13)
        Me._Label6_13.TabIndex = 44
        Me._Label6_13.Text = "گريد :"
        Me._Label6_13.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_Label6_14
        '
        Me._Label6_14.AutoSize = True
        Me._Label6_14.BackColor = System.Drawing.Color.Transparent
        Me._Label6_14.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label6_14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.SetIndex(Me._Label6_14, CType(14, Short))
        Me._Label6_14.Location = New System.Drawing.Point(79, 16)
        Me._Label6_14.Name = "_Label6_14"
        Me._Label6_14.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._Label6_14.Size = New System.Drawing.Size(30, 13)
        Me._Label6_14.TabIndex = 43
        Me._Label6_14.Text = "دين :"
        Me._Label6_14.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_Label6_18
        '
        Me._Label6_18.AutoSize = True
        Me._Label6_18.BackColor = System.Drawing.Color.Transparent
        Me._Label6_18.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label6_18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.SetIndex(Me._Label6_18, CType(18, Short))
        Me._Label6_18.Location = New System.Drawing.Point(224, 108)
        Me._Label6_18.Name = "_Label6_18"
        Me._Label6_18.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._Label6_18.Size = New System.Drawing.Size(157, 13)
        Me._Label6_18.TabIndex = 40
        Me._Label6_18.Text = "جمع درخواست خريد سال جاري :"
        Me._Label6_18.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_Label6_0
        '
        Me._Label6_0.AutoSize = True
        Me._Label6_0.BackColor = System.Drawing.Color.Transparent
        Me._Label6_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label6_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.SetIndex(Me._Label6_0, CType(0, Short))
        Me._Label6_0.Location = New System.Drawing.Point(200, 60)
        Me._Label6_0.Name = "_Label6_0"
        Me._Label6_0.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._Label6_0.Size = New System.Drawing.Size(35, 13)
        Me._Label6_0.TabIndex = 38
        Me._Label6_0.Text = "مارك :"
        Me._Label6_0.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_Label6_9
        '
        Me._Label6_9.AutoSize = True
        Me._Label6_9.BackColor = System.Drawing.Color.Transparent
        Me._Label6_9.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label6_9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.SetIndex(Me._Label6_9, CType(9, Short))
        Me._Label6_9.Location = New System.Drawing.Point(472, 108)
        Me._Label6_9.Name = "_Label6_9"
        Me._Label6_9.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._Label6_9.Size = New System.Drawing.Size(83, 13)
        Me._Label6_9.TabIndex = 18
        Me._Label6_9.Text = "درخواست خريد :"
        Me._Label6_9.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(472, 84)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label8.Size = New System.Drawing.Size(77, 13)
        Me.Label8.TabIndex = 16
        Me.Label8.Text = "نقطه سفارش :"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(472, 60)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label7.Size = New System.Drawing.Size(74, 13)
        Me.Label7.TabIndex = 14
        Me.Label7.Text = "محل استقرار :"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(176, 19)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label5.Size = New System.Drawing.Size(47, 13)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "واحدكالا:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(510, 16)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label4.Size = New System.Drawing.Size(43, 13)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "كد كالا :"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(392, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label3.Size = New System.Drawing.Size(37, 13)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "شرح :"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.Color.Transparent
        Me.Frame1.Controls.Add(Me.cmdSrch)
        Me.Frame1.Controls.Add(Me.txtName)
        Me.Frame1.Controls.Add(Me.txtCode)
        Me.Frame1.Controls.Add(Me.Label1)
        Me.Frame1.Controls.Add(Me.Label2)
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(4, 0)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Frame1.Size = New System.Drawing.Size(552, 57)
        Me.Frame1.TabIndex = 0
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "جستجو بر اساس"
        '
        'txtName
        '
        Me.txtName.AcceptsReturn = True
        Me.txtName.BackColor = System.Drawing.SystemColors.Window
        Me.txtName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtName.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtName.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtName.Location = New System.Drawing.Point(112, 21)
        Me.txtName.MaxLength = 0
        Me.txtName.Name = "txtName"
        Me.txtName.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtName.Size = New System.Drawing.Size(214, 22)
        Me.txtName.TabIndex = 2
        Me.txtName.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtCode
        '
        Me.txtCode.AcceptsReturn = True
        Me.txtCode.BackColor = System.Drawing.SystemColors.Window
        Me.txtCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCode.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtCode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCode.Location = New System.Drawing.Point(408, 21)
        Me.txtCode.MaxLength = 0
        Me.txtCode.Name = "txtCode"
        Me.txtCode.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtCode.Size = New System.Drawing.Size(89, 22)
        Me.txtCode.TabIndex = 1
        Me.txtCode.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(505, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label1.Size = New System.Drawing.Size(43, 16)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "كد كالا :"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(332, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label2.Size = New System.Drawing.Size(56, 16)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "شرح كالا :"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'adcRep
        '
        Me.adcRep.AddNewItem = Nothing
        Me.adcRep.AutoSize = False
        Me.adcRep.BindingSource = Me.adcRepSource
        Me.adcRep.CountItem = Me.BindingNavigatorCountItem
        Me.adcRep.CountItemFormat = "از {0}"
        Me.adcRep.DeleteItem = Nothing
        Me.adcRep.Dock = System.Windows.Forms.DockStyle.None
        Me.adcRep.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorMoveFirstItem, Me.BindingNavigatorMovePreviousItem, Me.BindingNavigatorSeparator, Me.BindingNavigatorPositionItem, Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator1, Me.BindingNavigatorMoveNextItem, Me.BindingNavigatorMoveLastItem, Me.BindingNavigatorSeparator2})
        Me.adcRep.Location = New System.Drawing.Point(4, 342)
        Me.adcRep.MoveFirstItem = Me.BindingNavigatorMoveFirstItem
        Me.adcRep.MoveLastItem = Me.BindingNavigatorMoveLastItem
        Me.adcRep.MoveNextItem = Me.BindingNavigatorMoveNextItem
        Me.adcRep.MovePreviousItem = Me.BindingNavigatorMovePreviousItem
        Me.adcRep.Name = "adcRep"
        Me.adcRep.PositionItem = Me.BindingNavigatorPositionItem
        Me.adcRep.Size = New System.Drawing.Size(552, 26)
        Me.adcRep.TabIndex = 7
        Me.adcRep.Text = "BindingNavigator1"
        '
        'BindingNavigatorCountItem
        '
        Me.BindingNavigatorCountItem.Name = "BindingNavigatorCountItem"
        Me.BindingNavigatorCountItem.Size = New System.Drawing.Size(32, 23)
        Me.BindingNavigatorCountItem.Text = "از {0}"
        Me.BindingNavigatorCountItem.ToolTipText = "Total number of items"
        '
        'BindingNavigatorMoveFirstItem
        '
        Me.BindingNavigatorMoveFirstItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveFirstItem.Image = CType(resources.GetObject("BindingNavigatorMoveFirstItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMoveFirstItem.Name = "BindingNavigatorMoveFirstItem"
        Me.BindingNavigatorMoveFirstItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveFirstItem.Size = New System.Drawing.Size(23, 23)
        Me.BindingNavigatorMoveFirstItem.Text = "Move first"
        '
        'BindingNavigatorMovePreviousItem
        '
        Me.BindingNavigatorMovePreviousItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMovePreviousItem.Image = CType(resources.GetObject("BindingNavigatorMovePreviousItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMovePreviousItem.Name = "BindingNavigatorMovePreviousItem"
        Me.BindingNavigatorMovePreviousItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMovePreviousItem.Size = New System.Drawing.Size(23, 23)
        Me.BindingNavigatorMovePreviousItem.Text = "Move previous"
        '
        'BindingNavigatorSeparator
        '
        Me.BindingNavigatorSeparator.Name = "BindingNavigatorSeparator"
        Me.BindingNavigatorSeparator.Size = New System.Drawing.Size(6, 26)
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
        Me.BindingNavigatorSeparator1.Size = New System.Drawing.Size(6, 26)
        '
        'BindingNavigatorMoveNextItem
        '
        Me.BindingNavigatorMoveNextItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveNextItem.Image = CType(resources.GetObject("BindingNavigatorMoveNextItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMoveNextItem.Name = "BindingNavigatorMoveNextItem"
        Me.BindingNavigatorMoveNextItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveNextItem.Size = New System.Drawing.Size(23, 23)
        Me.BindingNavigatorMoveNextItem.Text = "Move next"
        '
        'BindingNavigatorMoveLastItem
        '
        Me.BindingNavigatorMoveLastItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveLastItem.Image = CType(resources.GetObject("BindingNavigatorMoveLastItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMoveLastItem.Name = "BindingNavigatorMoveLastItem"
        Me.BindingNavigatorMoveLastItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveLastItem.Size = New System.Drawing.Size(23, 23)
        Me.BindingNavigatorMoveLastItem.Text = "Move last"
        '
        'BindingNavigatorSeparator2
        '
        Me.BindingNavigatorSeparator2.Name = "BindingNavigatorSeparator2"
        Me.BindingNavigatorSeparator2.Size = New System.Drawing.Size(6, 26)
        '
        'frmGoodStock
        '
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(560, 368)
        Me.Controls.Add(Me.adcRep)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.Frame1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmGoodStock"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "وضعيت كالا"
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        Me.Frame3.ResumeLayout(False)
        Me.Frame3.PerformLayout()
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.adcRepSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.adcRep, System.ComponentModel.ISupportInitialize).EndInit()
        Me.adcRep.ResumeLayout(False)
        Me.adcRep.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents adcRepSource As System.Windows.Forms.BindingSource
    Friend WithEvents adcRep As System.Windows.Forms.BindingNavigator
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BindingNavigatorMoveFirstItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMovePreviousItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorPositionItem As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents BindingNavigatorSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorMoveNextItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMoveLastItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator2 As System.Windows.Forms.ToolStripSeparator
#End Region
End Class
