<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInv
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
	Public WithEvents DetailCode As System.Windows.Forms.TextBox
	Public WithEvents DetailDesc As System.Windows.Forms.TextBox
	Public WithEvents InvCode As System.Windows.Forms.TextBox
	Public WithEvents Address As System.Windows.Forms.TextBox
    Public WithEvents InvName As System.Windows.Forms.TextBox
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents Frame2 As System.Windows.Forms.GroupBox
    Public WithEvents cmdExit As System.Windows.Forms.Button
    Public WithEvents cmdDel As System.Windows.Forms.Button
    Public WithEvents cmdIns As System.Windows.Forms.Button
    Public WithEvents cmdSave As System.Windows.Forms.Button
	Public WithEvents Frame4 As System.Windows.Forms.GroupBox
    '''<summary>
    '''Required method for Designer support - do not modify
    '''the contents of this method with the code editor.
    '''</summary>
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmInv))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ChkBarcode = New System.Windows.Forms.CheckBox()
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me.txtRegionID = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtShabanumberbranch = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtCardnobranch = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.ChkSalesAllow = New System.Windows.Forms.CheckBox()
        Me.txtAccountbranch = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtEconbranch = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtPostalcode = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtVisitorPer = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtTel = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtSharePer = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtAddress2 = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.ChkStockflag = New System.Windows.Forms.CheckBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.CmbInvClass = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ChkVirtualFlag = New System.Windows.Forms.CheckBox()
        Me.DetailCode = New System.Windows.Forms.TextBox()
        Me.DetailDesc = New System.Windows.Forms.TextBox()
        Me.InvCode = New System.Windows.Forms.TextBox()
        Me.Address = New System.Windows.Forms.TextBox()
        Me.InvName = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Frame4 = New System.Windows.Forms.GroupBox()
        Me.ExpExcel = New System.Windows.Forms.Button()
        Me.cmdExit = New System.Windows.Forms.Button()
        Me.cmdDel = New System.Windows.Forms.Button()
        Me.cmdIns = New System.Windows.Forms.Button()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.adcInventorySource = New System.Windows.Forms.BindingSource(Me.components)
        Me.adcInventory = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.BindingNavigatorMoveFirstItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMovePreviousItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorPositionItem = New System.Windows.Forms.ToolStripTextBox()
        Me.BindingNavigatorSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorMoveNextItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMoveLastItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.SplitMain = New System.Windows.Forms.SplitContainer()
        Me.GridInv = New DevExpress.XtraGrid.GridControl()
        Me.GVInv = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn13 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn4 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn7 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn5 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn6 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn11 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn8 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn9 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn10 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn12 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn14 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn3 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn15 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Frame2.SuspendLayout()
        Me.Frame4.SuspendLayout()
        CType(Me.adcInventorySource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.adcInventory, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.adcInventory.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.SplitMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitMain.Panel1.SuspendLayout()
        Me.SplitMain.Panel2.SuspendLayout()
        Me.SplitMain.SuspendLayout()
        CType(Me.GridInv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GVInv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ChkBarcode
        '
        Me.ChkBarcode.BackColor = System.Drawing.SystemColors.Control
        Me.ChkBarcode.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ChkBarcode.Checked = True
        Me.ChkBarcode.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkBarcode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ChkBarcode.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkBarcode.Location = New System.Drawing.Point(682, 339)
        Me.ChkBarcode.Margin = New System.Windows.Forms.Padding(2)
        Me.ChkBarcode.Name = "ChkBarcode"
        Me.ChkBarcode.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkBarcode.Size = New System.Drawing.Size(180, 45)
        Me.ChkBarcode.TabIndex = 73
        Me.ChkBarcode.Text = "نمایش لیستی"
        Me.ToolTip1.SetToolTip(Me.ChkBarcode, "حرکت سریع")
        Me.ChkBarcode.UseVisualStyleBackColor = False
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.ChkBarcode)
        Me.Frame2.Controls.Add(Me.txtRegionID)
        Me.Frame2.Controls.Add(Me.Label18)
        Me.Frame2.Controls.Add(Me.txtShabanumberbranch)
        Me.Frame2.Controls.Add(Me.Label16)
        Me.Frame2.Controls.Add(Me.txtCardnobranch)
        Me.Frame2.Controls.Add(Me.Label17)
        Me.Frame2.Controls.Add(Me.Label15)
        Me.Frame2.Controls.Add(Me.ChkSalesAllow)
        Me.Frame2.Controls.Add(Me.txtAccountbranch)
        Me.Frame2.Controls.Add(Me.Label14)
        Me.Frame2.Controls.Add(Me.txtEconbranch)
        Me.Frame2.Controls.Add(Me.Label13)
        Me.Frame2.Controls.Add(Me.txtPostalcode)
        Me.Frame2.Controls.Add(Me.Label12)
        Me.Frame2.Controls.Add(Me.txtVisitorPer)
        Me.Frame2.Controls.Add(Me.Label11)
        Me.Frame2.Controls.Add(Me.txtTel)
        Me.Frame2.Controls.Add(Me.Label10)
        Me.Frame2.Controls.Add(Me.txtSharePer)
        Me.Frame2.Controls.Add(Me.Label9)
        Me.Frame2.Controls.Add(Me.txtAddress2)
        Me.Frame2.Controls.Add(Me.Label8)
        Me.Frame2.Controls.Add(Me.Label7)
        Me.Frame2.Controls.Add(Me.ChkStockflag)
        Me.Frame2.Controls.Add(Me.Label6)
        Me.Frame2.Controls.Add(Me.CmbInvClass)
        Me.Frame2.Controls.Add(Me.Label5)
        Me.Frame2.Controls.Add(Me.ChkVirtualFlag)
        Me.Frame2.Controls.Add(Me.DetailCode)
        Me.Frame2.Controls.Add(Me.DetailDesc)
        Me.Frame2.Controls.Add(Me.InvCode)
        Me.Frame2.Controls.Add(Me.Address)
        Me.Frame2.Controls.Add(Me.InvName)
        Me.Frame2.Controls.Add(Me.Label3)
        Me.Frame2.Controls.Add(Me.Label1)
        Me.Frame2.Controls.Add(Me.Label2)
        Me.Frame2.Controls.Add(Me.Label4)
        Me.Frame2.Dock = System.Windows.Forms.DockStyle.Right
        Me.Frame2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(162, 0)
        Me.Frame2.Margin = New System.Windows.Forms.Padding(6, 7, 6, 7)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Padding = New System.Windows.Forms.Padding(6, 7, 6, 7)
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Frame2.Size = New System.Drawing.Size(900, 431)
        Me.Frame2.TabIndex = 0
        Me.Frame2.TabStop = False
        '
        'txtRegionID
        '
        Me.txtRegionID.AcceptsReturn = True
        Me.txtRegionID.BackColor = System.Drawing.SystemColors.Window
        Me.txtRegionID.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtRegionID.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtRegionID.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRegionID.Location = New System.Drawing.Point(12, 99)
        Me.txtRegionID.Margin = New System.Windows.Forms.Padding(6, 7, 6, 7)
        Me.txtRegionID.MaxLength = 30
        Me.txtRegionID.Name = "txtRegionID"
        Me.txtRegionID.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtRegionID.Size = New System.Drawing.Size(157, 21)
        Me.txtRegionID.TabIndex = 10
        Me.txtRegionID.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label18.Location = New System.Drawing.Point(171, 91)
        Me.Label18.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label18.Size = New System.Drawing.Size(95, 35)
        Me.Label18.TabIndex = 9
        Me.Label18.Text = ": کد منطقه ای "
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtShabanumberbranch
        '
        Me.txtShabanumberbranch.AcceptsReturn = True
        Me.txtShabanumberbranch.BackColor = System.Drawing.SystemColors.Window
        Me.txtShabanumberbranch.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtShabanumberbranch.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtShabanumberbranch.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtShabanumberbranch.Location = New System.Drawing.Point(11, 318)
        Me.txtShabanumberbranch.Margin = New System.Windows.Forms.Padding(6, 7, 6, 7)
        Me.txtShabanumberbranch.MaxLength = 30
        Me.txtShabanumberbranch.Name = "txtShabanumberbranch"
        Me.txtShabanumberbranch.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtShabanumberbranch.Size = New System.Drawing.Size(398, 21)
        Me.txtShabanumberbranch.TabIndex = 36
        Me.txtShabanumberbranch.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(435, 309)
        Me.Label16.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label16.Size = New System.Drawing.Size(110, 35)
        Me.Label16.TabIndex = 35
        Me.Label16.Text = ": کد شبنم "
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtCardnobranch
        '
        Me.txtCardnobranch.AcceptsReturn = True
        Me.txtCardnobranch.BackColor = System.Drawing.SystemColors.Window
        Me.txtCardnobranch.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCardnobranch.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtCardnobranch.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCardnobranch.Location = New System.Drawing.Point(555, 309)
        Me.txtCardnobranch.Margin = New System.Windows.Forms.Padding(6, 7, 6, 7)
        Me.txtCardnobranch.MaxLength = 30
        Me.txtCardnobranch.Name = "txtCardnobranch"
        Me.txtCardnobranch.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCardnobranch.Size = New System.Drawing.Size(214, 21)
        Me.txtCardnobranch.TabIndex = 34
        Me.txtCardnobranch.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label17.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(783, 301)
        Me.Label17.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label17.Size = New System.Drawing.Size(112, 35)
        Me.Label17.TabIndex = 33
        Me.Label17.Text = ": شماره کارت "
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(127, 207)
        Me.Label15.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label15.Size = New System.Drawing.Size(114, 35)
        Me.Label15.TabIndex = 23
        Me.Label15.Text = " :فلگ فروش"
        '
        'ChkSalesAllow
        '
        Me.ChkSalesAllow.BackColor = System.Drawing.SystemColors.Control
        Me.ChkSalesAllow.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkSalesAllow.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChkSalesAllow.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ChkSalesAllow.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkSalesAllow.Location = New System.Drawing.Point(102, 197)
        Me.ChkSalesAllow.Margin = New System.Windows.Forms.Padding(6, 7, 6, 7)
        Me.ChkSalesAllow.Name = "ChkSalesAllow"
        Me.ChkSalesAllow.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkSalesAllow.Size = New System.Drawing.Size(27, 35)
        Me.ChkSalesAllow.TabIndex = 24
        Me.ChkSalesAllow.TabStop = False
        Me.ChkSalesAllow.UseVisualStyleBackColor = False
        '
        'txtAccountbranch
        '
        Me.txtAccountbranch.AcceptsReturn = True
        Me.txtAccountbranch.BackColor = System.Drawing.SystemColors.Window
        Me.txtAccountbranch.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtAccountbranch.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtAccountbranch.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtAccountbranch.Location = New System.Drawing.Point(11, 284)
        Me.txtAccountbranch.Margin = New System.Windows.Forms.Padding(6, 7, 6, 7)
        Me.txtAccountbranch.MaxLength = 30
        Me.txtAccountbranch.Name = "txtAccountbranch"
        Me.txtAccountbranch.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtAccountbranch.Size = New System.Drawing.Size(398, 21)
        Me.txtAccountbranch.TabIndex = 32
        Me.txtAccountbranch.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(435, 274)
        Me.Label14.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(110, 35)
        Me.Label14.TabIndex = 31
        Me.Label14.Text = ": حساب جاری "
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtEconbranch
        '
        Me.txtEconbranch.AcceptsReturn = True
        Me.txtEconbranch.BackColor = System.Drawing.SystemColors.Window
        Me.txtEconbranch.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtEconbranch.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtEconbranch.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtEconbranch.Location = New System.Drawing.Point(555, 274)
        Me.txtEconbranch.Margin = New System.Windows.Forms.Padding(6, 7, 6, 7)
        Me.txtEconbranch.MaxLength = 30
        Me.txtEconbranch.Name = "txtEconbranch"
        Me.txtEconbranch.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtEconbranch.Size = New System.Drawing.Size(214, 21)
        Me.txtEconbranch.TabIndex = 30
        Me.txtEconbranch.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(786, 266)
        Me.Label13.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(112, 35)
        Me.Label13.TabIndex = 29
        Me.Label13.Text = ": کد اقتصادی "
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtPostalcode
        '
        Me.txtPostalcode.AcceptsReturn = True
        Me.txtPostalcode.BackColor = System.Drawing.SystemColors.Window
        Me.txtPostalcode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPostalcode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtPostalcode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPostalcode.Location = New System.Drawing.Point(11, 249)
        Me.txtPostalcode.Margin = New System.Windows.Forms.Padding(6, 7, 6, 7)
        Me.txtPostalcode.MaxLength = 30
        Me.txtPostalcode.Name = "txtPostalcode"
        Me.txtPostalcode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPostalcode.Size = New System.Drawing.Size(398, 21)
        Me.txtPostalcode.TabIndex = 28
        Me.txtPostalcode.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(435, 241)
        Me.Label12.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(110, 35)
        Me.Label12.TabIndex = 27
        Me.Label12.Text = ": کدپستی "
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtVisitorPer
        '
        Me.txtVisitorPer.AcceptsReturn = True
        Me.txtVisitorPer.BackColor = System.Drawing.SystemColors.Window
        Me.txtVisitorPer.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtVisitorPer.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtVisitorPer.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtVisitorPer.Location = New System.Drawing.Point(557, 240)
        Me.txtVisitorPer.Margin = New System.Windows.Forms.Padding(6, 7, 6, 7)
        Me.txtVisitorPer.MaxLength = 30
        Me.txtVisitorPer.Name = "txtVisitorPer"
        Me.txtVisitorPer.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtVisitorPer.Size = New System.Drawing.Size(214, 21)
        Me.txtVisitorPer.TabIndex = 26
        Me.txtVisitorPer.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(783, 232)
        Me.Label11.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(112, 35)
        Me.Label11.TabIndex = 25
        Me.Label11.Text = ": وزن ویزیتور "
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtTel
        '
        Me.txtTel.AcceptsReturn = True
        Me.txtTel.BackColor = System.Drawing.SystemColors.Window
        Me.txtTel.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtTel.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTel.Location = New System.Drawing.Point(11, 135)
        Me.txtTel.Margin = New System.Windows.Forms.Padding(6, 7, 6, 7)
        Me.txtTel.MaxLength = 10
        Me.txtTel.Name = "txtTel"
        Me.txtTel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTel.Size = New System.Drawing.Size(398, 21)
        Me.txtTel.TabIndex = 14
        Me.txtTel.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(421, 127)
        Me.Label10.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(177, 35)
        Me.Label10.TabIndex = 13
        Me.Label10.Text = ":  شماره تلفن"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSharePer
        '
        Me.txtSharePer.AcceptsReturn = True
        Me.txtSharePer.BackColor = System.Drawing.SystemColors.Window
        Me.txtSharePer.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSharePer.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtSharePer.ForeColor = System.Drawing.Color.Black
        Me.txtSharePer.Location = New System.Drawing.Point(557, 204)
        Me.txtSharePer.Margin = New System.Windows.Forms.Padding(6, 7, 6, 7)
        Me.txtSharePer.MaxLength = 5
        Me.txtSharePer.Name = "txtSharePer"
        Me.txtSharePer.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSharePer.Size = New System.Drawing.Size(217, 21)
        Me.txtSharePer.TabIndex = 18
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(784, 196)
        Me.Label9.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(109, 35)
        Me.Label9.TabIndex = 17
        Me.Label9.Text = ":  سهم شعبه یا انبار"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtAddress2
        '
        Me.txtAddress2.AcceptsReturn = True
        Me.txtAddress2.BackColor = System.Drawing.SystemColors.Window
        Me.txtAddress2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtAddress2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtAddress2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtAddress2.Location = New System.Drawing.Point(15, 169)
        Me.txtAddress2.Margin = New System.Windows.Forms.Padding(6, 7, 6, 7)
        Me.txtAddress2.MaxLength = 250
        Me.txtAddress2.Name = "txtAddress2"
        Me.txtAddress2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtAddress2.Size = New System.Drawing.Size(759, 21)
        Me.txtAddress2.TabIndex = 16
        Me.txtAddress2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(785, 161)
        Me.Label8.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(114, 35)
        Me.Label8.TabIndex = 15
        Me.Label8.Text = ":  آدرس شعبه"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(292, 207)
        Me.Label7.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(127, 35)
        Me.Label7.TabIndex = 21
        Me.Label7.Text = ": کنترل موجودی منفی"
        '
        'ChkStockflag
        '
        Me.ChkStockflag.BackColor = System.Drawing.SystemColors.Control
        Me.ChkStockflag.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkStockflag.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChkStockflag.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ChkStockflag.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkStockflag.Location = New System.Drawing.Point(253, 197)
        Me.ChkStockflag.Margin = New System.Windows.Forms.Padding(6, 7, 6, 7)
        Me.ChkStockflag.Name = "ChkStockflag"
        Me.ChkStockflag.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkStockflag.Size = New System.Drawing.Size(27, 35)
        Me.ChkStockflag.TabIndex = 22
        Me.ChkStockflag.TabStop = False
        Me.ChkStockflag.UseVisualStyleBackColor = False
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(782, 125)
        Me.Label6.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(112, 35)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = ": کلاس انبار "
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CmbInvClass
        '
        Me.CmbInvClass.DisplayMember = "invClassName"
        Me.CmbInvClass.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbInvClass.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CmbInvClass.FormattingEnabled = True
        Me.CmbInvClass.Location = New System.Drawing.Point(610, 135)
        Me.CmbInvClass.Margin = New System.Windows.Forms.Padding(6, 7, 6, 7)
        Me.CmbInvClass.Name = "CmbInvClass"
        Me.CmbInvClass.Size = New System.Drawing.Size(164, 21)
        Me.CmbInvClass.TabIndex = 12
        Me.CmbInvClass.ValueMember = "invClassCode"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(455, 196)
        Me.Label5.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(86, 35)
        Me.Label5.TabIndex = 19
        Me.Label5.Text = ": مجازی"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ChkVirtualFlag
        '
        Me.ChkVirtualFlag.BackColor = System.Drawing.SystemColors.Control
        Me.ChkVirtualFlag.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkVirtualFlag.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChkVirtualFlag.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ChkVirtualFlag.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkVirtualFlag.Location = New System.Drawing.Point(431, 197)
        Me.ChkVirtualFlag.Margin = New System.Windows.Forms.Padding(6, 7, 6, 7)
        Me.ChkVirtualFlag.Name = "ChkVirtualFlag"
        Me.ChkVirtualFlag.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkVirtualFlag.Size = New System.Drawing.Size(27, 35)
        Me.ChkVirtualFlag.TabIndex = 20
        Me.ChkVirtualFlag.TabStop = False
        Me.ChkVirtualFlag.UseVisualStyleBackColor = False
        '
        'DetailCode
        '
        Me.DetailCode.AcceptsReturn = True
        Me.DetailCode.BackColor = System.Drawing.SystemColors.Window
        Me.DetailCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.DetailCode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DetailCode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.DetailCode.ForeColor = System.Drawing.Color.Black
        Me.DetailCode.Location = New System.Drawing.Point(611, 100)
        Me.DetailCode.Margin = New System.Windows.Forms.Padding(6, 7, 6, 7)
        Me.DetailCode.MaxLength = 6
        Me.DetailCode.Name = "DetailCode"
        Me.DetailCode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DetailCode.Size = New System.Drawing.Size(163, 21)
        Me.DetailCode.TabIndex = 7
        '
        'DetailDesc
        '
        Me.DetailDesc.AcceptsReturn = True
        Me.DetailDesc.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.DetailDesc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.DetailDesc.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DetailDesc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.DetailDesc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.DetailDesc.Location = New System.Drawing.Point(278, 100)
        Me.DetailDesc.Margin = New System.Windows.Forms.Padding(6, 7, 6, 7)
        Me.DetailDesc.MaxLength = 0
        Me.DetailDesc.Name = "DetailDesc"
        Me.DetailDesc.ReadOnly = True
        Me.DetailDesc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DetailDesc.Size = New System.Drawing.Size(321, 21)
        Me.DetailDesc.TabIndex = 8
        Me.DetailDesc.TabStop = False
        Me.DetailDesc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'InvCode
        '
        Me.InvCode.AcceptsReturn = True
        Me.InvCode.BackColor = System.Drawing.SystemColors.Window
        Me.InvCode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.InvCode.Enabled = False
        Me.InvCode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.InvCode.ForeColor = System.Drawing.Color.Black
        Me.InvCode.Location = New System.Drawing.Point(611, 30)
        Me.InvCode.Margin = New System.Windows.Forms.Padding(6, 7, 6, 7)
        Me.InvCode.MaxLength = 4
        Me.InvCode.Name = "InvCode"
        Me.InvCode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.InvCode.Size = New System.Drawing.Size(163, 21)
        Me.InvCode.TabIndex = 1
        '
        'Address
        '
        Me.Address.AcceptsReturn = True
        Me.Address.BackColor = System.Drawing.SystemColors.Window
        Me.Address.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Address.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Address.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Address.Location = New System.Drawing.Point(11, 64)
        Me.Address.Margin = New System.Windows.Forms.Padding(6, 7, 6, 7)
        Me.Address.MaxLength = 50
        Me.Address.Name = "Address"
        Me.Address.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Address.Size = New System.Drawing.Size(763, 21)
        Me.Address.TabIndex = 5
        Me.Address.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'InvName
        '
        Me.InvName.AcceptsReturn = True
        Me.InvName.BackColor = System.Drawing.SystemColors.Window
        Me.InvName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.InvName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.InvName.ForeColor = System.Drawing.SystemColors.WindowText
        Me.InvName.Location = New System.Drawing.Point(12, 30)
        Me.InvName.Margin = New System.Windows.Forms.Padding(6, 7, 6, 7)
        Me.InvName.MaxLength = 30
        Me.InvName.Name = "InvName"
        Me.InvName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.InvName.Size = New System.Drawing.Size(409, 21)
        Me.InvName.TabIndex = 3
        Me.InvName.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(787, 91)
        Me.Label3.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(112, 35)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = ":  تفصیل  "
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(784, 22)
        Me.Label1.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(112, 35)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = ": كد "
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(422, 22)
        Me.Label2.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(177, 35)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = ": نام شعبه / انبار "
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(785, 56)
        Me.Label4.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(112, 35)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = ": آدرس"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Frame4
        '
        Me.Frame4.BackColor = System.Drawing.SystemColors.Control
        Me.Frame4.Controls.Add(Me.ExpExcel)
        Me.Frame4.Controls.Add(Me.cmdExit)
        Me.Frame4.Controls.Add(Me.cmdDel)
        Me.Frame4.Controls.Add(Me.cmdIns)
        Me.Frame4.Controls.Add(Me.cmdSave)
        Me.Frame4.Dock = System.Windows.Forms.DockStyle.Left
        Me.Frame4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame4.Location = New System.Drawing.Point(0, 0)
        Me.Frame4.Margin = New System.Windows.Forms.Padding(6, 7, 6, 7)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.Padding = New System.Windows.Forms.Padding(6, 7, 6, 7)
        Me.Frame4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Frame4.Size = New System.Drawing.Size(161, 431)
        Me.Frame4.TabIndex = 1
        Me.Frame4.TabStop = False
        '
        'ExpExcel
        '
        Me.ExpExcel.BackColor = System.Drawing.SystemColors.Control
        Me.ExpExcel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ExpExcel.Image = CType(resources.GetObject("ExpExcel.Image"), System.Drawing.Image)
        Me.ExpExcel.Location = New System.Drawing.Point(26, 207)
        Me.ExpExcel.Margin = New System.Windows.Forms.Padding(6)
        Me.ExpExcel.Name = "ExpExcel"
        Me.ExpExcel.Size = New System.Drawing.Size(67, 30)
        Me.ExpExcel.TabIndex = 68
        Me.ExpExcel.UseVisualStyleBackColor = False
        '
        'cmdExit
        '
        Me.cmdExit.BackColor = System.Drawing.SystemColors.Control
        Me.cmdExit.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdExit.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdExit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdExit.Image = CType(resources.GetObject("cmdExit.Image"), System.Drawing.Image)
        Me.cmdExit.Location = New System.Drawing.Point(26, 271)
        Me.cmdExit.Margin = New System.Windows.Forms.Padding(6, 7, 6, 7)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdExit.Size = New System.Drawing.Size(67, 30)
        Me.cmdExit.TabIndex = 1
        Me.cmdExit.Text = "خروج"
        Me.cmdExit.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.cmdExit.UseVisualStyleBackColor = False
        '
        'cmdDel
        '
        Me.cmdDel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDel.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdDel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDel.Image = CType(resources.GetObject("cmdDel.Image"), System.Drawing.Image)
        Me.cmdDel.Location = New System.Drawing.Point(26, 151)
        Me.cmdDel.Margin = New System.Windows.Forms.Padding(6, 7, 6, 7)
        Me.cmdDel.Name = "cmdDel"
        Me.cmdDel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDel.Size = New System.Drawing.Size(67, 30)
        Me.cmdDel.TabIndex = 3
        Me.cmdDel.Text = "حذف"
        Me.cmdDel.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.cmdDel.UseVisualStyleBackColor = False
        '
        'cmdIns
        '
        Me.cmdIns.BackColor = System.Drawing.SystemColors.Control
        Me.cmdIns.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdIns.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdIns.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdIns.Image = CType(resources.GetObject("cmdIns.Image"), System.Drawing.Image)
        Me.cmdIns.Location = New System.Drawing.Point(26, 90)
        Me.cmdIns.Margin = New System.Windows.Forms.Padding(6, 7, 6, 7)
        Me.cmdIns.Name = "cmdIns"
        Me.cmdIns.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdIns.Size = New System.Drawing.Size(67, 30)
        Me.cmdIns.TabIndex = 2
        Me.cmdIns.Text = "اضافه"
        Me.cmdIns.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.cmdIns.UseVisualStyleBackColor = False
        '
        'cmdSave
        '
        Me.cmdSave.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSave.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSave.Enabled = False
        Me.cmdSave.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdSave.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSave.Image = CType(resources.GetObject("cmdSave.Image"), System.Drawing.Image)
        Me.cmdSave.Location = New System.Drawing.Point(26, 25)
        Me.cmdSave.Margin = New System.Windows.Forms.Padding(6, 7, 6, 7)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSave.Size = New System.Drawing.Size(67, 30)
        Me.cmdSave.TabIndex = 0
        Me.cmdSave.Text = "ثبت "
        Me.cmdSave.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.cmdSave.UseVisualStyleBackColor = False
        '
        'adcInventory
        '
        Me.adcInventory.AddNewItem = Nothing
        Me.adcInventory.AutoSize = False
        Me.adcInventory.BindingSource = Me.adcInventorySource
        Me.adcInventory.CountItem = Me.BindingNavigatorCountItem
        Me.adcInventory.DeleteItem = Nothing
        Me.adcInventory.Dock = System.Windows.Forms.DockStyle.Fill
        Me.adcInventory.ImageScalingSize = New System.Drawing.Size(28, 28)
        Me.adcInventory.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorMoveFirstItem, Me.BindingNavigatorMovePreviousItem, Me.BindingNavigatorSeparator, Me.BindingNavigatorPositionItem, Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator1, Me.BindingNavigatorMoveNextItem, Me.BindingNavigatorMoveLastItem, Me.BindingNavigatorSeparator2})
        Me.adcInventory.Location = New System.Drawing.Point(0, 0)
        Me.adcInventory.MoveFirstItem = Me.BindingNavigatorMoveFirstItem
        Me.adcInventory.MoveLastItem = Me.BindingNavigatorMoveLastItem
        Me.adcInventory.MoveNextItem = Me.BindingNavigatorMoveNextItem
        Me.adcInventory.MovePreviousItem = Me.BindingNavigatorMovePreviousItem
        Me.adcInventory.Name = "adcInventory"
        Me.adcInventory.PositionItem = Me.BindingNavigatorPositionItem
        Me.adcInventory.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.adcInventory.Size = New System.Drawing.Size(1924, 25)
        Me.adcInventory.TabIndex = 0
        Me.adcInventory.Text = "BindingNavigator1"
        '
        'BindingNavigatorCountItem
        '
        Me.BindingNavigatorCountItem.Name = "BindingNavigatorCountItem"
        Me.BindingNavigatorCountItem.Size = New System.Drawing.Size(35, 22)
        Me.BindingNavigatorCountItem.Text = "of {0}"
        Me.BindingNavigatorCountItem.ToolTipText = "Total number of items"
        '
        'BindingNavigatorMoveFirstItem
        '
        Me.BindingNavigatorMoveFirstItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveFirstItem.Image = CType(resources.GetObject("BindingNavigatorMoveFirstItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMoveFirstItem.Name = "BindingNavigatorMoveFirstItem"
        Me.BindingNavigatorMoveFirstItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveFirstItem.Size = New System.Drawing.Size(32, 22)
        Me.BindingNavigatorMoveFirstItem.Text = "Move first"
        '
        'BindingNavigatorMovePreviousItem
        '
        Me.BindingNavigatorMovePreviousItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMovePreviousItem.Image = CType(resources.GetObject("BindingNavigatorMovePreviousItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMovePreviousItem.Name = "BindingNavigatorMovePreviousItem"
        Me.BindingNavigatorMovePreviousItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMovePreviousItem.Size = New System.Drawing.Size(32, 22)
        Me.BindingNavigatorMovePreviousItem.Text = "Move previous"
        '
        'BindingNavigatorSeparator
        '
        Me.BindingNavigatorSeparator.Name = "BindingNavigatorSeparator"
        Me.BindingNavigatorSeparator.Size = New System.Drawing.Size(6, 25)
        '
        'BindingNavigatorPositionItem
        '
        Me.BindingNavigatorPositionItem.AccessibleName = "Position"
        Me.BindingNavigatorPositionItem.AutoSize = False
        Me.BindingNavigatorPositionItem.Name = "BindingNavigatorPositionItem"
        Me.BindingNavigatorPositionItem.Size = New System.Drawing.Size(84, 35)
        Me.BindingNavigatorPositionItem.Text = "0"
        Me.BindingNavigatorPositionItem.ToolTipText = "Current position"
        '
        'BindingNavigatorSeparator1
        '
        Me.BindingNavigatorSeparator1.Name = "BindingNavigatorSeparator1"
        Me.BindingNavigatorSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'BindingNavigatorMoveNextItem
        '
        Me.BindingNavigatorMoveNextItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveNextItem.Image = CType(resources.GetObject("BindingNavigatorMoveNextItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMoveNextItem.Name = "BindingNavigatorMoveNextItem"
        Me.BindingNavigatorMoveNextItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveNextItem.Size = New System.Drawing.Size(32, 22)
        Me.BindingNavigatorMoveNextItem.Text = "Move next"
        '
        'BindingNavigatorMoveLastItem
        '
        Me.BindingNavigatorMoveLastItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveLastItem.Image = CType(resources.GetObject("BindingNavigatorMoveLastItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMoveLastItem.Name = "BindingNavigatorMoveLastItem"
        Me.BindingNavigatorMoveLastItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveLastItem.Size = New System.Drawing.Size(32, 22)
        Me.BindingNavigatorMoveLastItem.Text = "Move last"
        '
        'BindingNavigatorSeparator2
        '
        Me.BindingNavigatorSeparator2.Name = "BindingNavigatorSeparator2"
        Me.BindingNavigatorSeparator2.Size = New System.Drawing.Size(6, 25)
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
        Me.SplitContainer1.Panel1.Controls.Add(Me.SplitMain)
        Me.SplitContainer1.Panel1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.adcInventory)
        Me.SplitContainer1.Panel2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.SplitContainer1.Size = New System.Drawing.Size(1924, 460)
        Me.SplitContainer1.SplitterDistance = 431
        Me.SplitContainer1.TabIndex = 0
        '
        'SplitMain
        '
        Me.SplitMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitMain.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitMain.Location = New System.Drawing.Point(0, 0)
        Me.SplitMain.Margin = New System.Windows.Forms.Padding(6, 7, 6, 7)
        Me.SplitMain.Name = "SplitMain"
        '
        'SplitMain.Panel1
        '
        Me.SplitMain.Panel1.Controls.Add(Me.GridInv)
        Me.SplitMain.Panel1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        '
        'SplitMain.Panel2
        '
        Me.SplitMain.Panel2.Controls.Add(Me.Frame2)
        Me.SplitMain.Panel2.Controls.Add(Me.Frame4)
        Me.SplitMain.Panel2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.SplitMain.Size = New System.Drawing.Size(1924, 431)
        Me.SplitMain.SplitterDistance = 853
        Me.SplitMain.SplitterWidth = 9
        Me.SplitMain.TabIndex = 2
        '
        'GridInv
        '
        Me.GridInv.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridInv.EmbeddedNavigator.Margin = New System.Windows.Forms.Padding(6, 7, 6, 7)
        Me.GridInv.Location = New System.Drawing.Point(0, 0)
        Me.GridInv.MainView = Me.GVInv
        Me.GridInv.Margin = New System.Windows.Forms.Padding(6, 7, 6, 7)
        Me.GridInv.Name = "GridInv"
        Me.GridInv.Size = New System.Drawing.Size(853, 431)
        Me.GridInv.TabIndex = 0
        Me.GridInv.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GVInv})
        '
        'GVInv
        '
        Me.GVInv.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn1, Me.GridColumn2, Me.GridColumn13, Me.GridColumn4, Me.GridColumn7, Me.GridColumn5, Me.GridColumn6, Me.GridColumn11, Me.GridColumn8, Me.GridColumn9, Me.GridColumn10, Me.GridColumn12, Me.GridColumn14, Me.GridColumn3, Me.GridColumn15})
        Me.GVInv.GridControl = Me.GridInv
        Me.GVInv.Name = "GVInv"
        Me.GVInv.OptionsBehavior.Editable = False
        Me.GVInv.OptionsFind.AlwaysVisible = True
        Me.GVInv.OptionsView.ShowGroupPanel = False
        '
        'GridColumn1
        '
        Me.GridColumn1.Caption = "کد"
        Me.GridColumn1.DisplayFormat.FormatString = "N0"
        Me.GridColumn1.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn1.FieldName = "InvCode"
        Me.GridColumn1.Name = "GridColumn1"
        Me.GridColumn1.Visible = True
        Me.GridColumn1.VisibleIndex = 0
        Me.GridColumn1.Width = 45
        '
        'GridColumn2
        '
        Me.GridColumn2.Caption = "نام"
        Me.GridColumn2.FieldName = "InvName"
        Me.GridColumn2.Name = "GridColumn2"
        Me.GridColumn2.Visible = True
        Me.GridColumn2.VisibleIndex = 1
        Me.GridColumn2.Width = 311
        '
        'GridColumn13
        '
        Me.GridColumn13.Caption = "نام مدیر"
        Me.GridColumn13.FieldName = "ManagerName"
        Me.GridColumn13.Name = "GridColumn13"
        Me.GridColumn13.Visible = True
        Me.GridColumn13.VisibleIndex = 2
        Me.GridColumn13.Width = 83
        '
        'GridColumn4
        '
        Me.GridColumn4.Caption = "کلاس"
        Me.GridColumn4.DisplayFormat.FormatString = "N0"
        Me.GridColumn4.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn4.FieldName = "invClass"
        Me.GridColumn4.Name = "GridColumn4"
        Me.GridColumn4.Visible = True
        Me.GridColumn4.VisibleIndex = 3
        Me.GridColumn4.Width = 50
        '
        'GridColumn7
        '
        Me.GridColumn7.Caption = "موجودی"
        Me.GridColumn7.DisplayFormat.FormatString = "B"
        Me.GridColumn7.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.GridColumn7.FieldName = "Stockflag"
        Me.GridColumn7.Name = "GridColumn7"
        Me.GridColumn7.Visible = True
        Me.GridColumn7.VisibleIndex = 4
        Me.GridColumn7.Width = 57
        '
        'GridColumn5
        '
        Me.GridColumn5.Caption = "کدتفصیل"
        Me.GridColumn5.DisplayFormat.FormatString = "N0"
        Me.GridColumn5.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn5.FieldName = "DetailCode"
        Me.GridColumn5.Name = "GridColumn5"
        Me.GridColumn5.Visible = True
        Me.GridColumn5.VisibleIndex = 5
        Me.GridColumn5.Width = 81
        '
        'GridColumn6
        '
        Me.GridColumn6.Caption = "مجاری"
        Me.GridColumn6.DisplayFormat.FormatString = "B"
        Me.GridColumn6.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.GridColumn6.FieldName = "virtualFlag"
        Me.GridColumn6.Name = "GridColumn6"
        Me.GridColumn6.Visible = True
        Me.GridColumn6.VisibleIndex = 8
        Me.GridColumn6.Width = 53
        '
        'GridColumn11
        '
        Me.GridColumn11.Caption = "فروش"
        Me.GridColumn11.DisplayFormat.FormatString = "B"
        Me.GridColumn11.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.GridColumn11.FieldName = "SalesAllow"
        Me.GridColumn11.Name = "GridColumn11"
        Me.GridColumn11.Visible = True
        Me.GridColumn11.VisibleIndex = 6
        Me.GridColumn11.Width = 56
        '
        'GridColumn8
        '
        Me.GridColumn8.Caption = "درصدتسهیم"
        Me.GridColumn8.DisplayFormat.FormatString = "N0"
        Me.GridColumn8.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn8.FieldName = "SharePer"
        Me.GridColumn8.Name = "GridColumn8"
        Me.GridColumn8.Visible = True
        Me.GridColumn8.VisibleIndex = 7
        Me.GridColumn8.Width = 87
        '
        'GridColumn9
        '
        Me.GridColumn9.Caption = "شماره حساب"
        Me.GridColumn9.FieldName = "Acountnumber"
        Me.GridColumn9.Name = "GridColumn9"
        Me.GridColumn9.Visible = True
        Me.GridColumn9.VisibleIndex = 9
        Me.GridColumn9.Width = 191
        '
        'GridColumn10
        '
        Me.GridColumn10.Caption = "کدپستی"
        Me.GridColumn10.FieldName = "Postalcode"
        Me.GridColumn10.Name = "GridColumn10"
        Me.GridColumn10.Visible = True
        Me.GridColumn10.VisibleIndex = 10
        Me.GridColumn10.Width = 122
        '
        'GridColumn12
        '
        Me.GridColumn12.Caption = "کداقتصادی"
        Me.GridColumn12.FieldName = "Econbranch"
        Me.GridColumn12.Name = "GridColumn12"
        Me.GridColumn12.Visible = True
        Me.GridColumn12.VisibleIndex = 11
        Me.GridColumn12.Width = 122
        '
        'GridColumn14
        '
        Me.GridColumn14.Caption = "شماره شبا"
        Me.GridColumn14.FieldName = "Shabanumberbranch"
        Me.GridColumn14.Name = "GridColumn14"
        Me.GridColumn14.Visible = True
        Me.GridColumn14.VisibleIndex = 12
        Me.GridColumn14.Width = 125
        '
        'GridColumn3
        '
        Me.GridColumn3.Caption = "شماره کارت بانکی"
        Me.GridColumn3.FieldName = "CardNumber"
        Me.GridColumn3.Name = "GridColumn3"
        Me.GridColumn3.Visible = True
        Me.GridColumn3.VisibleIndex = 14
        Me.GridColumn3.Width = 93
        '
        'GridColumn15
        '
        Me.GridColumn15.Caption = "شماره حساب کارت"
        Me.GridColumn15.FieldName = "Cardnobranch"
        Me.GridColumn15.Name = "GridColumn15"
        Me.GridColumn15.Visible = True
        Me.GridColumn15.VisibleIndex = 13
        Me.GridColumn15.Width = 130
        '
        'frmInv
        '
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.CancelButton = Me.cmdExit
        Me.ClientSize = New System.Drawing.Size(1924, 460)
        Me.ControlBox = False
        Me.Controls.Add(Me.SplitContainer1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.Location = New System.Drawing.Point(102, 141)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmInv"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "معرفي شعبه /انبار"
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        Me.Frame4.ResumeLayout(False)
        CType(Me.adcInventorySource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.adcInventory, System.ComponentModel.ISupportInitialize).EndInit()
        Me.adcInventory.ResumeLayout(False)
        Me.adcInventory.PerformLayout()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.SplitMain.Panel1.ResumeLayout(False)
        Me.SplitMain.Panel2.ResumeLayout(False)
        CType(Me.SplitMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitMain.ResumeLayout(False)
        CType(Me.GridInv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GVInv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents adcInventorySource As System.Windows.Forms.BindingSource
	Friend WithEvents adcInventory As System.Windows.Forms.BindingNavigator
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BindingNavigatorMoveFirstItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMovePreviousItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorPositionItem As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents BindingNavigatorSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorMoveNextItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMoveLastItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents ChkVirtualFlag As System.Windows.Forms.CheckBox
	Public WithEvents Label6 As System.Windows.Forms.Label
	Public WithEvents CmbInvClass As System.Windows.Forms.ComboBox
	Public WithEvents Label7 As System.Windows.Forms.Label
	Public WithEvents ChkStockflag As System.Windows.Forms.CheckBox
	Public WithEvents txtAddress2 As System.Windows.Forms.TextBox
	Public WithEvents Label8 As System.Windows.Forms.Label
	Public WithEvents txtSharePer As System.Windows.Forms.TextBox
	Public WithEvents Label9 As System.Windows.Forms.Label
	Public WithEvents txtTel As System.Windows.Forms.TextBox
	Public WithEvents Label10 As System.Windows.Forms.Label
	Public WithEvents txtAccountbranch As System.Windows.Forms.TextBox
	Public WithEvents Label14 As System.Windows.Forms.Label
	Public WithEvents txtEconbranch As System.Windows.Forms.TextBox
	Public WithEvents Label13 As System.Windows.Forms.Label
	Public WithEvents txtPostalcode As System.Windows.Forms.TextBox
	Public WithEvents Label12 As System.Windows.Forms.Label
	Public WithEvents txtVisitorPer As System.Windows.Forms.TextBox
	Public WithEvents Label11 As System.Windows.Forms.Label
	Public WithEvents Label15 As System.Windows.Forms.Label
	Public WithEvents ChkSalesAllow As System.Windows.Forms.CheckBox
	Public WithEvents txtShabanumberbranch As System.Windows.Forms.TextBox
	Public WithEvents Label16 As System.Windows.Forms.Label
	Public WithEvents txtCardnobranch As System.Windows.Forms.TextBox
	Public WithEvents Label17 As System.Windows.Forms.Label
	Public WithEvents txtRegionID As System.Windows.Forms.TextBox
	Public WithEvents Label18 As System.Windows.Forms.Label
	Friend WithEvents SplitMain As System.Windows.Forms.SplitContainer
    Friend WithEvents GridInv As DevExpress.XtraGrid.GridControl
    Friend WithEvents GVInv As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridColumn1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn4 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn5 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn6 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn7 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn8 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn9 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn10 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn11 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn12 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn13 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn14 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn3 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn15 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ExpExcel As System.Windows.Forms.Button
    Public WithEvents ChkBarcode As System.Windows.Forms.CheckBox
#End Region
End Class
