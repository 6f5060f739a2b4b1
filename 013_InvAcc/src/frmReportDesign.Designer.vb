<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReportDesign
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
	Public WithEvents CheckAll As System.Windows.Forms.CheckBox
	Public WithEvents cmdDel As System.Windows.Forms.Button
	Public WithEvents cmdSaveAs As System.Windows.Forms.Button
	Public WithEvents cmdExit As System.Windows.Forms.Button
	Public WithEvents cmdSave As System.Windows.Forms.Button
	Public WithEvents cmdNew As System.Windows.Forms.Button
	Public WithEvents cmbIndiv As System.Windows.Forms.ComboBox
	Public WithEvents ReportID As System.Windows.Forms.TextBox
	Public WithEvents fixReportID As System.Windows.Forms.Label
	Public WithEvents Label11 As System.Windows.Forms.Label
	Public WithEvents Label9 As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	Public WithEvents Check1 As System.Windows.Forms.CheckBox
	Public WithEvents txtDesc As System.Windows.Forms.TextBox
	Public WithEvents chkSuppDetail As System.Windows.Forms.CheckBox
	Public WithEvents txtStatus As System.Windows.Forms.TextBox
	Public WithEvents cmbSpecialForm As System.Windows.Forms.ComboBox
	Public WithEvents condition As System.Windows.Forms.TextBox
	Public WithEvents viewAlias As System.Windows.Forms.TextBox
	Public WithEvents viewClass As System.Windows.Forms.ComboBox
	Public WithEvents Path As System.Windows.Forms.TextBox
	Public WithEvents reportName As System.Windows.Forms.TextBox
	Public WithEvents FileName As System.Windows.Forms.TextBox
	Public WithEvents cmdFieldRet As System.Windows.Forms.Button
	Public WithEvents Label14 As System.Windows.Forms.Label
	Public WithEvents Label13 As System.Windows.Forms.Label
	Public WithEvents Label12 As System.Windows.Forms.Label
	Public WithEvents Label10 As System.Windows.Forms.Label
	Public WithEvents Label8 As System.Windows.Forms.Label
	Public WithEvents Label7 As System.Windows.Forms.Label
	Public WithEvents Label6 As System.Windows.Forms.Label
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Frame2 As System.Windows.Forms.GroupBox
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmReportDesign))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdDel = New System.Windows.Forms.Button
        Me.cmdSaveAs = New System.Windows.Forms.Button
        Me.cmdExit = New System.Windows.Forms.Button
        Me.cmdSave = New System.Windows.Forms.Button
        Me.cmdNew = New System.Windows.Forms.Button
        Me.cmdFieldRet = New System.Windows.Forms.Button
        Me.CheckAll = New System.Windows.Forms.CheckBox
        Me.Frame1 = New System.Windows.Forms.GroupBox
        Me.cmbsystem = New System.Windows.Forms.ComboBox
        Me.cmbIndiv = New System.Windows.Forms.ComboBox
        Me.ReportID = New System.Windows.Forms.TextBox
        Me.fixReportID = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Frame2 = New System.Windows.Forms.GroupBox
        Me.viewName = New System.Windows.Forms.ComboBox
        Me.group = New System.Windows.Forms.ComboBox
        Me.Check1 = New System.Windows.Forms.CheckBox
        Me.txtDesc = New System.Windows.Forms.TextBox
        Me.chkSuppDetail = New System.Windows.Forms.CheckBox
        Me.txtStatus = New System.Windows.Forms.TextBox
        Me.cmbSpecialForm = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.condition = New System.Windows.Forms.TextBox
        Me.viewAlias = New System.Windows.Forms.TextBox
        Me.viewClass = New System.Windows.Forms.ComboBox
        Me.Path = New System.Windows.Forms.TextBox
        Me.reportName = New System.Windows.Forms.TextBox
        Me.FileName = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.fgList = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
        Me.Frame1.SuspendLayout()
        Me.Frame2.SuspendLayout()
        CType(Me.fgList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdDel
        '
        Me.cmdDel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDel.Enabled = False
        Me.cmdDel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdDel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDel.Image = CType(resources.GetObject("cmdDel.Image"), System.Drawing.Image)
        Me.cmdDel.Location = New System.Drawing.Point(385, 445)
        Me.cmdDel.Name = "cmdDel"
        Me.cmdDel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDel.Size = New System.Drawing.Size(94, 32)
        Me.cmdDel.TabIndex = 30
        Me.cmdDel.Text = "حذف"
        Me.cmdDel.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.cmdDel.UseVisualStyleBackColor = False
        '
        'cmdSaveAs
        '
        Me.cmdSaveAs.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSaveAs.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSaveAs.Enabled = False
        Me.cmdSaveAs.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdSaveAs.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSaveAs.Image = CType(resources.GetObject("cmdSaveAs.Image"), System.Drawing.Image)
        Me.cmdSaveAs.Location = New System.Drawing.Point(194, 445)
        Me.cmdSaveAs.Name = "cmdSaveAs"
        Me.cmdSaveAs.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSaveAs.Size = New System.Drawing.Size(94, 32)
        Me.cmdSaveAs.TabIndex = 15
        Me.cmdSaveAs.Text = "مشابه"
        Me.cmdSaveAs.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.cmdSaveAs.UseVisualStyleBackColor = False
        '
        'cmdExit
        '
        Me.cmdExit.BackColor = System.Drawing.SystemColors.Control
        Me.cmdExit.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdExit.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdExit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdExit.Image = CType(resources.GetObject("cmdExit.Image"), System.Drawing.Image)
        Me.cmdExit.Location = New System.Drawing.Point(12, 445)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdExit.Size = New System.Drawing.Size(94, 32)
        Me.cmdExit.TabIndex = 18
        Me.cmdExit.Text = "خروج"
        Me.cmdExit.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.cmdExit.UseVisualStyleBackColor = False
        '
        'cmdSave
        '
        Me.cmdSave.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSave.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSave.Enabled = False
        Me.cmdSave.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdSave.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSave.Image = CType(resources.GetObject("cmdSave.Image"), System.Drawing.Image)
        Me.cmdSave.Location = New System.Drawing.Point(747, 445)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSave.Size = New System.Drawing.Size(94, 32)
        Me.cmdSave.TabIndex = 17
        Me.cmdSave.Text = "ثبت"
        Me.cmdSave.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.cmdSave.UseVisualStyleBackColor = False
        '
        'cmdNew
        '
        Me.cmdNew.BackColor = System.Drawing.SystemColors.Control
        Me.cmdNew.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdNew.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdNew.Enabled = False
        Me.cmdNew.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdNew.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdNew.Image = CType(resources.GetObject("cmdNew.Image"), System.Drawing.Image)
        Me.cmdNew.Location = New System.Drawing.Point(576, 445)
        Me.cmdNew.Name = "cmdNew"
        Me.cmdNew.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdNew.Size = New System.Drawing.Size(94, 32)
        Me.cmdNew.TabIndex = 16
        Me.cmdNew.Text = "جديد/بازيابي"
        Me.cmdNew.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.cmdNew.UseVisualStyleBackColor = False
        '
        'cmdFieldRet
        '
        Me.cmdFieldRet.BackColor = System.Drawing.SystemColors.Control
        Me.cmdFieldRet.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdFieldRet.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdFieldRet.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdFieldRet.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdFieldRet.Image = CType(resources.GetObject("cmdFieldRet.Image"), System.Drawing.Image)
        Me.cmdFieldRet.Location = New System.Drawing.Point(132, 141)
        Me.cmdFieldRet.Name = "cmdFieldRet"
        Me.cmdFieldRet.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmdFieldRet.Size = New System.Drawing.Size(120, 33)
        Me.cmdFieldRet.TabIndex = 13
        Me.cmdFieldRet.Text = "بازيابي فيلدها"
        Me.cmdFieldRet.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.cmdFieldRet.UseVisualStyleBackColor = False
        '
        'CheckAll
        '
        Me.CheckAll.BackColor = System.Drawing.SystemColors.Control
        Me.CheckAll.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckAll.Cursor = System.Windows.Forms.Cursors.Default
        Me.CheckAll.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CheckAll.Location = New System.Drawing.Point(6, 307)
        Me.CheckAll.Name = "CheckAll"
        Me.CheckAll.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckAll.Size = New System.Drawing.Size(13, 13)
        Me.CheckAll.TabIndex = 40
        Me.CheckAll.UseVisualStyleBackColor = False
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.Color.Transparent
        Me.Frame1.Controls.Add(Me.cmbsystem)
        Me.Frame1.Controls.Add(Me.cmbIndiv)
        Me.Frame1.Controls.Add(Me.ReportID)
        Me.Frame1.Controls.Add(Me.fixReportID)
        Me.Frame1.Controls.Add(Me.Label11)
        Me.Frame1.Controls.Add(Me.Label9)
        Me.Frame1.Controls.Add(Me.Label2)
        Me.Frame1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(0, -5)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Frame1.Size = New System.Drawing.Size(850, 64)
        Me.Frame1.TabIndex = 21
        Me.Frame1.TabStop = False
        '
        'cmbsystem
        '
        Me.cmbsystem.DisplayMember = "sysDesc"
        Me.cmbsystem.FormattingEnabled = True
        Me.cmbsystem.Location = New System.Drawing.Point(411, 8)
        Me.cmbsystem.Name = "cmbsystem"
        Me.cmbsystem.Size = New System.Drawing.Size(337, 21)
        Me.cmbsystem.TabIndex = 34
        Me.cmbsystem.ValueMember = "sysCode"
        '
        'cmbIndiv
        '
        Me.cmbIndiv.BackColor = System.Drawing.SystemColors.Window
        Me.cmbIndiv.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbIndiv.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbIndiv.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbIndiv.Items.AddRange(New Object() {"عمومي", "اختصاصي", "ثابت"})
        Me.cmbIndiv.Location = New System.Drawing.Point(8, 11)
        Me.cmbIndiv.Name = "cmbIndiv"
        Me.cmbIndiv.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbIndiv.Size = New System.Drawing.Size(272, 21)
        Me.cmbIndiv.TabIndex = 1
        '
        'ReportID
        '
        Me.ReportID.AcceptsReturn = True
        Me.ReportID.BackColor = System.Drawing.SystemColors.Window
        Me.ReportID.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ReportID.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ReportID.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ReportID.Location = New System.Drawing.Point(411, 34)
        Me.ReportID.MaxLength = 7
        Me.ReportID.Name = "ReportID"
        Me.ReportID.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ReportID.Size = New System.Drawing.Size(337, 23)
        Me.ReportID.TabIndex = 2
        Me.ReportID.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'fixReportID
        '
        Me.fixReportID.BackColor = System.Drawing.SystemColors.Control
        Me.fixReportID.Cursor = System.Windows.Forms.Cursors.Default
        Me.fixReportID.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fixReportID.Location = New System.Drawing.Point(355, 40)
        Me.fixReportID.Name = "fixReportID"
        Me.fixReportID.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.fixReportID.Size = New System.Drawing.Size(49, 17)
        Me.fixReportID.TabIndex = 33
        Me.fixReportID.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(286, 11)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label11.Size = New System.Drawing.Size(74, 17)
        Me.Label11.TabIndex = 32
        Me.Label11.Text = "نوع گزارش :"
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(751, 12)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label9.Size = New System.Drawing.Size(58, 17)
        Me.Label9.TabIndex = 31
        Me.Label9.Text = "سيستم :"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(753, 39)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label2.Size = New System.Drawing.Size(91, 14)
        Me.Label2.TabIndex = 22
        Me.Label2.Text = "شناسه گزارش :"
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.Color.Transparent
        Me.Frame2.Controls.Add(Me.viewName)
        Me.Frame2.Controls.Add(Me.group)
        Me.Frame2.Controls.Add(Me.Check1)
        Me.Frame2.Controls.Add(Me.txtDesc)
        Me.Frame2.Controls.Add(Me.chkSuppDetail)
        Me.Frame2.Controls.Add(Me.txtStatus)
        Me.Frame2.Controls.Add(Me.cmbSpecialForm)
        Me.Frame2.Controls.Add(Me.Label6)
        Me.Frame2.Controls.Add(Me.condition)
        Me.Frame2.Controls.Add(Me.viewAlias)
        Me.Frame2.Controls.Add(Me.viewClass)
        Me.Frame2.Controls.Add(Me.Path)
        Me.Frame2.Controls.Add(Me.reportName)
        Me.Frame2.Controls.Add(Me.FileName)
        Me.Frame2.Controls.Add(Me.cmdFieldRet)
        Me.Frame2.Controls.Add(Me.Label14)
        Me.Frame2.Controls.Add(Me.Label13)
        Me.Frame2.Controls.Add(Me.Label12)
        Me.Frame2.Controls.Add(Me.Label10)
        Me.Frame2.Controls.Add(Me.Label8)
        Me.Frame2.Controls.Add(Me.Label7)
        Me.Frame2.Controls.Add(Me.Label5)
        Me.Frame2.Controls.Add(Me.Label1)
        Me.Frame2.Controls.Add(Me.Label4)
        Me.Frame2.Controls.Add(Me.Label3)
        Me.Frame2.Enabled = False
        Me.Frame2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(0, 56)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Frame2.Size = New System.Drawing.Size(850, 241)
        Me.Frame2.TabIndex = 19
        Me.Frame2.TabStop = False
        '
        'viewName
        '
        Me.viewName.DisplayMember = "name"
        Me.viewName.FormattingEnabled = True
        Me.viewName.Location = New System.Drawing.Point(411, 86)
        Me.viewName.Name = "viewName"
        Me.viewName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.viewName.Size = New System.Drawing.Size(319, 21)
        Me.viewName.TabIndex = 41
        Me.viewName.ValueMember = "name"
        '
        'group
        '
        Me.group.DisplayMember = "name"
        Me.group.FormattingEnabled = True
        Me.group.Location = New System.Drawing.Point(411, 136)
        Me.group.Name = "group"
        Me.group.Size = New System.Drawing.Size(318, 21)
        Me.group.TabIndex = 40
        Me.group.ValueMember = "groupid"
        '
        'Check1
        '
        Me.Check1.BackColor = System.Drawing.Color.Transparent
        Me.Check1.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Check1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Check1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check1.Location = New System.Drawing.Point(781, 135)
        Me.Check1.Name = "Check1"
        Me.Check1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Check1.Size = New System.Drawing.Size(17, 17)
        Me.Check1.TabIndex = 39
        Me.Check1.UseVisualStyleBackColor = False
        '
        'txtDesc
        '
        Me.txtDesc.AcceptsReturn = True
        Me.txtDesc.BackColor = System.Drawing.SystemColors.Window
        Me.txtDesc.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDesc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtDesc.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDesc.Location = New System.Drawing.Point(8, 184)
        Me.txtDesc.MaxLength = 1500
        Me.txtDesc.Multiline = True
        Me.txtDesc.Name = "txtDesc"
        Me.txtDesc.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtDesc.Size = New System.Drawing.Size(836, 49)
        Me.txtDesc.TabIndex = 37
        Me.txtDesc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'chkSuppDetail
        '
        Me.chkSuppDetail.BackColor = System.Drawing.Color.Transparent
        Me.chkSuppDetail.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkSuppDetail.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkSuppDetail.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSuppDetail.Location = New System.Drawing.Point(12, 48)
        Me.chkSuppDetail.Name = "chkSuppDetail"
        Me.chkSuppDetail.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkSuppDetail.Size = New System.Drawing.Size(85, 17)
        Me.chkSuppDetail.TabIndex = 5
        Me.chkSuppDetail.Text = "حذف جزئيات "
        Me.chkSuppDetail.UseVisualStyleBackColor = False
        '
        'txtStatus
        '
        Me.txtStatus.AcceptsReturn = True
        Me.txtStatus.BackColor = System.Drawing.SystemColors.Window
        Me.txtStatus.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtStatus.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtStatus.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtStatus.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtStatus.Location = New System.Drawing.Point(123, 46)
        Me.txtStatus.MaxLength = 0
        Me.txtStatus.Name = "txtStatus"
        Me.txtStatus.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtStatus.Size = New System.Drawing.Size(175, 21)
        Me.txtStatus.TabIndex = 4
        Me.txtStatus.Text = "4"
        Me.txtStatus.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmbSpecialForm
        '
        Me.cmbSpecialForm.BackColor = System.Drawing.SystemColors.Window
        Me.cmbSpecialForm.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbSpecialForm.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSpecialForm.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbSpecialForm.Items.AddRange(New Object() {"(ندارد)", "فرم فاكتور", "فرم مبنا", "فرم رسيد/تحويل", "فرم دريافت/پرداخت"})
        Me.cmbSpecialForm.Location = New System.Drawing.Point(411, 160)
        Me.cmbSpecialForm.Name = "cmbSpecialForm"
        Me.cmbSpecialForm.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmbSpecialForm.Size = New System.Drawing.Size(318, 21)
        Me.cmbSpecialForm.TabIndex = 35
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(735, 62)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label6.Size = New System.Drawing.Size(113, 14)
        Me.Label6.TabIndex = 26
        Me.Label6.Text = "ارتباط با DB از طريق :"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'condition
        '
        Me.condition.AcceptsReturn = True
        Me.condition.BackColor = System.Drawing.SystemColors.Window
        Me.condition.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.condition.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.condition.ForeColor = System.Drawing.SystemColors.WindowText
        Me.condition.Location = New System.Drawing.Point(8, 111)
        Me.condition.MaxLength = 0
        Me.condition.Multiline = True
        Me.condition.Name = "condition"
        Me.condition.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.condition.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.condition.Size = New System.Drawing.Size(721, 20)
        Me.condition.TabIndex = 11
        Me.condition.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.condition.WordWrap = False
        '
        'viewAlias
        '
        Me.viewAlias.AcceptsReturn = True
        Me.viewAlias.BackColor = System.Drawing.SystemColors.Window
        Me.viewAlias.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.viewAlias.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.viewAlias.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.viewAlias.ForeColor = System.Drawing.SystemColors.WindowText
        Me.viewAlias.Location = New System.Drawing.Point(8, 80)
        Me.viewAlias.MaxLength = 0
        Me.viewAlias.Name = "viewAlias"
        Me.viewAlias.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.viewAlias.Size = New System.Drawing.Size(290, 21)
        Me.viewAlias.TabIndex = 10
        Me.viewAlias.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'viewClass
        '
        Me.viewClass.BackColor = System.Drawing.SystemColors.Window
        Me.viewClass.Cursor = System.Windows.Forms.Cursors.Default
        Me.viewClass.ForeColor = System.Drawing.SystemColors.WindowText
        Me.viewClass.Items.AddRange(New Object() {"view يا table", "function", "stored procedure"})
        Me.viewClass.Location = New System.Drawing.Point(411, 61)
        Me.viewClass.Name = "viewClass"
        Me.viewClass.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.viewClass.Size = New System.Drawing.Size(319, 21)
        Me.viewClass.TabIndex = 8
        '
        'Path
        '
        Me.Path.AcceptsReturn = True
        Me.Path.BackColor = System.Drawing.SystemColors.Window
        Me.Path.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Path.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Path.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Path.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Path.Location = New System.Drawing.Point(411, 37)
        Me.Path.MaxLength = 0
        Me.Path.Name = "Path"
        Me.Path.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Path.Size = New System.Drawing.Size(318, 21)
        Me.Path.TabIndex = 6
        Me.Path.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'reportName
        '
        Me.reportName.AcceptsReturn = True
        Me.reportName.BackColor = System.Drawing.SystemColors.Window
        Me.reportName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.reportName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.reportName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.reportName.ForeColor = System.Drawing.SystemColors.WindowText
        Me.reportName.Location = New System.Drawing.Point(411, 12)
        Me.reportName.MaxLength = 0
        Me.reportName.Name = "reportName"
        Me.reportName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.reportName.Size = New System.Drawing.Size(318, 21)
        Me.reportName.TabIndex = 3
        Me.reportName.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'FileName
        '
        Me.FileName.AcceptsReturn = True
        Me.FileName.BackColor = System.Drawing.SystemColors.Window
        Me.FileName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FileName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.FileName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FileName.ForeColor = System.Drawing.SystemColors.WindowText
        Me.FileName.Location = New System.Drawing.Point(8, 11)
        Me.FileName.MaxLength = 0
        Me.FileName.Name = "FileName"
        Me.FileName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FileName.Size = New System.Drawing.Size(290, 21)
        Me.FileName.TabIndex = 7
        Me.FileName.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(8, 160)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label14.Size = New System.Drawing.Size(76, 25)
        Me.Label14.TabIndex = 38
        Me.Label14.Text = "توضيحات:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(304, 47)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label13.Size = New System.Drawing.Size(46, 14)
        Me.Label13.TabIndex = 36
        Me.Label13.Text = "وضعيت:"
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(735, 157)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label12.Size = New System.Drawing.Size(113, 17)
        Me.Label12.TabIndex = 34
        Me.Label12.Text = "فرم فراخواني شونده:"
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(735, 134)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label10.Size = New System.Drawing.Size(58, 17)
        Me.Label10.TabIndex = 29
        Me.Label10.Text = "گروه :"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(735, 111)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label8.Size = New System.Drawing.Size(80, 14)
        Me.Label8.TabIndex = 28
        Me.Label8.Text = "شرط تكميلي :"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(304, 83)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label7.Size = New System.Drawing.Size(71, 14)
        Me.Label7.TabIndex = 27
        Me.Label7.Text = "نام جايگزين :"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(735, 38)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label5.Size = New System.Drawing.Size(105, 14)
        Me.Label5.TabIndex = 25
        Me.Label5.Text = "مسير فايل گزارش :"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(735, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label1.Size = New System.Drawing.Size(66, 14)
        Me.Label1.TabIndex = 24
        Me.Label1.Text = "نام گزارش :"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(304, 14)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label4.Size = New System.Drawing.Size(87, 14)
        Me.Label4.TabIndex = 23
        Me.Label4.Text = "نام فايل گزارش:"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(735, 86)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label3.Size = New System.Drawing.Size(63, 17)
        Me.Label3.TabIndex = 20
        Me.Label3.Text = "نام منظره :"
        '
        'fgList
        '
        Me.fgList.BackColorAlternate = System.Drawing.Color.LavenderBlush
        Me.fgList.BorderStyle = CType(4, C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum)
        Me.fgList.Cols = 21
        Me.fgList.ColumnInfo = resources.GetString("fgList.ColumnInfo")
        Me.fgList.Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDKbdMouse
        Me.fgList.ExplorerBar = C1.Win.C1FlexGrid.Classic.ExplorerBarSettings.flexExSortShow
        Me.fgList.ExtendLastCol = True
        Me.fgList.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.fgList.GridColorFixed = System.Drawing.SystemColors.ControlDark
        Me.fgList.Location = New System.Drawing.Point(0, 303)
        Me.fgList.Name = "fgList"
        Me.fgList.NodeClosedPicture = Nothing
        Me.fgList.NodeOpenPicture = Nothing
        Me.fgList.OutlineCol = -1
        Me.fgList.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fgList.Rows = 2
        Me.fgList.Size = New System.Drawing.Size(850, 123)
        Me.fgList.StyleInfo = resources.GetString("fgList.StyleInfo")
        Me.fgList.TabIndex = 43
        Me.fgList.TreeColor = System.Drawing.Color.DarkGray
        Me.fgList.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2010Silver
        '
        'frmReportDesign
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdExit
        Me.ClientSize = New System.Drawing.Size(852, 489)
        Me.Controls.Add(Me.CheckAll)
        Me.Controls.Add(Me.fgList)
        Me.Controls.Add(Me.cmdDel)
        Me.Controls.Add(Me.cmdSaveAs)
        Me.Controls.Add(Me.cmdExit)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.cmdNew)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.Frame2)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmReportDesign"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "توليد گزارش"
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        CType(Me.fgList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmbsystem As System.Windows.Forms.ComboBox
    Friend WithEvents viewName As System.Windows.Forms.ComboBox
    Friend WithEvents group As System.Windows.Forms.ComboBox
    Public WithEvents fgList As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
#End Region
End Class
