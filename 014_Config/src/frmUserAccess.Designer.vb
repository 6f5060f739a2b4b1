<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUserAccess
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
    Public WithEvents tmrAlarm As System.Windows.Forms.Timer
    Public WithEvents cmdLoad As System.Windows.Forms.Button
    Public WithEvents cmdPost As System.Windows.Forms.Button
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Frame2 As System.Windows.Forms.GroupBox
    Public WithEvents chkWriteAll As System.Windows.Forms.CheckBox
    Public WithEvents chkReadAll As System.Windows.Forms.CheckBox
    Public WithEvents chkMod As System.Windows.Forms.CheckBox
    Public WithEvents chkDel As System.Windows.Forms.CheckBox
    Public WithEvents chkWrite As System.Windows.Forms.CheckBox
    Public WithEvents chkRead As System.Windows.Forms.CheckBox
    Public WithEvents Line2 As System.Windows.Forms.Label
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents chkWriteAllA As System.Windows.Forms.CheckBox
    Public WithEvents chkReadAllA As System.Windows.Forms.CheckBox
    Public WithEvents chkModA As System.Windows.Forms.CheckBox
    Public WithEvents chkDelA As System.Windows.Forms.CheckBox
    Public WithEvents chkWriteA As System.Windows.Forms.CheckBox
    Public WithEvents chkReadA As System.Windows.Forms.CheckBox
    Public WithEvents frmAll As System.Windows.Forms.GroupBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmUserAccess))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me.cmdLoad = New System.Windows.Forms.Button
        Me.cmdPost = New System.Windows.Forms.Button
        Me.Frame2 = New System.Windows.Forms.GroupBox
        Me.dcmUserType = New System.Windows.Forms.ComboBox
        Me.dcmSystem = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.tmrAlarm = New System.Windows.Forms.Timer(components)
        Me.Frame1 = New System.Windows.Forms.GroupBox
        Me.chkWriteAll = New System.Windows.Forms.CheckBox
        Me.chkReadAll = New System.Windows.Forms.CheckBox
        Me.chkMod = New System.Windows.Forms.CheckBox
        Me.chkDel = New System.Windows.Forms.CheckBox
        Me.chkWrite = New System.Windows.Forms.CheckBox
        Me.chkRead = New System.Windows.Forms.CheckBox
        Me.Line2 = New System.Windows.Forms.Label
        Me.frmAll = New System.Windows.Forms.GroupBox
        Me.chkWriteAllA = New System.Windows.Forms.CheckBox
        Me.chkReadAllA = New System.Windows.Forms.CheckBox
        Me.chkModA = New System.Windows.Forms.CheckBox
        Me.chkDelA = New System.Windows.Forms.CheckBox
        Me.chkWriteA = New System.Windows.Forms.CheckBox
        Me.chkReadA = New System.Windows.Forms.CheckBox
        Me.AdodcSource1 = New System.Windows.Forms.BindingSource(Me.components)
        Me.adcUserType = New System.Windows.Forms.BindingSource(Me.components)
        Me.flxAccess = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
        Me.Frame2.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.frmAll.SuspendLayout()
        CType(Me.AdodcSource1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.adcUserType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.flxAccess, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdLoad
        '
        Me.cmdLoad.BackColor = System.Drawing.SystemColors.Control
        Me.cmdLoad.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdLoad.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdLoad.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdLoad.Image = CType(resources.GetObject("cmdLoad.Image"), System.Drawing.Image)
        Me.cmdLoad.Location = New System.Drawing.Point(62, 21)
        Me.cmdLoad.Name = "cmdLoad"
        Me.cmdLoad.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmdLoad.Size = New System.Drawing.Size(44, 32)
        Me.cmdLoad.TabIndex = 18
        Me.ToolTip1.SetToolTip(Me.cmdLoad, "بازيابي")
        Me.cmdLoad.UseVisualStyleBackColor = False
        '
        'cmdPost
        '
        Me.cmdPost.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPost.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdPost.Enabled = False
        Me.cmdPost.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdPost.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPost.Image = CType(resources.GetObject("cmdPost.Image"), System.Drawing.Image)
        Me.cmdPost.Location = New System.Drawing.Point(12, 21)
        Me.cmdPost.Name = "cmdPost"
        Me.cmdPost.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmdPost.Size = New System.Drawing.Size(44, 32)
        Me.cmdPost.TabIndex = 17
        Me.ToolTip1.SetToolTip(Me.cmdPost, "ثبت تغييرات")
        Me.cmdPost.UseVisualStyleBackColor = False
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.dcmUserType)
        Me.Frame2.Controls.Add(Me.dcmSystem)
        Me.Frame2.Controls.Add(Me.cmdLoad)
        Me.Frame2.Controls.Add(Me.cmdPost)
        Me.Frame2.Controls.Add(Me.Label1)
        Me.Frame2.Controls.Add(Me.Label2)
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(0, -3)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Frame2.Size = New System.Drawing.Size(841, 69)
        Me.Frame2.TabIndex = 16
        Me.Frame2.TabStop = False
        '
        'dcmUserType
        '
        Me.dcmUserType.BackColor = System.Drawing.SystemColors.Window
        Me.dcmUserType.DisplayMember = "UserTypeDesc"
        Me.dcmUserType.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.dcmUserType.FormattingEnabled = True
        Me.dcmUserType.Location = New System.Drawing.Point(491, 42)
        Me.dcmUserType.Name = "dcmUserType"
        Me.dcmUserType.Size = New System.Drawing.Size(284, 21)
        Me.dcmUserType.TabIndex = 24
        Me.dcmUserType.ValueMember = "UserTypeCode"
        '
        'dcmSystem
        '
        Me.dcmSystem.DisplayMember = "SysDesc"
        Me.dcmSystem.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.dcmSystem.FormattingEnabled = True
        Me.dcmSystem.Location = New System.Drawing.Point(491, 13)
        Me.dcmSystem.Name = "dcmSystem"
        Me.dcmSystem.Size = New System.Drawing.Size(284, 21)
        Me.dcmSystem.TabIndex = 23
        Me.dcmSystem.ValueMember = "SysCode"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(781, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label1.Size = New System.Drawing.Size(54, 13)
        Me.Label1.TabIndex = 22
        Me.Label1.Text = "سيستم :"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(776, 42)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label2.Size = New System.Drawing.Size(59, 13)
        Me.Label2.TabIndex = 21
        Me.Label2.Text = "نوع كاربر :"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tmrAlarm
        '
        Me.tmrAlarm.Enabled = True
        Me.tmrAlarm.Interval = 1000
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.chkWriteAll)
        Me.Frame1.Controls.Add(Me.chkReadAll)
        Me.Frame1.Controls.Add(Me.chkMod)
        Me.Frame1.Controls.Add(Me.chkDel)
        Me.Frame1.Controls.Add(Me.chkWrite)
        Me.Frame1.Controls.Add(Me.chkRead)
        Me.Frame1.Controls.Add(Me.Line2)
        Me.Frame1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(0, 64)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Frame1.Size = New System.Drawing.Size(121, 289)
        Me.Frame1.TabIndex = 1
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "تعيين حقوق دسترسي"
        '
        'chkWriteAll
        '
        Me.chkWriteAll.BackColor = System.Drawing.SystemColors.Control
        Me.chkWriteAll.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkWriteAll.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.chkWriteAll.ForeColor = System.Drawing.Color.Blue
        Me.chkWriteAll.Location = New System.Drawing.Point(4, 257)
        Me.chkWriteAll.Name = "chkWriteAll"
        Me.chkWriteAll.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkWriteAll.Size = New System.Drawing.Size(111, 25)
        Me.chkWriteAll.TabIndex = 7
        Me.chkWriteAll.Text = "نو&شتن روي ديگران"
        Me.chkWriteAll.UseVisualStyleBackColor = False
        '
        'chkReadAll
        '
        Me.chkReadAll.BackColor = System.Drawing.SystemColors.Control
        Me.chkReadAll.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkReadAll.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.chkReadAll.ForeColor = System.Drawing.Color.Blue
        Me.chkReadAll.Location = New System.Drawing.Point(4, 216)
        Me.chkReadAll.Name = "chkReadAll"
        Me.chkReadAll.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkReadAll.Size = New System.Drawing.Size(111, 25)
        Me.chkReadAll.TabIndex = 6
        Me.chkReadAll.Text = "خوان&دن از ديگران"
        Me.chkReadAll.UseVisualStyleBackColor = False
        '
        'chkMod
        '
        Me.chkMod.BackColor = System.Drawing.SystemColors.Control
        Me.chkMod.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkMod.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.chkMod.ForeColor = System.Drawing.Color.Blue
        Me.chkMod.Location = New System.Drawing.Point(32, 152)
        Me.chkMod.Name = "chkMod"
        Me.chkMod.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkMod.Size = New System.Drawing.Size(81, 25)
        Me.chkMod.TabIndex = 5
        Me.chkMod.Text = "&اصلاح"
        Me.chkMod.UseVisualStyleBackColor = False
        '
        'chkDel
        '
        Me.chkDel.BackColor = System.Drawing.SystemColors.Control
        Me.chkDel.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkDel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.chkDel.ForeColor = System.Drawing.Color.Blue
        Me.chkDel.Location = New System.Drawing.Point(32, 112)
        Me.chkDel.Name = "chkDel"
        Me.chkDel.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkDel.Size = New System.Drawing.Size(81, 25)
        Me.chkDel.TabIndex = 4
        Me.chkDel.Text = "&حذف"
        Me.chkDel.UseVisualStyleBackColor = False
        '
        'chkWrite
        '
        Me.chkWrite.BackColor = System.Drawing.SystemColors.Control
        Me.chkWrite.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkWrite.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.chkWrite.ForeColor = System.Drawing.Color.Blue
        Me.chkWrite.Location = New System.Drawing.Point(32, 72)
        Me.chkWrite.Name = "chkWrite"
        Me.chkWrite.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkWrite.Size = New System.Drawing.Size(81, 25)
        Me.chkWrite.TabIndex = 3
        Me.chkWrite.Text = "&نوشتن"
        Me.chkWrite.UseVisualStyleBackColor = False
        '
        'chkRead
        '
        Me.chkRead.BackColor = System.Drawing.SystemColors.Control
        Me.chkRead.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkRead.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.chkRead.ForeColor = System.Drawing.Color.Blue
        Me.chkRead.Location = New System.Drawing.Point(32, 32)
        Me.chkRead.Name = "chkRead"
        Me.chkRead.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkRead.Size = New System.Drawing.Size(81, 25)
        Me.chkRead.TabIndex = 2
        Me.chkRead.Text = "&خواندن"
        Me.chkRead.UseVisualStyleBackColor = False
        '
        'Line2
        '
        Me.Line2.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Line2.Location = New System.Drawing.Point(0, 32626)
        Me.Line2.Name = "Line2"
        Me.Line2.Size = New System.Drawing.Size(14400, 1)
        Me.Line2.TabIndex = 8
        '
        'frmAll
        '
        Me.frmAll.BackColor = System.Drawing.SystemColors.Control
        Me.frmAll.Controls.Add(Me.chkWriteAllA)
        Me.frmAll.Controls.Add(Me.chkReadAllA)
        Me.frmAll.Controls.Add(Me.chkModA)
        Me.frmAll.Controls.Add(Me.chkDelA)
        Me.frmAll.Controls.Add(Me.chkWriteA)
        Me.frmAll.Controls.Add(Me.chkReadA)
        Me.frmAll.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmAll.Location = New System.Drawing.Point(0, 352)
        Me.frmAll.Name = "frmAll"
        Me.frmAll.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.frmAll.Size = New System.Drawing.Size(841, 41)
        Me.frmAll.TabIndex = 9
        Me.frmAll.TabStop = False
        '
        'chkWriteAllA
        '
        Me.chkWriteAllA.BackColor = System.Drawing.SystemColors.Control
        Me.chkWriteAllA.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkWriteAllA.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.chkWriteAllA.ForeColor = System.Drawing.Color.Blue
        Me.chkWriteAllA.Location = New System.Drawing.Point(8, 16)
        Me.chkWriteAllA.Name = "chkWriteAllA"
        Me.chkWriteAllA.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkWriteAllA.Size = New System.Drawing.Size(113, 17)
        Me.chkWriteAllA.TabIndex = 15
        Me.chkWriteAllA.Text = "نوشتن روي ديگران همه"
        Me.chkWriteAllA.UseVisualStyleBackColor = False
        '
        'chkReadAllA
        '
        Me.chkReadAllA.BackColor = System.Drawing.SystemColors.Control
        Me.chkReadAllA.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkReadAllA.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.chkReadAllA.ForeColor = System.Drawing.Color.Blue
        Me.chkReadAllA.Location = New System.Drawing.Point(186, 16)
        Me.chkReadAllA.Name = "chkReadAllA"
        Me.chkReadAllA.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkReadAllA.Size = New System.Drawing.Size(113, 17)
        Me.chkReadAllA.TabIndex = 14
        Me.chkReadAllA.Text = "خواندن از ديگران همه"
        Me.chkReadAllA.UseVisualStyleBackColor = False
        '
        'chkModA
        '
        Me.chkModA.BackColor = System.Drawing.SystemColors.Control
        Me.chkModA.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkModA.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.chkModA.ForeColor = System.Drawing.Color.Blue
        Me.chkModA.Location = New System.Drawing.Point(369, 16)
        Me.chkModA.Name = "chkModA"
        Me.chkModA.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkModA.Size = New System.Drawing.Size(73, 17)
        Me.chkModA.TabIndex = 13
        Me.chkModA.Text = "اصلاح همه"
        Me.chkModA.UseVisualStyleBackColor = False
        '
        'chkDelA
        '
        Me.chkDelA.BackColor = System.Drawing.SystemColors.Control
        Me.chkDelA.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkDelA.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.chkDelA.ForeColor = System.Drawing.Color.Blue
        Me.chkDelA.Location = New System.Drawing.Point(511, 16)
        Me.chkDelA.Name = "chkDelA"
        Me.chkDelA.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkDelA.Size = New System.Drawing.Size(65, 17)
        Me.chkDelA.TabIndex = 12
        Me.chkDelA.Text = "حذف همه"
        Me.chkDelA.UseVisualStyleBackColor = False
        '
        'chkWriteA
        '
        Me.chkWriteA.BackColor = System.Drawing.SystemColors.Control
        Me.chkWriteA.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkWriteA.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.chkWriteA.ForeColor = System.Drawing.Color.Blue
        Me.chkWriteA.Location = New System.Drawing.Point(642, 16)
        Me.chkWriteA.Name = "chkWriteA"
        Me.chkWriteA.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkWriteA.Size = New System.Drawing.Size(65, 17)
        Me.chkWriteA.TabIndex = 11
        Me.chkWriteA.Text = "نوشتن همه"
        Me.chkWriteA.UseVisualStyleBackColor = False
        '
        'chkReadA
        '
        Me.chkReadA.BackColor = System.Drawing.SystemColors.Control
        Me.chkReadA.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkReadA.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.chkReadA.ForeColor = System.Drawing.Color.Blue
        Me.chkReadA.Location = New System.Drawing.Point(762, 16)
        Me.chkReadA.Name = "chkReadA"
        Me.chkReadA.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkReadA.Size = New System.Drawing.Size(73, 17)
        Me.chkReadA.TabIndex = 10
        Me.chkReadA.Text = "خواندن همه"
        Me.chkReadA.UseVisualStyleBackColor = False
        '
        'adcUserType
        '
        '
        'flxAccess
        '
        Me.flxAccess.AllowFiltering = True
        Me.flxAccess.AutoClipboard = True
        Me.flxAccess.AutoSearch = C1.Win.C1FlexGrid.AutoSearchEnum.FromTop
        Me.flxAccess.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.XpThemes
        Me.flxAccess.Cols = 14
        Me.flxAccess.ColumnInfo = resources.GetString("flxAccess.ColumnInfo")
        Me.flxAccess.Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDKbdMouse
        Me.flxAccess.ExplorerBar = C1.Win.C1FlexGrid.Classic.ExplorerBarSettings.flexExSortShow
        Me.flxAccess.FixedCols = 0
        Me.flxAccess.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.flxAccess.GridColorFixed = System.Drawing.SystemColors.ControlDark
        Me.flxAccess.Location = New System.Drawing.Point(127, 72)
        Me.flxAccess.Name = "flxAccess"
        Me.flxAccess.NodeClosedPicture = Nothing
        Me.flxAccess.NodeOpenPicture = Nothing
        Me.flxAccess.OutlineCol = -1
        Me.flxAccess.Rows = 2
        Me.flxAccess.Size = New System.Drawing.Size(714, 281)
        Me.flxAccess.StyleInfo = resources.GetString("flxAccess.StyleInfo")
        Me.flxAccess.TabIndex = 17
        Me.flxAccess.TreeColor = System.Drawing.Color.DarkGray
        Me.flxAccess.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2007Silver
        '
        'frmUserAccess
        '
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(857, 400)
        Me.Controls.Add(Me.flxAccess)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.frmAll)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmUserAccess"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = " تعيين حقوق دسترسي ..."
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        Me.Frame1.ResumeLayout(False)
        Me.frmAll.ResumeLayout(False)
        CType(Me.AdodcSource1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.adcUserType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.flxAccess, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents dcmUserType As System.Windows.Forms.ComboBox
    Friend WithEvents dcmSystem As System.Windows.Forms.ComboBox
    Friend WithEvents AdodcSource1 As System.Windows.Forms.BindingSource
    Friend WithEvents adcUserType As System.Windows.Forms.BindingSource
    Friend WithEvents flxAccess As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
#End Region
End Class
