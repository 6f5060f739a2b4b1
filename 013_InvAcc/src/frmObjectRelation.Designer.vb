<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmObjectRelation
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
	Public WithEvents cmdRetrive As System.Windows.Forms.Button
	Public WithEvents txtType As System.Windows.Forms.TextBox
	Public WithEvents txtNumber As System.Windows.Forms.TextBox
	Public WithEvents txtFinancYear As System.Windows.Forms.TextBox
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Frame2 As System.Windows.Forms.GroupBox
	Public WithEvents optFact As System.Windows.Forms.RadioButton
	Public WithEvents optDelivery As System.Windows.Forms.RadioButton
	Public WithEvents optRecive As System.Windows.Forms.RadioButton
	Public WithEvents optBase As System.Windows.Forms.RadioButton
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	Public WithEvents lblComment As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmObjectRelation))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.CmdExit = New System.Windows.Forms.Button()
        Me.ExpExcel = New System.Windows.Forms.Button()
        Me.CmdPrint = New System.Windows.Forms.Button()
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me.cmbType = New System.Windows.Forms.ComboBox()
        Me.cmdRetrive = New System.Windows.Forms.Button()
        Me.txtType = New System.Windows.Forms.TextBox()
        Me.txtNumber = New System.Windows.Forms.TextBox()
        Me.txtFinancYear = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.optFact = New System.Windows.Forms.RadioButton()
        Me.optDelivery = New System.Windows.Forms.RadioButton()
        Me.optRecive = New System.Windows.Forms.RadioButton()
        Me.optBase = New System.Windows.Forms.RadioButton()
        Me.lblComment = New System.Windows.Forms.Label()
        Me.flxHeader = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.flxDetail = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.txtid = New System.Windows.Forms.TextBox()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.Frame2.SuspendLayout()
        Me.Frame1.SuspendLayout()
        CType(Me.flxHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.flxDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SuspendLayout()
        '
        'CmdExit
        '
        Me.CmdExit.Image = CType(resources.GetObject("CmdExit.Image"), System.Drawing.Image)
        Me.CmdExit.Location = New System.Drawing.Point(3, 10)
        Me.CmdExit.Name = "CmdExit"
        Me.CmdExit.Size = New System.Drawing.Size(45, 33)
        Me.CmdExit.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.CmdExit, "خروج")
        Me.CmdExit.UseVisualStyleBackColor = True
        '
        'ExpExcel
        '
        Me.ExpExcel.Image = CType(resources.GetObject("ExpExcel.Image"), System.Drawing.Image)
        Me.ExpExcel.Location = New System.Drawing.Point(105, 10)
        Me.ExpExcel.Name = "ExpExcel"
        Me.ExpExcel.Size = New System.Drawing.Size(45, 33)
        Me.ExpExcel.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.ExpExcel, "فایل اکسل")
        Me.ExpExcel.UseVisualStyleBackColor = True
        '
        'CmdPrint
        '
        Me.CmdPrint.Image = CType(resources.GetObject("CmdPrint.Image"), System.Drawing.Image)
        Me.CmdPrint.Location = New System.Drawing.Point(54, 10)
        Me.CmdPrint.Name = "CmdPrint"
        Me.CmdPrint.Size = New System.Drawing.Size(45, 33)
        Me.CmdPrint.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.CmdPrint, "چاپ")
        Me.CmdPrint.UseVisualStyleBackColor = True
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.cmbType)
        Me.Frame2.Controls.Add(Me.cmdRetrive)
        Me.Frame2.Controls.Add(Me.txtType)
        Me.Frame2.Controls.Add(Me.txtNumber)
        Me.Frame2.Controls.Add(Me.txtFinancYear)
        Me.Frame2.Controls.Add(Me.Label1)
        Me.Frame2.Controls.Add(Me.Label2)
        Me.Frame2.Controls.Add(Me.Label3)
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(11, 20)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Frame2.Size = New System.Drawing.Size(84, 45)
        Me.Frame2.TabIndex = 4
        Me.Frame2.TabStop = False
        Me.Frame2.Visible = False
        '
        'cmbType
        '
        Me.cmbType.DisplayMember = "desc"
        Me.cmbType.FormattingEnabled = True
        Me.cmbType.Location = New System.Drawing.Point(185, 20)
        Me.cmbType.Name = "cmbType"
        Me.cmbType.Size = New System.Drawing.Size(243, 21)
        Me.cmbType.TabIndex = 2
        Me.cmbType.ValueMember = "code"
        '
        'cmdRetrive
        '
        Me.cmdRetrive.BackColor = System.Drawing.SystemColors.Control
        Me.cmdRetrive.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdRetrive.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdRetrive.Location = New System.Drawing.Point(6, 64)
        Me.cmdRetrive.Name = "cmdRetrive"
        Me.cmdRetrive.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmdRetrive.Size = New System.Drawing.Size(111, 33)
        Me.cmdRetrive.TabIndex = 7
        Me.cmdRetrive.Text = "بازيابي"
        Me.cmdRetrive.UseVisualStyleBackColor = False
        Me.cmdRetrive.Visible = False
        '
        'txtType
        '
        Me.txtType.AcceptsReturn = True
        Me.txtType.BackColor = System.Drawing.SystemColors.Window
        Me.txtType.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtType.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtType.Location = New System.Drawing.Point(434, 18)
        Me.txtType.MaxLength = 0
        Me.txtType.Name = "txtType"
        Me.txtType.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtType.Size = New System.Drawing.Size(71, 21)
        Me.txtType.TabIndex = 1
        Me.txtType.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtNumber
        '
        Me.txtNumber.AcceptsReturn = True
        Me.txtNumber.BackColor = System.Drawing.SystemColors.Window
        Me.txtNumber.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtNumber.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNumber.Location = New System.Drawing.Point(434, 62)
        Me.txtNumber.MaxLength = 0
        Me.txtNumber.Name = "txtNumber"
        Me.txtNumber.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtNumber.Size = New System.Drawing.Size(71, 21)
        Me.txtNumber.TabIndex = 6
        Me.txtNumber.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtFinancYear
        '
        Me.txtFinancYear.AcceptsReturn = True
        Me.txtFinancYear.BackColor = System.Drawing.SystemColors.Window
        Me.txtFinancYear.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFinancYear.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFinancYear.Location = New System.Drawing.Point(434, 40)
        Me.txtFinancYear.MaxLength = 0
        Me.txtFinancYear.Name = "txtFinancYear"
        Me.txtFinancYear.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtFinancYear.Size = New System.Drawing.Size(71, 21)
        Me.txtFinancYear.TabIndex = 4
        Me.txtFinancYear.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(516, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label1.Size = New System.Drawing.Size(22, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "نوع"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(516, 66)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label2.Size = New System.Drawing.Size(37, 13)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "شماره"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(514, 42)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label3.Size = New System.Drawing.Size(54, 13)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "سال مالي"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.optFact)
        Me.Frame1.Controls.Add(Me.optDelivery)
        Me.Frame1.Controls.Add(Me.optRecive)
        Me.Frame1.Controls.Add(Me.optBase)
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(124, 20)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Frame1.Size = New System.Drawing.Size(128, 41)
        Me.Frame1.TabIndex = 3
        Me.Frame1.TabStop = False
        Me.Frame1.Visible = False
        '
        'optFact
        '
        Me.optFact.BackColor = System.Drawing.SystemColors.Control
        Me.optFact.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.optFact.Cursor = System.Windows.Forms.Cursors.Default
        Me.optFact.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optFact.Location = New System.Drawing.Point(10, 80)
        Me.optFact.Name = "optFact"
        Me.optFact.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.optFact.Size = New System.Drawing.Size(47, 19)
        Me.optFact.TabIndex = 3
        Me.optFact.TabStop = True
        Me.optFact.Text = "فاکتور"
        Me.optFact.UseVisualStyleBackColor = False
        '
        'optDelivery
        '
        Me.optDelivery.BackColor = System.Drawing.SystemColors.Control
        Me.optDelivery.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.optDelivery.Cursor = System.Windows.Forms.Cursors.Default
        Me.optDelivery.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optDelivery.Location = New System.Drawing.Point(10, 61)
        Me.optDelivery.Name = "optDelivery"
        Me.optDelivery.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.optDelivery.Size = New System.Drawing.Size(47, 13)
        Me.optDelivery.TabIndex = 2
        Me.optDelivery.TabStop = True
        Me.optDelivery.Text = "تحويل"
        Me.optDelivery.UseVisualStyleBackColor = False
        '
        'optRecive
        '
        Me.optRecive.BackColor = System.Drawing.SystemColors.Control
        Me.optRecive.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.optRecive.Cursor = System.Windows.Forms.Cursors.Default
        Me.optRecive.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optRecive.Location = New System.Drawing.Point(12, 38)
        Me.optRecive.Name = "optRecive"
        Me.optRecive.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.optRecive.Size = New System.Drawing.Size(45, 17)
        Me.optRecive.TabIndex = 1
        Me.optRecive.TabStop = True
        Me.optRecive.Text = "رسيد"
        Me.optRecive.UseVisualStyleBackColor = False
        '
        'optBase
        '
        Me.optBase.BackColor = System.Drawing.SystemColors.Control
        Me.optBase.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.optBase.Checked = True
        Me.optBase.Cursor = System.Windows.Forms.Cursors.Default
        Me.optBase.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optBase.Location = New System.Drawing.Point(20, 16)
        Me.optBase.Name = "optBase"
        Me.optBase.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.optBase.Size = New System.Drawing.Size(37, 15)
        Me.optBase.TabIndex = 0
        Me.optBase.TabStop = True
        Me.optBase.Text = "مبنا"
        Me.optBase.UseVisualStyleBackColor = False
        '
        'lblComment
        '
        Me.lblComment.AutoSize = True
        Me.lblComment.BackColor = System.Drawing.SystemColors.Control
        Me.lblComment.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblComment.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblComment.Location = New System.Drawing.Point(652, 370)
        Me.lblComment.Name = "lblComment"
        Me.lblComment.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblComment.Size = New System.Drawing.Size(0, 13)
        Me.lblComment.TabIndex = 1
        Me.lblComment.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'flxHeader
        '
        Me.flxHeader.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.XpThemes
        Me.flxHeader.Cols = 17
        Me.flxHeader.ColumnInfo = resources.GetString("flxHeader.ColumnInfo")
        Me.flxHeader.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flxHeader.Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDKbdMouse
        Me.flxHeader.ExplorerBar = C1.Win.C1FlexGrid.Classic.ExplorerBarSettings.flexExSortShow
        Me.flxHeader.ExtendLastCol = True
        Me.flxHeader.FixedCols = 0
        Me.flxHeader.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.flxHeader.GridColorFixed = System.Drawing.SystemColors.ControlDark
        Me.flxHeader.Location = New System.Drawing.Point(0, 0)
        Me.flxHeader.Name = "flxHeader"
        Me.flxHeader.NodeClosedPicture = Nothing
        Me.flxHeader.NodeOpenPicture = Nothing
        Me.flxHeader.OutlineCol = -1
        Me.flxHeader.Rows = 2
        Me.flxHeader.Size = New System.Drawing.Size(820, 418)
        Me.flxHeader.StyleInfo = resources.GetString("flxHeader.StyleInfo")
        Me.flxHeader.TabIndex = 1
        Me.flxHeader.TreeColor = System.Drawing.Color.DarkGray
        Me.flxHeader.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2007Silver
        '
        'flxDetail
        '
        Me.flxDetail.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.XpThemes
        Me.flxDetail.Cols = 24
        Me.flxDetail.ColumnInfo = resources.GetString("flxDetail.ColumnInfo")
        Me.flxDetail.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flxDetail.ExplorerBar = C1.Win.C1FlexGrid.Classic.ExplorerBarSettings.flexExSortShow
        Me.flxDetail.ExtendLastCol = True
        Me.flxDetail.FixedCols = 0
        Me.flxDetail.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.flxDetail.GridColorFixed = System.Drawing.SystemColors.ControlDark
        Me.flxDetail.Location = New System.Drawing.Point(0, 0)
        Me.flxDetail.Name = "flxDetail"
        Me.flxDetail.NodeClosedPicture = Nothing
        Me.flxDetail.NodeOpenPicture = Nothing
        Me.flxDetail.OutlineCol = -1
        Me.flxDetail.Rows = 2
        Me.flxDetail.Size = New System.Drawing.Size(820, 418)
        Me.flxDetail.StyleInfo = resources.GetString("flxDetail.StyleInfo")
        Me.flxDetail.TabIndex = 0
        Me.flxDetail.TreeColor = System.Drawing.Color.DarkGray
        Me.flxDetail.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2010Silver
        '
        'txtid
        '
        Me.txtid.AcceptsReturn = True
        Me.txtid.BackColor = System.Drawing.SystemColors.Window
        Me.txtid.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtid.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtid.Location = New System.Drawing.Point(69, 3)
        Me.txtid.MaxLength = 0
        Me.txtid.Name = "txtid"
        Me.txtid.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtid.Size = New System.Drawing.Size(49, 21)
        Me.txtid.TabIndex = 2
        Me.txtid.Text = "Text1"
        Me.txtid.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtid.Visible = False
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
        Me.SplitContainer1.Panel1.Controls.Add(Me.flxDetail)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Frame2)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtid)
        Me.SplitContainer1.Panel1.Controls.Add(Me.flxHeader)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Frame1)
        Me.SplitContainer1.Panel1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.CmdPrint)
        Me.SplitContainer1.Panel2.Controls.Add(Me.CmdExit)
        Me.SplitContainer1.Panel2.Controls.Add(Me.ExpExcel)
        Me.SplitContainer1.Panel2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.SplitContainer1.Size = New System.Drawing.Size(820, 473)
        Me.SplitContainer1.SplitterDistance = 418
        Me.SplitContainer1.TabIndex = 0
        '
        'frmObjectRelation
        '
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(820, 473)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.lblComment)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.IsMdiContainer = True
        Me.Location = New System.Drawing.Point(3, 162)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmObjectRelation"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "ارجاعات"
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        Me.Frame1.ResumeLayout(False)
        CType(Me.flxHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.flxDetail, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents flxHeader As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
    Friend WithEvents flxDetail As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
    Public WithEvents txtid As System.Windows.Forms.TextBox
    Friend WithEvents cmbType As System.Windows.Forms.ComboBox
    Friend WithEvents CmdExit As System.Windows.Forms.Button
    Friend WithEvents ExpExcel As System.Windows.Forms.Button
    Friend WithEvents CmdPrint As System.Windows.Forms.Button
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
#End Region
End Class
