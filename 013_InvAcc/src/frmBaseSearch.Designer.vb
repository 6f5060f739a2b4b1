<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBaseSearch
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

    Public WithEvents cmdCancel As System.Windows.Forms.Button
    Public WithEvents cmdOk As System.Windows.Forms.Button
    Public WithEvents Frame2 As DevExpress.XtraEditors.GroupControl
    Public WithEvents MidWay As System.Windows.Forms.TextBox
    Public WithEvents Command1 As System.Windows.Forms.Button
    Public WithEvents Description As System.Windows.Forms.TextBox
    Public WithEvents serialNo As System.Windows.Forms.TextBox
    Public WithEvents DetailDesc1 As System.Windows.Forms.TextBox
    Public WithEvents DetailCode1 As System.Windows.Forms.TextBox
    Public WithEvents cmdHelp1 As System.Windows.Forms.Button
    Public WithEvents txtBaseYear As System.Windows.Forms.TextBox
    Public WithEvents txtBaseNo As System.Windows.Forms.TextBox
    Public WithEvents DetailCode2 As System.Windows.Forms.TextBox
    Public WithEvents DetailDesc2 As System.Windows.Forms.TextBox
    Public WithEvents cmdHelp2 As System.Windows.Forms.Button
    Public WithEvents txtGoodCode As System.Windows.Forms.TextBox
    Public WithEvents cmdHelp3 As System.Windows.Forms.Button
    Public WithEvents txtGoodName As System.Windows.Forms.TextBox
    Public WithEvents chkFact As System.Windows.Forms.CheckBox
    Public WithEvents BaseDate1 As System.Windows.Forms.MaskedTextBox
    Public WithEvents BaseDate2 As System.Windows.Forms.MaskedTextBox
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents DetailName1 As System.Windows.Forms.Label
    Public WithEvents lblBaseName As System.Windows.Forms.Label
    Public WithEvents DetailName2 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Frame1 As DevExpress.XtraEditors.GroupControl
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Private components As System.ComponentModel.IContainer
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBaseSearch))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdOk = New System.Windows.Forms.Button()
        Me.Command1 = New System.Windows.Forms.Button()
        Me.cmdHelp1 = New System.Windows.Forms.Button()
        Me.cmdHelp2 = New System.Windows.Forms.Button()
        Me.cmdHelp3 = New System.Windows.Forms.Button()
        Me.Frame2 = New DevExpress.XtraEditors.GroupControl()
        Me.TxtMaxExpDays = New System.Windows.Forms.TextBox()
        Me.TxtMinExpDays = New System.Windows.Forms.TextBox()
        Me.ChkListAmount = New System.Windows.Forms.CheckedListBox()
        Me.MidWay = New System.Windows.Forms.TextBox()
        Me.Frame1 = New DevExpress.XtraEditors.GroupControl()
        Me.CmbInv = New System.Windows.Forms.ComboBox()
        Me.txtInvCode = New System.Windows.Forms.Label()
        Me.Description = New System.Windows.Forms.TextBox()
        Me.serialNo = New System.Windows.Forms.TextBox()
        Me.DetailDesc1 = New System.Windows.Forms.TextBox()
        Me.DetailCode1 = New System.Windows.Forms.TextBox()
        Me.txtBaseYear = New System.Windows.Forms.TextBox()
        Me.txtBaseNo = New System.Windows.Forms.TextBox()
        Me.DetailCode2 = New System.Windows.Forms.TextBox()
        Me.DetailDesc2 = New System.Windows.Forms.TextBox()
        Me.txtGoodCode = New System.Windows.Forms.TextBox()
        Me.txtGoodName = New System.Windows.Forms.TextBox()
        Me.chkFact = New System.Windows.Forms.CheckBox()
        Me.BaseDate1 = New System.Windows.Forms.MaskedTextBox()
        Me.BaseDate2 = New System.Windows.Forms.MaskedTextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.DetailName1 = New System.Windows.Forms.Label()
        Me.lblBaseName = New System.Windows.Forms.Label()
        Me.DetailName2 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.AdcHelpSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.adcHelp = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.BindingNavigatorMoveFirstItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMovePreviousItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorPositionItem = New System.Windows.Forms.ToolStripTextBox()
        Me.BindingNavigatorSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorMoveNextItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMoveLastItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.adcBaseType = New System.Windows.Forms.BindingSource(Me.components)
        Me.dgList = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        CType(Me.Frame2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame2.SuspendLayout()
        CType(Me.Frame1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame1.SuspendLayout()
        CType(Me.AdcHelpSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.adcHelp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.adcHelp.SuspendLayout()
        CType(Me.adcBaseType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel.Image = CType(resources.GetObject("cmdCancel.Image"), System.Drawing.Image)
        Me.cmdCancel.Location = New System.Drawing.Point(14, 19)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmdCancel.Size = New System.Drawing.Size(81, 27)
        Me.cmdCancel.TabIndex = 31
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
        Me.cmdOk.Location = New System.Drawing.Point(110, 19)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmdOk.Size = New System.Drawing.Size(81, 27)
        Me.cmdOk.TabIndex = 30
        Me.ToolTip1.SetToolTip(Me.cmdOk, "تاييد")
        Me.cmdOk.UseVisualStyleBackColor = False
        '
        'Command1
        '
        Me.Command1.BackColor = System.Drawing.SystemColors.Control
        Me.Command1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Command1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command1.Image = CType(resources.GetObject("Command1.Image"), System.Drawing.Image)
        Me.Command1.Location = New System.Drawing.Point(12, 110)
        Me.Command1.Name = "Command1"
        Me.Command1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Command1.Size = New System.Drawing.Size(67, 29)
        Me.Command1.TabIndex = 13
        Me.ToolTip1.SetToolTip(Me.Command1, "بازیابی")
        Me.Command1.UseVisualStyleBackColor = False
        '
        'cmdHelp1
        '
        Me.cmdHelp1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmdHelp1.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdHelp1.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdHelp1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdHelp1.Image = CType(resources.GetObject("cmdHelp1.Image"), System.Drawing.Image)
        Me.cmdHelp1.Location = New System.Drawing.Point(756, 112)
        Me.cmdHelp1.Name = "cmdHelp1"
        Me.cmdHelp1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdHelp1.Size = New System.Drawing.Size(26, 22)
        Me.cmdHelp1.TabIndex = 19
        Me.ToolTip1.SetToolTip(Me.cmdHelp1, "جستجوی تفضیل 1")
        Me.cmdHelp1.UseVisualStyleBackColor = False
        Me.cmdHelp1.Visible = False
        '
        'cmdHelp2
        '
        Me.cmdHelp2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmdHelp2.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdHelp2.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdHelp2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdHelp2.Image = CType(resources.GetObject("cmdHelp2.Image"), System.Drawing.Image)
        Me.cmdHelp2.Location = New System.Drawing.Point(756, 138)
        Me.cmdHelp2.Name = "cmdHelp2"
        Me.cmdHelp2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdHelp2.Size = New System.Drawing.Size(26, 22)
        Me.cmdHelp2.TabIndex = 18
        Me.ToolTip1.SetToolTip(Me.cmdHelp2, "جستجوی تفضیل 2")
        Me.cmdHelp2.UseVisualStyleBackColor = False
        Me.cmdHelp2.Visible = False
        '
        'cmdHelp3
        '
        Me.cmdHelp3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmdHelp3.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdHelp3.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdHelp3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdHelp3.Image = CType(resources.GetObject("cmdHelp3.Image"), System.Drawing.Image)
        Me.cmdHelp3.Location = New System.Drawing.Point(291, 83)
        Me.cmdHelp3.Name = "cmdHelp3"
        Me.cmdHelp3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdHelp3.Size = New System.Drawing.Size(26, 22)
        Me.cmdHelp3.TabIndex = 17
        Me.ToolTip1.SetToolTip(Me.cmdHelp3, "جستجوی کالا")
        Me.cmdHelp3.UseVisualStyleBackColor = False
        Me.cmdHelp3.Visible = False
        '
        'Frame2
        '
        Me.Frame2.Appearance.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Appearance.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Appearance.Options.UseBackColor = True
        Me.Frame2.Appearance.Options.UseForeColor = True
        Me.Frame2.Controls.Add(Me.cmdCancel)
        Me.Frame2.Controls.Add(Me.TxtMaxExpDays)
        Me.Frame2.Controls.Add(Me.cmdOk)
        Me.Frame2.Controls.Add(Me.TxtMinExpDays)
        Me.Frame2.Controls.Add(Me.ChkListAmount)
        Me.Frame2.Location = New System.Drawing.Point(4, 488)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Frame2.ShowCaption = False
        Me.Frame2.Size = New System.Drawing.Size(792, 60)
        Me.Frame2.TabIndex = 29
        '
        'TxtMaxExpDays
        '
        Me.TxtMaxExpDays.AcceptsReturn = True
        Me.TxtMaxExpDays.BackColor = System.Drawing.Color.Ivory
        Me.TxtMaxExpDays.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtMaxExpDays.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtMaxExpDays.Font = New System.Drawing.Font("Tahoma", 7.875!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TxtMaxExpDays.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtMaxExpDays.Location = New System.Drawing.Point(346, 19)
        Me.TxtMaxExpDays.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.TxtMaxExpDays.MaxLength = 6
        Me.TxtMaxExpDays.Name = "TxtMaxExpDays"
        Me.TxtMaxExpDays.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtMaxExpDays.Size = New System.Drawing.Size(84, 20)
        Me.TxtMaxExpDays.TabIndex = 52
        '
        'TxtMinExpDays
        '
        Me.TxtMinExpDays.AcceptsReturn = True
        Me.TxtMinExpDays.BackColor = System.Drawing.Color.Ivory
        Me.TxtMinExpDays.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtMinExpDays.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtMinExpDays.Font = New System.Drawing.Font("Tahoma", 7.875!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TxtMinExpDays.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtMinExpDays.Location = New System.Drawing.Point(484, 20)
        Me.TxtMinExpDays.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.TxtMinExpDays.MaxLength = 6
        Me.TxtMinExpDays.Name = "TxtMinExpDays"
        Me.TxtMinExpDays.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtMinExpDays.Size = New System.Drawing.Size(84, 20)
        Me.TxtMinExpDays.TabIndex = 51
        '
        'ChkListAmount
        '
        Me.ChkListAmount.BackColor = System.Drawing.Color.Ivory
        Me.ChkListAmount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ChkListAmount.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.ChkListAmount.Items.AddRange(New Object() {" مقدار باقیمانده", "مانده بر اساس موجودی و انقضا روز بین"})
        Me.ChkListAmount.Location = New System.Drawing.Point(307, 5)
        Me.ChkListAmount.Name = "ChkListAmount"
        Me.ChkListAmount.Size = New System.Drawing.Size(477, 50)
        Me.ChkListAmount.TabIndex = 50
        '
        'MidWay
        '
        Me.MidWay.AcceptsReturn = True
        Me.MidWay.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.MidWay.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.MidWay.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.MidWay.ForeColor = System.Drawing.SystemColors.WindowText
        Me.MidWay.Location = New System.Drawing.Point(190, 249)
        Me.MidWay.MaxLength = 0
        Me.MidWay.Name = "MidWay"
        Me.MidWay.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.MidWay.Size = New System.Drawing.Size(5, 15)
        Me.MidWay.TabIndex = 15
        Me.MidWay.TabStop = False
        '
        'Frame1
        '
        Me.Frame1.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Frame1.Appearance.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Appearance.Options.UseBackColor = True
        Me.Frame1.Appearance.Options.UseForeColor = True
        Me.Frame1.Controls.Add(Me.CmbInv)
        Me.Frame1.Controls.Add(Me.txtInvCode)
        Me.Frame1.Controls.Add(Me.Command1)
        Me.Frame1.Controls.Add(Me.Description)
        Me.Frame1.Controls.Add(Me.serialNo)
        Me.Frame1.Controls.Add(Me.DetailDesc1)
        Me.Frame1.Controls.Add(Me.DetailCode1)
        Me.Frame1.Controls.Add(Me.cmdHelp1)
        Me.Frame1.Controls.Add(Me.txtBaseYear)
        Me.Frame1.Controls.Add(Me.txtBaseNo)
        Me.Frame1.Controls.Add(Me.DetailCode2)
        Me.Frame1.Controls.Add(Me.DetailDesc2)
        Me.Frame1.Controls.Add(Me.cmdHelp2)
        Me.Frame1.Controls.Add(Me.txtGoodCode)
        Me.Frame1.Controls.Add(Me.cmdHelp3)
        Me.Frame1.Controls.Add(Me.txtGoodName)
        Me.Frame1.Controls.Add(Me.chkFact)
        Me.Frame1.Controls.Add(Me.BaseDate1)
        Me.Frame1.Controls.Add(Me.BaseDate2)
        Me.Frame1.Controls.Add(Me.Label1)
        Me.Frame1.Controls.Add(Me.Label2)
        Me.Frame1.Controls.Add(Me.Label3)
        Me.Frame1.Controls.Add(Me.Label4)
        Me.Frame1.Controls.Add(Me.DetailName1)
        Me.Frame1.Controls.Add(Me.lblBaseName)
        Me.Frame1.Controls.Add(Me.DetailName2)
        Me.Frame1.Controls.Add(Me.Label5)
        Me.Frame1.Location = New System.Drawing.Point(4, -2)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Frame1.Size = New System.Drawing.Size(792, 177)
        Me.Frame1.TabIndex = 16
        '
        'CmbInv
        '
        Me.CmbInv.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmbInv.BackColor = System.Drawing.Color.Ivory
        Me.CmbInv.DisplayMember = "InvName"
        Me.CmbInv.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmbInv.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CmbInv.FormattingEnabled = True
        Me.CmbInv.Location = New System.Drawing.Point(366, 30)
        Me.CmbInv.Margin = New System.Windows.Forms.Padding(2)
        Me.CmbInv.Name = "CmbInv"
        Me.CmbInv.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CmbInv.Size = New System.Drawing.Size(303, 21)
        Me.CmbInv.TabIndex = 29
        Me.CmbInv.ValueMember = "InvCode"
        '
        'txtInvCode
        '
        Me.txtInvCode.BackColor = System.Drawing.Color.Transparent
        Me.txtInvCode.Cursor = System.Windows.Forms.Cursors.Default
        Me.txtInvCode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtInvCode.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtInvCode.Location = New System.Drawing.Point(675, 33)
        Me.txtInvCode.Name = "txtInvCode"
        Me.txtInvCode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtInvCode.Size = New System.Drawing.Size(75, 17)
        Me.txtInvCode.TabIndex = 28
        Me.txtInvCode.Text = ": انبار"
        '
        'Description
        '
        Me.Description.AcceptsReturn = True
        Me.Description.BackColor = System.Drawing.Color.Ivory
        Me.Description.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Description.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Description.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Description.Location = New System.Drawing.Point(321, 86)
        Me.Description.MaxLength = 30
        Me.Description.Name = "Description"
        Me.Description.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Description.Size = New System.Drawing.Size(348, 21)
        Me.Description.TabIndex = 3
        Me.Description.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'serialNo
        '
        Me.serialNo.AcceptsReturn = True
        Me.serialNo.BackColor = System.Drawing.Color.Ivory
        Me.serialNo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.serialNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.serialNo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.serialNo.Location = New System.Drawing.Point(366, 59)
        Me.serialNo.MaxLength = 20
        Me.serialNo.Name = "serialNo"
        Me.serialNo.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.serialNo.Size = New System.Drawing.Size(303, 21)
        Me.serialNo.TabIndex = 0
        Me.serialNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'DetailDesc1
        '
        Me.DetailDesc1.AcceptsReturn = True
        Me.DetailDesc1.BackColor = System.Drawing.SystemColors.Control
        Me.DetailDesc1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DetailDesc1.Enabled = False
        Me.DetailDesc1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.DetailDesc1.ForeColor = System.Drawing.Color.Black
        Me.DetailDesc1.Location = New System.Drawing.Point(321, 112)
        Me.DetailDesc1.MaxLength = 0
        Me.DetailDesc1.Name = "DetailDesc1"
        Me.DetailDesc1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DetailDesc1.Size = New System.Drawing.Size(260, 21)
        Me.DetailDesc1.TabIndex = 7
        Me.DetailDesc1.TabStop = False
        Me.DetailDesc1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'DetailCode1
        '
        Me.DetailCode1.AcceptsReturn = True
        Me.DetailCode1.BackColor = System.Drawing.Color.Ivory
        Me.DetailCode1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DetailCode1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.DetailCode1.ForeColor = System.Drawing.Color.Black
        Me.DetailCode1.Location = New System.Drawing.Point(582, 112)
        Me.DetailCode1.MaxLength = 8
        Me.DetailCode1.Name = "DetailCode1"
        Me.DetailCode1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.DetailCode1.Size = New System.Drawing.Size(88, 21)
        Me.DetailCode1.TabIndex = 6
        '
        'txtBaseYear
        '
        Me.txtBaseYear.AcceptsReturn = True
        Me.txtBaseYear.BackColor = System.Drawing.Color.Ivory
        Me.txtBaseYear.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBaseYear.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtBaseYear.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtBaseYear.Location = New System.Drawing.Point(146, 58)
        Me.txtBaseYear.MaxLength = 4
        Me.txtBaseYear.Name = "txtBaseYear"
        Me.txtBaseYear.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtBaseYear.Size = New System.Drawing.Size(35, 21)
        Me.txtBaseYear.TabIndex = 5
        '
        'txtBaseNo
        '
        Me.txtBaseNo.AcceptsReturn = True
        Me.txtBaseNo.BackColor = System.Drawing.Color.Ivory
        Me.txtBaseNo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBaseNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtBaseNo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtBaseNo.Location = New System.Drawing.Point(182, 58)
        Me.txtBaseNo.MaxLength = 6
        Me.txtBaseNo.Name = "txtBaseNo"
        Me.txtBaseNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtBaseNo.Size = New System.Drawing.Size(54, 21)
        Me.txtBaseNo.TabIndex = 4
        '
        'DetailCode2
        '
        Me.DetailCode2.AcceptsReturn = True
        Me.DetailCode2.BackColor = System.Drawing.Color.Ivory
        Me.DetailCode2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DetailCode2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.DetailCode2.ForeColor = System.Drawing.Color.Black
        Me.DetailCode2.Location = New System.Drawing.Point(582, 139)
        Me.DetailCode2.MaxLength = 8
        Me.DetailCode2.Name = "DetailCode2"
        Me.DetailCode2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.DetailCode2.Size = New System.Drawing.Size(88, 21)
        Me.DetailCode2.TabIndex = 10
        '
        'DetailDesc2
        '
        Me.DetailDesc2.AcceptsReturn = True
        Me.DetailDesc2.BackColor = System.Drawing.SystemColors.Control
        Me.DetailDesc2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DetailDesc2.Enabled = False
        Me.DetailDesc2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.DetailDesc2.ForeColor = System.Drawing.Color.Black
        Me.DetailDesc2.Location = New System.Drawing.Point(321, 139)
        Me.DetailDesc2.MaxLength = 0
        Me.DetailDesc2.Name = "DetailDesc2"
        Me.DetailDesc2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DetailDesc2.Size = New System.Drawing.Size(260, 21)
        Me.DetailDesc2.TabIndex = 11
        Me.DetailDesc2.TabStop = False
        Me.DetailDesc2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtGoodCode
        '
        Me.txtGoodCode.AcceptsReturn = True
        Me.txtGoodCode.BackColor = System.Drawing.Color.Ivory
        Me.txtGoodCode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtGoodCode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtGoodCode.ForeColor = System.Drawing.Color.Black
        Me.txtGoodCode.Location = New System.Drawing.Point(146, 86)
        Me.txtGoodCode.MaxLength = 20
        Me.txtGoodCode.Name = "txtGoodCode"
        Me.txtGoodCode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtGoodCode.Size = New System.Drawing.Size(90, 21)
        Me.txtGoodCode.TabIndex = 8
        '
        'txtGoodName
        '
        Me.txtGoodName.AcceptsReturn = True
        Me.txtGoodName.BackColor = System.Drawing.Color.Ivory
        Me.txtGoodName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtGoodName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtGoodName.ForeColor = System.Drawing.Color.Black
        Me.txtGoodName.Location = New System.Drawing.Point(14, 86)
        Me.txtGoodName.MaxLength = 6
        Me.txtGoodName.Name = "txtGoodName"
        Me.txtGoodName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtGoodName.Size = New System.Drawing.Size(132, 21)
        Me.txtGoodName.TabIndex = 9
        Me.txtGoodName.TabStop = False
        '
        'chkFact
        '
        Me.chkFact.AutoSize = True
        Me.chkFact.BackColor = System.Drawing.Color.Transparent
        Me.chkFact.Checked = True
        Me.chkFact.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkFact.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkFact.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.chkFact.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkFact.Location = New System.Drawing.Point(156, 116)
        Me.chkFact.Name = "chkFact"
        Me.chkFact.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkFact.Size = New System.Drawing.Size(81, 17)
        Me.chkFact.TabIndex = 12
        Me.chkFact.Text = "فاكتور نشده"
        Me.chkFact.UseVisualStyleBackColor = False
        Me.chkFact.Visible = False
        '
        'BaseDate1
        '
        Me.BaseDate1.AllowPromptAsInput = False
        Me.BaseDate1.BackColor = System.Drawing.Color.Ivory
        Me.BaseDate1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.BaseDate1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.BaseDate1.Location = New System.Drawing.Point(146, 30)
        Me.BaseDate1.Mask = "####/##/##"
        Me.BaseDate1.Name = "BaseDate1"
        Me.BaseDate1.Size = New System.Drawing.Size(89, 21)
        Me.BaseDate1.TabIndex = 1
        '
        'BaseDate2
        '
        Me.BaseDate2.AllowPromptAsInput = False
        Me.BaseDate2.BackColor = System.Drawing.Color.Ivory
        Me.BaseDate2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.BaseDate2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.BaseDate2.Location = New System.Drawing.Point(14, 30)
        Me.BaseDate2.Mask = "####/##/##"
        Me.BaseDate2.Name = "BaseDate2"
        Me.BaseDate2.Size = New System.Drawing.Size(89, 21)
        Me.BaseDate2.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(242, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(75, 13)
        Me.Label1.TabIndex = 27
        Me.Label1.Text = ": محدوده تاريخ "
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(675, 61)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(73, 13)
        Me.Label2.TabIndex = 26
        Me.Label2.Text = ": سريال چاپي "
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(675, 88)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(57, 13)
        Me.Label3.TabIndex = 25
        Me.Label3.Text = ": توضيحات "
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(111, 32)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(23, 13)
        Me.Label4.TabIndex = 24
        Me.Label4.Text = ": تا "
        '
        'DetailName1
        '
        Me.DetailName1.BackColor = System.Drawing.Color.Transparent
        Me.DetailName1.Cursor = System.Windows.Forms.Cursors.Default
        Me.DetailName1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.DetailName1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.DetailName1.Location = New System.Drawing.Point(676, 117)
        Me.DetailName1.Name = "DetailName1"
        Me.DetailName1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DetailName1.Size = New System.Drawing.Size(75, 17)
        Me.DetailName1.TabIndex = 23
        Me.DetailName1.Text = ": تفصيل"
        '
        'lblBaseName
        '
        Me.lblBaseName.BackColor = System.Drawing.Color.Transparent
        Me.lblBaseName.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBaseName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblBaseName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBaseName.Location = New System.Drawing.Point(244, 62)
        Me.lblBaseName.Name = "lblBaseName"
        Me.lblBaseName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBaseName.Size = New System.Drawing.Size(54, 17)
        Me.lblBaseName.TabIndex = 22
        Me.lblBaseName.Text = ": مبنا "
        '
        'DetailName2
        '
        Me.DetailName2.BackColor = System.Drawing.Color.Transparent
        Me.DetailName2.Cursor = System.Windows.Forms.Cursors.Default
        Me.DetailName2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.DetailName2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.DetailName2.Location = New System.Drawing.Point(676, 142)
        Me.DetailName2.Name = "DetailName2"
        Me.DetailName2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DetailName2.Size = New System.Drawing.Size(75, 17)
        Me.DetailName2.TabIndex = 21
        Me.DetailName2.Text = ": تفصيل"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(244, 88)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(29, 13)
        Me.Label5.TabIndex = 20
        Me.Label5.Text = ": كالا"
        '
        'adcHelp
        '
        Me.adcHelp.AddNewItem = Nothing
        Me.adcHelp.AllowItemReorder = True
        Me.adcHelp.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.adcHelp.AutoSize = False
        Me.adcHelp.CountItem = Me.BindingNavigatorCountItem
        Me.adcHelp.DeleteItem = Nothing
        Me.adcHelp.Dock = System.Windows.Forms.DockStyle.None
        Me.adcHelp.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.adcHelp.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorMoveFirstItem, Me.BindingNavigatorMovePreviousItem, Me.BindingNavigatorSeparator, Me.BindingNavigatorPositionItem, Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator1, Me.BindingNavigatorMoveNextItem, Me.BindingNavigatorMoveLastItem, Me.BindingNavigatorSeparator2})
        Me.adcHelp.Location = New System.Drawing.Point(4, 454)
        Me.adcHelp.MoveFirstItem = Me.BindingNavigatorMoveFirstItem
        Me.adcHelp.MoveLastItem = Me.BindingNavigatorMoveLastItem
        Me.adcHelp.MoveNextItem = Me.BindingNavigatorMoveNextItem
        Me.adcHelp.MovePreviousItem = Me.BindingNavigatorMovePreviousItem
        Me.adcHelp.Name = "adcHelp"
        Me.adcHelp.Padding = New System.Windows.Forms.Padding(0)
        Me.adcHelp.PositionItem = Me.BindingNavigatorPositionItem
        Me.adcHelp.Size = New System.Drawing.Size(792, 31)
        Me.adcHelp.Stretch = True
        Me.adcHelp.TabIndex = 33
        Me.adcHelp.Text = "BindingNavigator1"
        '
        'BindingNavigatorCountItem
        '
        Me.BindingNavigatorCountItem.Name = "BindingNavigatorCountItem"
        Me.BindingNavigatorCountItem.Size = New System.Drawing.Size(35, 28)
        Me.BindingNavigatorCountItem.Text = "of {0}"
        Me.BindingNavigatorCountItem.ToolTipText = "Total number of items"
        '
        'BindingNavigatorMoveFirstItem
        '
        Me.BindingNavigatorMoveFirstItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveFirstItem.Image = CType(resources.GetObject("BindingNavigatorMoveFirstItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMoveFirstItem.Name = "BindingNavigatorMoveFirstItem"
        Me.BindingNavigatorMoveFirstItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveFirstItem.Size = New System.Drawing.Size(36, 28)
        Me.BindingNavigatorMoveFirstItem.Text = "Move first"
        '
        'BindingNavigatorMovePreviousItem
        '
        Me.BindingNavigatorMovePreviousItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMovePreviousItem.Image = CType(resources.GetObject("BindingNavigatorMovePreviousItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMovePreviousItem.Name = "BindingNavigatorMovePreviousItem"
        Me.BindingNavigatorMovePreviousItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMovePreviousItem.Size = New System.Drawing.Size(36, 28)
        Me.BindingNavigatorMovePreviousItem.Text = "Move previous"
        '
        'BindingNavigatorSeparator
        '
        Me.BindingNavigatorSeparator.Name = "BindingNavigatorSeparator"
        Me.BindingNavigatorSeparator.Size = New System.Drawing.Size(6, 31)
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
        Me.BindingNavigatorSeparator1.Size = New System.Drawing.Size(6, 31)
        '
        'BindingNavigatorMoveNextItem
        '
        Me.BindingNavigatorMoveNextItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveNextItem.Image = CType(resources.GetObject("BindingNavigatorMoveNextItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMoveNextItem.Name = "BindingNavigatorMoveNextItem"
        Me.BindingNavigatorMoveNextItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveNextItem.Size = New System.Drawing.Size(36, 28)
        Me.BindingNavigatorMoveNextItem.Text = "Move next"
        '
        'BindingNavigatorMoveLastItem
        '
        Me.BindingNavigatorMoveLastItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveLastItem.Image = CType(resources.GetObject("BindingNavigatorMoveLastItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMoveLastItem.Name = "BindingNavigatorMoveLastItem"
        Me.BindingNavigatorMoveLastItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveLastItem.Size = New System.Drawing.Size(36, 28)
        Me.BindingNavigatorMoveLastItem.Text = "Move last"
        '
        'BindingNavigatorSeparator2
        '
        Me.BindingNavigatorSeparator2.Name = "BindingNavigatorSeparator2"
        Me.BindingNavigatorSeparator2.Size = New System.Drawing.Size(6, 31)
        '
        'dgList
        '
        Me.dgList.AutoGenerateColumns = False
        Me.dgList.BorderStyle = CType(4, C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum)
        Me.dgList.Cols = 24
        Me.dgList.ColumnInfo = resources.GetString("dgList.ColumnInfo")
        Me.dgList.DataSource = Me.AdcHelpSource
        Me.dgList.Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDKbdMouse
        Me.dgList.ExplorerBar = C1.Win.C1FlexGrid.Classic.ExplorerBarSettings.flexExSortShow
        Me.dgList.ExtendLastCol = True
        Me.dgList.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.dgList.GridColorFixed = System.Drawing.SystemColors.ControlDark
        Me.dgList.Location = New System.Drawing.Point(-4, 181)
        Me.dgList.Name = "dgList"
        Me.dgList.NodeClosedPicture = Nothing
        Me.dgList.NodeOpenPicture = Nothing
        Me.dgList.OutlineCol = -1
        Me.dgList.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.dgList.Rows = 1
        Me.dgList.Size = New System.Drawing.Size(792, 270)
        Me.dgList.StyleInfo = resources.GetString("dgList.StyleInfo")
        Me.dgList.TabIndex = 53
        Me.dgList.TreeColor = System.Drawing.Color.DarkGray
        Me.dgList.VisualStyle = CType(6, C1.Win.C1FlexGrid.VisualStyle)
        '
        'frmBaseSearch
        '
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 547)
        Me.ControlBox = False
        Me.Controls.Add(Me.dgList)
        Me.Controls.Add(Me.adcHelp)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.MidWay)
        Me.Controls.Add(Me.Frame1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(133, 108)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmBaseSearch"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "جستجو روي مبنا"
        CType(Me.Frame2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        CType(Me.Frame1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        CType(Me.AdcHelpSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.adcHelp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.adcHelp.ResumeLayout(False)
        Me.adcHelp.PerformLayout()
        CType(Me.adcBaseType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents AdcHelpSource As System.Windows.Forms.BindingSource
    Friend WithEvents adcHelp As System.Windows.Forms.BindingNavigator
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BindingNavigatorMoveFirstItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMovePreviousItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorPositionItem As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents BindingNavigatorSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorMoveNextItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMoveLastItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents adcBaseType As System.Windows.Forms.BindingSource
    Public WithEvents TxtMaxExpDays As System.Windows.Forms.TextBox
    Public WithEvents TxtMinExpDays As System.Windows.Forms.TextBox
    Friend WithEvents ChkListAmount As System.Windows.Forms.CheckedListBox
    Friend WithEvents dgList As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
    Friend WithEvents CmbInv As System.Windows.Forms.ComboBox
    Public WithEvents txtInvCode As System.Windows.Forms.Label
End Class
