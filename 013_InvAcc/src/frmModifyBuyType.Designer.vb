<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmModifyBuyType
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
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	Public WithEvents cmdExit As System.Windows.Forms.Button
	Public WithEvents cmdOk As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmModifyBuyType))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdExit = New System.Windows.Forms.Button()
        Me.cmdOk = New System.Windows.Forms.Button()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.ToggleSwitch1 = New DevExpress.XtraEditors.ToggleSwitch()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TxtBatchYear = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TxtBatchNo = New System.Windows.Forms.TextBox()
        Me.TxtGoodName = New System.Windows.Forms.TextBox()
        Me.TxtGoodCode = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.DetailAccDesc = New System.Windows.Forms.TextBox()
        Me.DetailAccCode = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.chkManualDocs = New System.Windows.Forms.CheckBox()
        Me.TxtRDNo = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.RadLock = New DevExpress.XtraEditors.RadioGroup()
        Me.mseFromDate = New System.Windows.Forms.MaskedTextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.mseToDate = New System.Windows.Forms.MaskedTextBox()
        Me.SkinlblToDate = New System.Windows.Forms.Label()
        Me.CmbType = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.Frame1.SuspendLayout()
        CType(Me.ToggleSwitch1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLock.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdExit
        '
        Me.cmdExit.BackColor = System.Drawing.SystemColors.Control
        Me.cmdExit.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdExit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdExit.Image = CType(resources.GetObject("cmdExit.Image"), System.Drawing.Image)
        Me.cmdExit.Location = New System.Drawing.Point(6, 231)
        Me.cmdExit.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmdExit.Size = New System.Drawing.Size(46, 35)
        Me.cmdExit.TabIndex = 1
        Me.cmdExit.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.cmdExit, "خروج")
        Me.cmdExit.UseVisualStyleBackColor = False
        '
        'cmdOk
        '
        Me.cmdOk.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOk.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOk.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOk.Image = CType(resources.GetObject("cmdOk.Image"), System.Drawing.Image)
        Me.cmdOk.Location = New System.Drawing.Point(56, 231)
        Me.cmdOk.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmdOk.Size = New System.Drawing.Size(46, 35)
        Me.cmdOk.TabIndex = 0
        Me.cmdOk.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.cmdOk, "صدور")
        Me.cmdOk.UseVisualStyleBackColor = False
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.ToggleSwitch1)
        Me.Frame1.Controls.Add(Me.Label11)
        Me.Frame1.Controls.Add(Me.TxtBatchYear)
        Me.Frame1.Controls.Add(Me.Label10)
        Me.Frame1.Controls.Add(Me.TxtBatchNo)
        Me.Frame1.Controls.Add(Me.TxtGoodName)
        Me.Frame1.Controls.Add(Me.TxtGoodCode)
        Me.Frame1.Controls.Add(Me.Label9)
        Me.Frame1.Controls.Add(Me.DetailAccDesc)
        Me.Frame1.Controls.Add(Me.DetailAccCode)
        Me.Frame1.Controls.Add(Me.Label7)
        Me.Frame1.Controls.Add(Me.chkManualDocs)
        Me.Frame1.Controls.Add(Me.TxtRDNo)
        Me.Frame1.Controls.Add(Me.cmdExit)
        Me.Frame1.Controls.Add(Me.Label4)
        Me.Frame1.Controls.Add(Me.cmdOk)
        Me.Frame1.Controls.Add(Me.RadLock)
        Me.Frame1.Controls.Add(Me.mseFromDate)
        Me.Frame1.Controls.Add(Me.Label1)
        Me.Frame1.Controls.Add(Me.mseToDate)
        Me.Frame1.Controls.Add(Me.SkinlblToDate)
        Me.Frame1.Controls.Add(Me.CmbType)
        Me.Frame1.Controls.Add(Me.Label2)
        Me.Frame1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(0, 0)
        Me.Frame1.Margin = New System.Windows.Forms.Padding(2)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Padding = New System.Windows.Forms.Padding(2)
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Frame1.Size = New System.Drawing.Size(676, 285)
        Me.Frame1.TabIndex = 2
        Me.Frame1.TabStop = False
        '
        'ToggleSwitch1
        '
        Me.ToggleSwitch1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ToggleSwitch1.AutoSizeInLayoutControl = True
        Me.ToggleSwitch1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ToggleSwitch1.Location = New System.Drawing.Point(540, 244)
        Me.ToggleSwitch1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.ToggleSwitch1.Name = "ToggleSwitch1"
        Me.ToggleSwitch1.Properties.Appearance.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ToggleSwitch1.Properties.Appearance.Options.UseFont = True
        Me.ToggleSwitch1.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.ToggleSwitch1.Properties.OffText = "   توضیحات"
        Me.ToggleSwitch1.Properties.OnText = "   بستن"
        Me.ToggleSwitch1.Size = New System.Drawing.Size(133, 25)
        Me.ToggleSwitch1.TabIndex = 35
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(57, 180)
        Me.Label11.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(26, 11)
        Me.Label11.TabIndex = 34
        Me.Label11.Text = ":سال"
        '
        'TxtBatchYear
        '
        Me.TxtBatchYear.Location = New System.Drawing.Point(12, 174)
        Me.TxtBatchYear.Margin = New System.Windows.Forms.Padding(2)
        Me.TxtBatchYear.Name = "TxtBatchYear"
        Me.TxtBatchYear.Size = New System.Drawing.Size(40, 21)
        Me.TxtBatchYear.TabIndex = 33
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(145, 180)
        Me.Label10.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(29, 11)
        Me.Label10.TabIndex = 32
        Me.Label10.Text = ":سری"
        '
        'TxtBatchNo
        '
        Me.TxtBatchNo.Location = New System.Drawing.Point(86, 174)
        Me.TxtBatchNo.Margin = New System.Windows.Forms.Padding(2)
        Me.TxtBatchNo.Name = "TxtBatchNo"
        Me.TxtBatchNo.Size = New System.Drawing.Size(56, 21)
        Me.TxtBatchNo.TabIndex = 31
        '
        'TxtGoodName
        '
        Me.TxtGoodName.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.TxtGoodName.Enabled = False
        Me.TxtGoodName.Location = New System.Drawing.Point(175, 174)
        Me.TxtGoodName.Margin = New System.Windows.Forms.Padding(2)
        Me.TxtGoodName.Name = "TxtGoodName"
        Me.TxtGoodName.Size = New System.Drawing.Size(134, 21)
        Me.TxtGoodName.TabIndex = 30
        '
        'TxtGoodCode
        '
        Me.TxtGoodCode.Location = New System.Drawing.Point(308, 174)
        Me.TxtGoodCode.Margin = New System.Windows.Forms.Padding(2)
        Me.TxtGoodCode.Name = "TxtGoodCode"
        Me.TxtGoodCode.Size = New System.Drawing.Size(81, 21)
        Me.TxtGoodCode.TabIndex = 29
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(389, 177)
        Me.Label9.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(29, 13)
        Me.Label9.TabIndex = 28
        Me.Label9.Text = ":کالا "
        '
        'DetailAccDesc
        '
        Me.DetailAccDesc.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.DetailAccDesc.Enabled = False
        Me.DetailAccDesc.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.DetailAccDesc.Location = New System.Drawing.Point(4, 47)
        Me.DetailAccDesc.Name = "DetailAccDesc"
        Me.DetailAccDesc.Size = New System.Drawing.Size(354, 22)
        Me.DetailAccDesc.TabIndex = 27
        '
        'DetailAccCode
        '
        Me.DetailAccCode.AcceptsReturn = True
        Me.DetailAccCode.BackColor = System.Drawing.SystemColors.Window
        Me.DetailAccCode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DetailAccCode.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.DetailAccCode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DetailAccCode.Location = New System.Drawing.Point(357, 47)
        Me.DetailAccCode.MaxLength = 8
        Me.DetailAccCode.Name = "DetailAccCode"
        Me.DetailAccCode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DetailAccCode.Size = New System.Drawing.Size(113, 22)
        Me.DetailAccCode.TabIndex = 26
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(475, 51)
        Me.Label7.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(185, 13)
        Me.Label7.TabIndex = 25
        Me.Label7.Text = " :کد تفصیل تامین کننده یا فروشنده "
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'chkManualDocs
        '
        Me.chkManualDocs.AutoSize = True
        Me.chkManualDocs.Location = New System.Drawing.Point(446, 211)
        Me.chkManualDocs.Margin = New System.Windows.Forms.Padding(2)
        Me.chkManualDocs.Name = "chkManualDocs"
        Me.chkManualDocs.Size = New System.Drawing.Size(214, 17)
        Me.chkManualDocs.TabIndex = 3
        Me.chkManualDocs.Text = "اسناد حسابداری دستی هم اصلاح شوند"
        Me.chkManualDocs.UseVisualStyleBackColor = True
        '
        'TxtRDNo
        '
        Me.TxtRDNo.Location = New System.Drawing.Point(240, 144)
        Me.TxtRDNo.Margin = New System.Windows.Forms.Padding(2)
        Me.TxtRDNo.Name = "TxtRDNo"
        Me.TxtRDNo.Size = New System.Drawing.Size(81, 21)
        Me.TxtRDNo.TabIndex = 24
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(325, 147)
        Me.Label4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(93, 13)
        Me.Label4.TabIndex = 22
        Me.Label4.Text = ":شماره رسید خرید"
        '
        'RadLock
        '
        Me.RadLock.EditValue = CType(0, Byte)
        Me.RadLock.EnterMoveNextControl = True
        Me.RadLock.Location = New System.Drawing.Point(2, 74)
        Me.RadLock.Margin = New System.Windows.Forms.Padding(2)
        Me.RadLock.Name = "RadLock"
        Me.RadLock.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.RadLock.Properties.Appearance.Options.UseBackColor = True
        Me.RadLock.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.RadLock.Properties.Columns = 1
        Me.RadLock.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(CType(0, Byte), "فقط خرید های مرتبط با این بازه تاریخی"), New DevExpress.XtraEditors.Controls.RadioGroupItem(CType(1, Byte), "کلیه اسناد  و ثبت های این بازه تاریخی"), New DevExpress.XtraEditors.Controls.RadioGroupItem(CType(2, Byte), "فقط اسناد و ثبت های مرتبط با این رسید خرید"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "فقط اسناد و ثبت های مرتبط با این سری خرید کالا")})
        Me.RadLock.Properties.ItemsLayout = DevExpress.XtraEditors.RadioGroupItemsLayout.Column
        Me.RadLock.Size = New System.Drawing.Size(672, 133)
        Me.RadLock.TabIndex = 23
        Me.RadLock.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Warning
        '
        'mseFromDate
        '
        Me.mseFromDate.AllowPromptAsInput = False
        Me.mseFromDate.BackColor = System.Drawing.SystemColors.Info
        Me.mseFromDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.mseFromDate.Location = New System.Drawing.Point(186, 13)
        Me.mseFromDate.Margin = New System.Windows.Forms.Padding(2)
        Me.mseFromDate.Mask = "####/##/##"
        Me.mseFromDate.Name = "mseFromDate"
        Me.mseFromDate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.mseFromDate.Size = New System.Drawing.Size(72, 21)
        Me.mseFromDate.TabIndex = 20
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(262, 17)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(84, 14)
        Me.Label1.TabIndex = 21
        Me.Label1.Text = ":خرید از تاریخ"
        '
        'mseToDate
        '
        Me.mseToDate.AllowPromptAsInput = False
        Me.mseToDate.BackColor = System.Drawing.SystemColors.Info
        Me.mseToDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.mseToDate.Location = New System.Drawing.Point(44, 13)
        Me.mseToDate.Margin = New System.Windows.Forms.Padding(2)
        Me.mseToDate.Mask = "####/##/##"
        Me.mseToDate.Name = "mseToDate"
        Me.mseToDate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.mseToDate.Size = New System.Drawing.Size(74, 21)
        Me.mseToDate.TabIndex = 18
        '
        'SkinlblToDate
        '
        Me.SkinlblToDate.BackColor = System.Drawing.SystemColors.Control
        Me.SkinlblToDate.Cursor = System.Windows.Forms.Cursors.Default
        Me.SkinlblToDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.SkinlblToDate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SkinlblToDate.Location = New System.Drawing.Point(122, 17)
        Me.SkinlblToDate.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.SkinlblToDate.Name = "SkinlblToDate"
        Me.SkinlblToDate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SkinlblToDate.Size = New System.Drawing.Size(46, 14)
        Me.SkinlblToDate.TabIndex = 19
        Me.SkinlblToDate.Text = ":تاتاريخ"
        '
        'CmbType
        '
        Me.CmbType.DisplayMember = "InvName"
        Me.CmbType.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CmbType.FormattingEnabled = True
        Me.CmbType.Items.AddRange(New Object() {"قطعی به امانی", "امانی به قطعی"})
        Me.CmbType.Location = New System.Drawing.Point(374, 13)
        Me.CmbType.Margin = New System.Windows.Forms.Padding(2)
        Me.CmbType.Name = "CmbType"
        Me.CmbType.Size = New System.Drawing.Size(162, 21)
        Me.CmbType.TabIndex = 9
        Me.CmbType.ValueMember = "InvCode"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(540, 16)
        Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label2.Size = New System.Drawing.Size(113, 13)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "نوع تبدیل یا اصلاحیه:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(12, 117)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(652, 29)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = resources.GetString("Label3.Text")
        '
        'Label5
        '
        Me.Label5.ForeColor = System.Drawing.Color.Maroon
        Me.Label5.Location = New System.Drawing.Point(12, 11)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(652, 40)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "نکته 1 : دقت شود در صورتیکه نیاز به اصلاح یک رسید خرید امانی یا قطعی باشد باید ب" &
    "ازه تاریخی به درستی انتخاب شود تا آن بازه تاریخی آن رسید را شامل شود"
        '
        'Label6
        '
        Me.Label6.ForeColor = System.Drawing.Color.Maroon
        Me.Label6.Location = New System.Drawing.Point(12, 51)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(652, 53)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = resources.GetString("Label6.Text")
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(12, 162)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(652, 43)
        Me.Label8.TabIndex = 6
        Me.Label8.Text = resources.GetString("Label8.Text")
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.SplitContainer1.IsSplitterFixed = True
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.Frame1)
        Me.SplitContainer1.Panel1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label8)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label3)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label6)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label5)
        Me.SplitContainer1.Panel2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.SplitContainer1.Size = New System.Drawing.Size(676, 497)
        Me.SplitContainer1.SplitterDistance = 285
        Me.SplitContainer1.TabIndex = 7
        '
        'frmModifyBuyType
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(676, 497)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Location = New System.Drawing.Point(3, 22)
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmModifyBuyType"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "اصلاح فرآیند خریدو ثبت های مرتبط  با خرید (تبدیل امانی به قطعی  و برعکس)"
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        CType(Me.ToggleSwitch1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLock.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.ResumeLayout(False)

	End Sub
#End Region
    Friend WithEvents CmbType As System.Windows.Forms.ComboBox
    Public WithEvents mseFromDate As System.Windows.Forms.MaskedTextBox
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents mseToDate As System.Windows.Forms.MaskedTextBox
    Public WithEvents SkinlblToDate As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TxtRDNo As System.Windows.Forms.TextBox
    Friend WithEvents RadLock As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents chkManualDocs As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label6 As Label
    Public WithEvents Label7 As Label
    Public WithEvents DetailAccCode As TextBox
    Friend WithEvents DetailAccDesc As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents TxtBatchYear As TextBox
    Public WithEvents Label10 As Label
    Friend WithEvents TxtBatchNo As TextBox
    Friend WithEvents TxtGoodName As TextBox
    Friend WithEvents TxtGoodCode As TextBox
    Public WithEvents Label9 As Label
    Public WithEvents Label11 As Label
    Friend WithEvents ToggleSwitch1 As DevExpress.XtraEditors.ToggleSwitch
    Friend WithEvents SplitContainer1 As SplitContainer
End Class
