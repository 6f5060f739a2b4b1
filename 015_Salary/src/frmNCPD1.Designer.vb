<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNCPD1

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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents txtSumAmount As System.Windows.Forms.TextBox
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Frame2 As System.Windows.Forms.GroupBox
    Public WithEvents cmdSave As System.Windows.Forms.Button
    Public WithEvents cmdExit As System.Windows.Forms.Button
    Public WithEvents newButton As System.Windows.Forms.Button
    Public WithEvents Likesave As System.Windows.Forms.Button
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents cboMonth As System.Windows.Forms.ComboBox
    Public WithEvents chkExist As System.Windows.Forms.CheckBox
    Public WithEvents btnLookup As System.Windows.Forms.Button
    Public WithEvents Option2 As System.Windows.Forms.RadioButton
    Public WithEvents Option1 As System.Windows.Forms.RadioButton
    Public WithEvents txtYear As System.Windows.Forms.TextBox
    Public WithEvents Picture1 As System.Windows.Forms.PictureBox
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmNCPD1))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ImpExcel = New System.Windows.Forms.Button()
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me.txtSumAmount = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.cmdExit = New System.Windows.Forms.Button()
        Me.newButton = New System.Windows.Forms.Button()
        Me.Likesave = New System.Windows.Forms.Button()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.cboMonth = New System.Windows.Forms.ComboBox()
        Me.chkExist = New System.Windows.Forms.CheckBox()
        Me.btnLookup = New System.Windows.Forms.Button()
        Me.Option2 = New System.Windows.Forms.RadioButton()
        Me.Option1 = New System.Windows.Forms.RadioButton()
        Me.txtYear = New System.Windows.Forms.TextBox()
        Me.Picture1 = New System.Windows.Forms.PictureBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.VSFlexGrid1 = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.VSFlexGrid2 = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.cboNoe = New System.Windows.Forms.ComboBox()
        Me.OpenFileDialogExcel = New System.Windows.Forms.OpenFileDialog()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.SplitContainer3 = New System.Windows.Forms.SplitContainer()
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.Frame2.SuspendLayout()
        Me.Frame1.SuspendLayout()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.VSFlexGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.VSFlexGrid2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.SplitContainer3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer3.Panel1.SuspendLayout()
        Me.SplitContainer3.Panel2.SuspendLayout()
        Me.SplitContainer3.SuspendLayout()
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        Me.SuspendLayout()
        '
        'ImpExcel
        '
        Me.ImpExcel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ImpExcel.Image = CType(resources.GetObject("ImpExcel.Image"), System.Drawing.Image)
        Me.ImpExcel.Location = New System.Drawing.Point(378, 12)
        Me.ImpExcel.Name = "ImpExcel"
        Me.ImpExcel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ImpExcel.Size = New System.Drawing.Size(87, 29)
        Me.ImpExcel.TabIndex = 18
        Me.ImpExcel.Text = "اکسل"
        Me.ImpExcel.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.ToolTip1.SetToolTip(Me.ImpExcel, "مقادیر از فایل اکسل")
        Me.ImpExcel.UseVisualStyleBackColor = False
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.txtSumAmount)
        Me.Frame2.Controls.Add(Me.Label4)
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(500, 3)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Frame2.Size = New System.Drawing.Size(370, 45)
        Me.Frame2.TabIndex = 18
        Me.Frame2.TabStop = False
        '
        'txtSumAmount
        '
        Me.txtSumAmount.AcceptsReturn = True
        Me.txtSumAmount.BackColor = System.Drawing.SystemColors.Window
        Me.txtSumAmount.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSumAmount.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSumAmount.Location = New System.Drawing.Point(3, 14)
        Me.txtSumAmount.MaxLength = 0
        Me.txtSumAmount.Name = "txtSumAmount"
        Me.txtSumAmount.ReadOnly = True
        Me.txtSumAmount.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtSumAmount.Size = New System.Drawing.Size(301, 22)
        Me.txtSumAmount.TabIndex = 19
        Me.txtSumAmount.Text = "0"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.Color.Blue
        Me.Label4.Location = New System.Drawing.Point(309, 17)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label4.Size = New System.Drawing.Size(56, 16)
        Me.Label4.TabIndex = 20
        Me.Label4.Text = "جمع مبالغ :"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cmdSave
        '
        Me.cmdSave.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSave.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSave.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdSave.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSave.Image = CType(resources.GetObject("cmdSave.Image"), System.Drawing.Image)
        Me.cmdSave.Location = New System.Drawing.Point(285, 13)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSave.Size = New System.Drawing.Size(87, 29)
        Me.cmdSave.TabIndex = 17
        Me.cmdSave.Text = "ثبت"
        Me.cmdSave.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.cmdSave.UseVisualStyleBackColor = False
        '
        'cmdExit
        '
        Me.cmdExit.BackColor = System.Drawing.SystemColors.Control
        Me.cmdExit.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdExit.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdExit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdExit.Image = CType(resources.GetObject("cmdExit.Image"), System.Drawing.Image)
        Me.cmdExit.Location = New System.Drawing.Point(7, 13)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdExit.Size = New System.Drawing.Size(87, 29)
        Me.cmdExit.TabIndex = 16
        Me.cmdExit.Text = "خروج"
        Me.cmdExit.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.cmdExit.UseVisualStyleBackColor = False
        '
        'newButton
        '
        Me.newButton.BackColor = System.Drawing.SystemColors.Control
        Me.newButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.newButton.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.newButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.newButton.Image = CType(resources.GetObject("newButton.Image"), System.Drawing.Image)
        Me.newButton.Location = New System.Drawing.Point(193, 13)
        Me.newButton.Name = "newButton"
        Me.newButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.newButton.Size = New System.Drawing.Size(87, 29)
        Me.newButton.TabIndex = 15
        Me.newButton.Text = " جديد"
        Me.newButton.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.newButton.UseVisualStyleBackColor = False
        '
        'Likesave
        '
        Me.Likesave.BackColor = System.Drawing.SystemColors.Control
        Me.Likesave.Cursor = System.Windows.Forms.Cursors.Default
        Me.Likesave.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Likesave.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Likesave.Image = CType(resources.GetObject("Likesave.Image"), System.Drawing.Image)
        Me.Likesave.Location = New System.Drawing.Point(100, 12)
        Me.Likesave.Name = "Likesave"
        Me.Likesave.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Likesave.Size = New System.Drawing.Size(87, 29)
        Me.Likesave.TabIndex = 14
        Me.Likesave.Text = " مشابه "
        Me.Likesave.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.Likesave.UseVisualStyleBackColor = False
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.ImpExcel)
        Me.Frame1.Controls.Add(Me.newButton)
        Me.Frame1.Controls.Add(Me.cmdSave)
        Me.Frame1.Controls.Add(Me.Likesave)
        Me.Frame1.Controls.Add(Me.cmdExit)
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(3, 3)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Frame1.Size = New System.Drawing.Size(473, 45)
        Me.Frame1.TabIndex = 13
        Me.Frame1.TabStop = False
        '
        'cboMonth
        '
        Me.cboMonth.BackColor = System.Drawing.SystemColors.Window
        Me.cboMonth.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboMonth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMonth.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboMonth.Location = New System.Drawing.Point(201, 12)
        Me.cboMonth.Name = "cboMonth"
        Me.cboMonth.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cboMonth.Size = New System.Drawing.Size(161, 22)
        Me.cboMonth.TabIndex = 3
        '
        'chkExist
        '
        Me.chkExist.BackColor = System.Drawing.Color.Transparent
        Me.chkExist.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkExist.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkExist.Location = New System.Drawing.Point(119, 111)
        Me.chkExist.Name = "chkExist"
        Me.chkExist.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkExist.Size = New System.Drawing.Size(183, 20)
        Me.chkExist.TabIndex = 8
        Me.chkExist.Text = "فقط مبالغ غير صفر"
        Me.chkExist.UseVisualStyleBackColor = False
        '
        'btnLookup
        '
        Me.btnLookup.BackColor = System.Drawing.SystemColors.Control
        Me.btnLookup.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnLookup.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btnLookup.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnLookup.Image = CType(resources.GetObject("btnLookup.Image"), System.Drawing.Image)
        Me.btnLookup.Location = New System.Drawing.Point(22, 102)
        Me.btnLookup.Name = "btnLookup"
        Me.btnLookup.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnLookup.Size = New System.Drawing.Size(89, 42)
        Me.btnLookup.TabIndex = 0
        Me.btnLookup.Text = "مشاهده"
        Me.btnLookup.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.btnLookup.UseVisualStyleBackColor = False
        '
        'Option2
        '
        Me.Option2.BackColor = System.Drawing.Color.Transparent
        Me.Option2.Checked = True
        Me.Option2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Option2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Option2.Location = New System.Drawing.Point(22, 7)
        Me.Option2.Name = "Option2"
        Me.Option2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Option2.Size = New System.Drawing.Size(111, 23)
        Me.Option2.TabIndex = 6
        Me.Option2.TabStop = True
        Me.Option2.Text = "كسور"
        Me.Option2.UseVisualStyleBackColor = False
        '
        'Option1
        '
        Me.Option1.BackColor = System.Drawing.Color.Transparent
        Me.Option1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Option1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Option1.Location = New System.Drawing.Point(195, 7)
        Me.Option1.Name = "Option1"
        Me.Option1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Option1.Size = New System.Drawing.Size(106, 23)
        Me.Option1.TabIndex = 5
        Me.Option1.TabStop = True
        Me.Option1.Text = "مزايا"
        Me.Option1.UseVisualStyleBackColor = False
        '
        'txtYear
        '
        Me.txtYear.AcceptsReturn = True
        Me.txtYear.BackColor = System.Drawing.SystemColors.Window
        Me.txtYear.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtYear.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtYear.Location = New System.Drawing.Point(649, 12)
        Me.txtYear.MaxLength = 4
        Me.txtYear.Name = "txtYear"
        Me.txtYear.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtYear.Size = New System.Drawing.Size(49, 22)
        Me.txtYear.TabIndex = 2
        Me.txtYear.Text = "1399"
        Me.txtYear.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Picture1
        '
        Me.Picture1.BackColor = System.Drawing.SystemColors.Control
        Me.Picture1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Picture1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Picture1.Location = New System.Drawing.Point(0, 0)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Picture1.Size = New System.Drawing.Size(0, 0)
        Me.Picture1.TabIndex = 12
        Me.Picture1.TabStop = False
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(891, 21)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label5.Size = New System.Drawing.Size(104, 16)
        Me.Label5.TabIndex = 21
        Me.Label5.Text = "F5 : اصلاح عمومي مبلغ"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(291, 50)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(26, 16)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "نوع"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(368, 14)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(56, 16)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "ماه"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(704, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(63, 16)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "سال"
        '
        'VSFlexGrid1
        '
        Me.VSFlexGrid1.AutoSearch = C1.Win.C1FlexGrid.AutoSearchEnum.FromTop
        Me.VSFlexGrid1.BackColorAlternate = System.Drawing.SystemColors.Info
        Me.VSFlexGrid1.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.XpThemes
        Me.VSFlexGrid1.Cols = 4
        Me.VSFlexGrid1.ColumnInfo = "4,1,0,0,0,90,Columns:0{Width:36;Name:""RowId"";Caption:""رديف"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "1{Width:83;Name:""PCode"";Caption:""كد پرسنلي"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "2{Width:310;Name:""Lname"";Caption:""نام خانوادگي"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "3{Name:""Fn" & _
    "ame"";Caption:""نام"";}" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.VSFlexGrid1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.VSFlexGrid1.Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDKbdMouse
        Me.VSFlexGrid1.ExplorerBar = C1.Win.C1FlexGrid.Classic.ExplorerBarSettings.flexExSortShow
        Me.VSFlexGrid1.ExtendLastCol = True
        Me.VSFlexGrid1.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.VSFlexGrid1.GridColorFixed = System.Drawing.SystemColors.ControlDark
        Me.VSFlexGrid1.Location = New System.Drawing.Point(0, 46)
        Me.VSFlexGrid1.Name = "VSFlexGrid1"
        Me.VSFlexGrid1.NodeClosedPicture = Nothing
        Me.VSFlexGrid1.NodeOpenPicture = Nothing
        Me.VSFlexGrid1.OutlineCol = -1
        Me.VSFlexGrid1.Rows = 2
        Me.VSFlexGrid1.Size = New System.Drawing.Size(792, 129)
        Me.VSFlexGrid1.StyleInfo = resources.GetString("VSFlexGrid1.StyleInfo")
        Me.VSFlexGrid1.TabIndex = 27
        Me.VSFlexGrid1.TreeColor = System.Drawing.Color.DarkGray
        Me.VSFlexGrid1.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2010Silver
        '
        'VSFlexGrid2
        '
        Me.VSFlexGrid2.AutoSearch = C1.Win.C1FlexGrid.AutoSearchEnum.FromTop
        Me.VSFlexGrid2.BackColorAlternate = System.Drawing.SystemColors.Info
        Me.VSFlexGrid2.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.XpThemes
        Me.VSFlexGrid2.ColumnInfo = resources.GetString("VSFlexGrid2.ColumnInfo")
        Me.VSFlexGrid2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.VSFlexGrid2.Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDKbdMouse
        Me.VSFlexGrid2.ExplorerBar = C1.Win.C1FlexGrid.Classic.ExplorerBarSettings.flexExSortShow
        Me.VSFlexGrid2.ExtendLastCol = True
        Me.VSFlexGrid2.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.VSFlexGrid2.GridColorFixed = System.Drawing.SystemColors.ControlDark
        Me.VSFlexGrid2.Location = New System.Drawing.Point(0, 0)
        Me.VSFlexGrid2.Name = "VSFlexGrid2"
        Me.VSFlexGrid2.NodeClosedPicture = Nothing
        Me.VSFlexGrid2.NodeOpenPicture = Nothing
        Me.VSFlexGrid2.OutlineCol = -1
        Me.VSFlexGrid2.Rows = 2
        Me.VSFlexGrid2.Size = New System.Drawing.Size(1172, 312)
        Me.VSFlexGrid2.StyleInfo = resources.GetString("VSFlexGrid2.StyleInfo")
        Me.VSFlexGrid2.TabIndex = 28
        Me.VSFlexGrid2.TreeColor = System.Drawing.Color.DarkGray
        Me.VSFlexGrid2.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2010Silver
        '
        'cboNoe
        '
        Me.cboNoe.FormattingEnabled = True
        Me.cboNoe.Location = New System.Drawing.Point(9, 48)
        Me.cboNoe.Name = "cboNoe"
        Me.cboNoe.Size = New System.Drawing.Size(274, 22)
        Me.cboNoe.TabIndex = 29
        '
        'OpenFileDialogExcel
        '
        Me.OpenFileDialogExcel.DefaultExt = "*.XlSX|*.XLS"
        Me.OpenFileDialogExcel.Filter = "Excel|*.Xls|Excel 2007|*.Xlsx"
        Me.OpenFileDialogExcel.Title = "تعیین مسیر فایل اکسل"
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.IsSplitterFixed = True
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.SplitContainer3)
        Me.SplitContainer1.Panel1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.SplitContainer2)
        Me.SplitContainer1.Panel2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.SplitContainer1.Size = New System.Drawing.Size(1172, 558)
        Me.SplitContainer1.SplitterDistance = 175
        Me.SplitContainer1.TabIndex = 30
        '
        'SplitContainer3
        '
        Me.SplitContainer3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer3.IsSplitterFixed = True
        Me.SplitContainer3.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer3.Name = "SplitContainer3"
        '
        'SplitContainer3.Panel1
        '
        Me.SplitContainer3.Panel1.Controls.Add(Me.Label1)
        Me.SplitContainer3.Panel1.Controls.Add(Me.txtYear)
        Me.SplitContainer3.Panel1.Controls.Add(Me.Label2)
        Me.SplitContainer3.Panel1.Controls.Add(Me.VSFlexGrid1)
        Me.SplitContainer3.Panel1.Controls.Add(Me.cboMonth)
        Me.SplitContainer3.Panel1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        '
        'SplitContainer3.Panel2
        '
        Me.SplitContainer3.Panel2.Controls.Add(Me.Option1)
        Me.SplitContainer3.Panel2.Controls.Add(Me.cboNoe)
        Me.SplitContainer3.Panel2.Controls.Add(Me.Option2)
        Me.SplitContainer3.Panel2.Controls.Add(Me.Label3)
        Me.SplitContainer3.Panel2.Controls.Add(Me.btnLookup)
        Me.SplitContainer3.Panel2.Controls.Add(Me.chkExist)
        Me.SplitContainer3.Panel2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.SplitContainer3.Size = New System.Drawing.Size(1172, 175)
        Me.SplitContainer3.SplitterDistance = 792
        Me.SplitContainer3.SplitterWidth = 3
        Me.SplitContainer3.TabIndex = 0
        '
        'SplitContainer2
        '
        Me.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer2.IsSplitterFixed = True
        Me.SplitContainer2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer2.Name = "SplitContainer2"
        Me.SplitContainer2.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.Controls.Add(Me.VSFlexGrid2)
        Me.SplitContainer2.Panel1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.Controls.Add(Me.Label5)
        Me.SplitContainer2.Panel2.Controls.Add(Me.Frame1)
        Me.SplitContainer2.Panel2.Controls.Add(Me.Frame2)
        Me.SplitContainer2.Panel2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.SplitContainer2.Size = New System.Drawing.Size(1172, 379)
        Me.SplitContainer2.SplitterDistance = 312
        Me.SplitContainer2.TabIndex = 0
        '
        'frmNCPD1
        '
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1172, 558)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.Picture1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmNCPD1"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "مزايا و كسور غير مستمر ماهانه"
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        Me.Frame1.ResumeLayout(False)
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.VSFlexGrid1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.VSFlexGrid2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.SplitContainer3.Panel1.ResumeLayout(False)
        Me.SplitContainer3.Panel1.PerformLayout()
        Me.SplitContainer3.Panel2.ResumeLayout(False)
        Me.SplitContainer3.Panel2.PerformLayout()
        CType(Me.SplitContainer3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer3.ResumeLayout(False)
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents VSFlexGrid1 As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
    Friend WithEvents VSFlexGrid2 As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
    Friend WithEvents cboNoe As System.Windows.Forms.ComboBox
    Friend WithEvents ImpExcel As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialogExcel As OpenFileDialog
    Friend WithEvents SplitContainer1 As SplitContainer
    Friend WithEvents SplitContainer3 As SplitContainer
    Friend WithEvents SplitContainer2 As SplitContainer
End Class
