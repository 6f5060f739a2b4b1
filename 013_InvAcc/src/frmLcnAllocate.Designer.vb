<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLcnAllocate
    Inherits DevExpress.XtraEditors.XtraForm
#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLcnAllocate))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.allocatedAmount = New System.Windows.Forms.TextBox()
        Me.remainAmount = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmdOk = New System.Windows.Forms.Button()
        Me.fraMain = New System.Windows.Forms.GroupBox()
        Me.txtFinancYear = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtAmount = New System.Windows.Forms.TextBox()
        Me.LblAmountMain = New System.Windows.Forms.Label()
        Me.CmbDivType = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtGCode = New System.Windows.Forms.TextBox()
        Me.TxtGName = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtBatchYear = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TxtBatchNo = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.ToLcn = New C1.Win.C1Input.C1DropDownControl()
        Me.fromLcn = New C1.Win.C1Input.C1DropDownControl()
        Me.chkClosed = New System.Windows.Forms.CheckBox()
        Me.txtBatchDsc = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.cmbPriority = New System.Windows.Forms.ComboBox()
        Me._cmdAllocate_0 = New System.Windows.Forms.Button()
        Me.totAmount = New System.Windows.Forms.TextBox()
        Me.txtGoodCode = New System.Windows.Forms.TextBox()
        Me.txtGoodName = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cmdAllocate = New Microsoft.VisualBasic.Compatibility.VB6.ButtonArray(Me.components)
        Me.fgList = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.Frame1.SuspendLayout()
        Me.fraMain.SuspendLayout()
        CType(Me.ToLcn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fromLcn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdAllocate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fgList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.Color.Transparent
        Me.Frame1.Controls.Add(Me.allocatedAmount)
        Me.Frame1.Controls.Add(Me.remainAmount)
        Me.Frame1.Controls.Add(Me.Label6)
        Me.Frame1.Controls.Add(Me.cmdCancel)
        Me.Frame1.Controls.Add(Me.Label4)
        Me.Frame1.Controls.Add(Me.cmdOk)
        Me.Frame1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(0, 252)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Frame1.Size = New System.Drawing.Size(890, 59)
        Me.Frame1.TabIndex = 16
        Me.Frame1.TabStop = False
        '
        'allocatedAmount
        '
        Me.allocatedAmount.AcceptsReturn = True
        Me.allocatedAmount.BackColor = System.Drawing.SystemColors.Window
        Me.allocatedAmount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.allocatedAmount.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.allocatedAmount.ForeColor = System.Drawing.Color.Red
        Me.allocatedAmount.Location = New System.Drawing.Point(131, 20)
        Me.allocatedAmount.MaxLength = 20
        Me.allocatedAmount.Name = "allocatedAmount"
        Me.allocatedAmount.ReadOnly = True
        Me.allocatedAmount.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.allocatedAmount.Size = New System.Drawing.Size(77, 21)
        Me.allocatedAmount.TabIndex = 18
        Me.allocatedAmount.TabStop = False
        '
        'remainAmount
        '
        Me.remainAmount.AcceptsReturn = True
        Me.remainAmount.BackColor = System.Drawing.SystemColors.Window
        Me.remainAmount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.remainAmount.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.remainAmount.ForeColor = System.Drawing.Color.Red
        Me.remainAmount.Location = New System.Drawing.Point(5, 19)
        Me.remainAmount.MaxLength = 20
        Me.remainAmount.Name = "remainAmount"
        Me.remainAmount.ReadOnly = True
        Me.remainAmount.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.remainAmount.Size = New System.Drawing.Size(77, 21)
        Me.remainAmount.TabIndex = 17
        Me.remainAmount.TabStop = False
        Me.remainAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(214, 21)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(80, 14)
        Me.Label6.TabIndex = 20
        Me.Label6.Text = ": تخصيص يافته"
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCancel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel.Image = CType(resources.GetObject("cmdCancel.Image"), System.Drawing.Image)
        Me.cmdCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdCancel.Location = New System.Drawing.Point(739, 20)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmdCancel.Size = New System.Drawing.Size(66, 28)
        Me.cmdCancel.TabIndex = 7
        Me.cmdCancel.Text = "خروج"
        Me.cmdCancel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdCancel.UseVisualStyleBackColor = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(88, 22)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label4.Size = New System.Drawing.Size(37, 13)
        Me.Label4.TabIndex = 19
        Me.Label4.Text = "مانده :"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cmdOk
        '
        Me.cmdOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdOk.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOk.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOk.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdOk.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdOk.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOk.Image = CType(resources.GetObject("cmdOk.Image"), System.Drawing.Image)
        Me.cmdOk.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdOk.Location = New System.Drawing.Point(811, 19)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmdOk.Size = New System.Drawing.Size(66, 28)
        Me.cmdOk.TabIndex = 6
        Me.cmdOk.Text = "تاييد"
        Me.cmdOk.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdOk.UseVisualStyleBackColor = False
        '
        'fraMain
        '
        Me.fraMain.BackColor = System.Drawing.Color.Transparent
        Me.fraMain.Controls.Add(Me.txtFinancYear)
        Me.fraMain.Controls.Add(Me.Label13)
        Me.fraMain.Controls.Add(Me.txtAmount)
        Me.fraMain.Controls.Add(Me.LblAmountMain)
        Me.fraMain.Controls.Add(Me.CmbDivType)
        Me.fraMain.Controls.Add(Me.Label12)
        Me.fraMain.Controls.Add(Me.txtGCode)
        Me.fraMain.Controls.Add(Me.TxtGName)
        Me.fraMain.Controls.Add(Me.Label11)
        Me.fraMain.Controls.Add(Me.txtBatchYear)
        Me.fraMain.Controls.Add(Me.Label10)
        Me.fraMain.Controls.Add(Me.TxtBatchNo)
        Me.fraMain.Controls.Add(Me.Label8)
        Me.fraMain.Controls.Add(Me.ToLcn)
        Me.fraMain.Controls.Add(Me.fromLcn)
        Me.fraMain.Controls.Add(Me.chkClosed)
        Me.fraMain.Controls.Add(Me.txtBatchDsc)
        Me.fraMain.Controls.Add(Me.Label9)
        Me.fraMain.Controls.Add(Me.cmbPriority)
        Me.fraMain.Controls.Add(Me._cmdAllocate_0)
        Me.fraMain.Controls.Add(Me.totAmount)
        Me.fraMain.Controls.Add(Me.txtGoodCode)
        Me.fraMain.Controls.Add(Me.txtGoodName)
        Me.fraMain.Controls.Add(Me.Label3)
        Me.fraMain.Controls.Add(Me.Label1)
        Me.fraMain.Controls.Add(Me.Label7)
        Me.fraMain.Controls.Add(Me.Label2)
        Me.fraMain.Controls.Add(Me.Label5)
        Me.fraMain.Dock = System.Windows.Forms.DockStyle.Top
        Me.fraMain.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraMain.Location = New System.Drawing.Point(0, 0)
        Me.fraMain.Name = "fraMain"
        Me.fraMain.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.fraMain.Size = New System.Drawing.Size(890, 98)
        Me.fraMain.TabIndex = 9
        Me.fraMain.TabStop = False
        '
        'txtFinancYear
        '
        Me.txtFinancYear.AcceptsReturn = True
        Me.txtFinancYear.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFinancYear.BackColor = System.Drawing.SystemColors.Window
        Me.txtFinancYear.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFinancYear.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFinancYear.Enabled = False
        Me.txtFinancYear.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtFinancYear.ForeColor = System.Drawing.Color.Black
        Me.txtFinancYear.Location = New System.Drawing.Point(12, 12)
        Me.txtFinancYear.MaxLength = 20
        Me.txtFinancYear.Name = "txtFinancYear"
        Me.txtFinancYear.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtFinancYear.Size = New System.Drawing.Size(54, 21)
        Me.txtFinancYear.TabIndex = 68
        '
        'Label13
        '
        Me.Label13.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(70, 15)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(35, 14)
        Me.Label13.TabIndex = 69
        Me.Label13.Text = ":سال"
        '
        'txtAmount
        '
        Me.txtAmount.AcceptsReturn = True
        Me.txtAmount.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtAmount.BackColor = System.Drawing.SystemColors.Window
        Me.txtAmount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAmount.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtAmount.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtAmount.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtAmount.Location = New System.Drawing.Point(771, 41)
        Me.txtAmount.MaxLength = 20
        Me.txtAmount.Name = "txtAmount"
        Me.txtAmount.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtAmount.Size = New System.Drawing.Size(67, 21)
        Me.txtAmount.TabIndex = 67
        Me.txtAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LblAmountMain
        '
        Me.LblAmountMain.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblAmountMain.AutoSize = True
        Me.LblAmountMain.BackColor = System.Drawing.Color.Transparent
        Me.LblAmountMain.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblAmountMain.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.LblAmountMain.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblAmountMain.Location = New System.Drawing.Point(528, 44)
        Me.LblAmountMain.Name = "LblAmountMain"
        Me.LblAmountMain.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.LblAmountMain.Size = New System.Drawing.Size(80, 13)
        Me.LblAmountMain.TabIndex = 66
        Me.LblAmountMain.Text = "مقدار شیرینگ :"
        Me.LblAmountMain.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'CmbDivType
        '
        Me.CmbDivType.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmbDivType.BackColor = System.Drawing.SystemColors.Window
        Me.CmbDivType.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmbDivType.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CmbDivType.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CmbDivType.Items.AddRange(New Object() {"شیرینگ", "پالت"})
        Me.CmbDivType.Location = New System.Drawing.Point(609, 40)
        Me.CmbDivType.Name = "CmbDivType"
        Me.CmbDivType.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CmbDivType.Size = New System.Drawing.Size(76, 21)
        Me.CmbDivType.TabIndex = 64
        '
        'Label12
        '
        Me.Label12.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(691, 43)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label12.Size = New System.Drawing.Size(77, 13)
        Me.Label12.TabIndex = 65
        Me.Label12.Text = "مبنای تقسیم :"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtGCode
        '
        Me.txtGCode.AcceptsReturn = True
        Me.txtGCode.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtGCode.BackColor = System.Drawing.SystemColors.Window
        Me.txtGCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtGCode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtGCode.Enabled = False
        Me.txtGCode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtGCode.ForeColor = System.Drawing.Color.Black
        Me.txtGCode.Location = New System.Drawing.Point(353, 12)
        Me.txtGCode.MaxLength = 20
        Me.txtGCode.Name = "txtGCode"
        Me.txtGCode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtGCode.Size = New System.Drawing.Size(66, 21)
        Me.txtGCode.TabIndex = 61
        '
        'TxtGName
        '
        Me.TxtGName.AcceptsReturn = True
        Me.TxtGName.BackColor = System.Drawing.SystemColors.Window
        Me.TxtGName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtGName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtGName.Enabled = False
        Me.TxtGName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TxtGName.ForeColor = System.Drawing.Color.Black
        Me.TxtGName.Location = New System.Drawing.Point(110, 12)
        Me.TxtGName.MaxLength = 8
        Me.TxtGName.Name = "TxtGName"
        Me.TxtGName.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TxtGName.Size = New System.Drawing.Size(237, 21)
        Me.TxtGName.TabIndex = 62
        Me.TxtGName.TabStop = False
        Me.TxtGName.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label11
        '
        Me.Label11.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(425, 17)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(68, 14)
        Me.Label11.TabIndex = 63
        Me.Label11.Text = ":تامین کننده"
        '
        'txtBatchYear
        '
        Me.txtBatchYear.AcceptsReturn = True
        Me.txtBatchYear.BackColor = System.Drawing.SystemColors.Window
        Me.txtBatchYear.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBatchYear.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBatchYear.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtBatchYear.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtBatchYear.Location = New System.Drawing.Point(531, 69)
        Me.txtBatchYear.MaxLength = 20
        Me.txtBatchYear.Name = "txtBatchYear"
        Me.txtBatchYear.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtBatchYear.Size = New System.Drawing.Size(52, 21)
        Me.txtBatchYear.TabIndex = 59
        Me.txtBatchYear.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(589, 73)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label10.Size = New System.Drawing.Size(42, 13)
        Me.Label10.TabIndex = 60
        Me.Label10.Text = "سال بچ"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TxtBatchNo
        '
        Me.TxtBatchNo.AcceptsReturn = True
        Me.TxtBatchNo.BackColor = System.Drawing.SystemColors.Window
        Me.TxtBatchNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtBatchNo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtBatchNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TxtBatchNo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtBatchNo.Location = New System.Drawing.Point(427, 69)
        Me.TxtBatchNo.MaxLength = 20
        Me.TxtBatchNo.Name = "TxtBatchNo"
        Me.TxtBatchNo.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TxtBatchNo.Size = New System.Drawing.Size(72, 21)
        Me.TxtBatchNo.TabIndex = 57
        Me.TxtBatchNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(505, 73)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label8.Size = New System.Drawing.Size(18, 13)
        Me.Label8.TabIndex = 58
        Me.Label8.Text = "بچ"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'ToLcn
        '
        Me.ToLcn.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ToLcn.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ToLcn.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.ToLcn.Location = New System.Drawing.Point(88, 40)
        Me.ToLcn.Name = "ToLcn"
        Me.ToLcn.ShowContextMenu = False
        Me.ToLcn.ShowFocusRectangle = True
        Me.ToLcn.Size = New System.Drawing.Size(142, 19)
        Me.ToLcn.TabIndex = 56
        Me.ToLcn.TabStop = False
        Me.ToLcn.Tag = Nothing
        Me.ToLcn.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown
        '
        'fromLcn
        '
        Me.fromLcn.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.fromLcn.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.fromLcn.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.fromLcn.Location = New System.Drawing.Point(275, 40)
        Me.fromLcn.Name = "fromLcn"
        Me.fromLcn.ShowContextMenu = False
        Me.fromLcn.ShowFocusRectangle = True
        Me.fromLcn.Size = New System.Drawing.Size(142, 19)
        Me.fromLcn.TabIndex = 55
        Me.fromLcn.TabStop = False
        Me.fromLcn.Tag = Nothing
        Me.fromLcn.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown
        '
        'chkClosed
        '
        Me.chkClosed.BackColor = System.Drawing.Color.Transparent
        Me.chkClosed.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkClosed.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkClosed.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkClosed.Location = New System.Drawing.Point(12, 42)
        Me.chkClosed.Name = "chkClosed"
        Me.chkClosed.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkClosed.Size = New System.Drawing.Size(80, 18)
        Me.chkClosed.TabIndex = 19
        Me.chkClosed.TabStop = False
        Me.chkClosed.Text = "موجودی دار"
        Me.chkClosed.UseVisualStyleBackColor = False
        '
        'txtBatchDsc
        '
        Me.txtBatchDsc.AcceptsReturn = True
        Me.txtBatchDsc.BackColor = System.Drawing.SystemColors.Window
        Me.txtBatchDsc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBatchDsc.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBatchDsc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtBatchDsc.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtBatchDsc.Location = New System.Drawing.Point(88, 69)
        Me.txtBatchDsc.MaxLength = 20
        Me.txtBatchDsc.Name = "txtBatchDsc"
        Me.txtBatchDsc.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtBatchDsc.Size = New System.Drawing.Size(220, 21)
        Me.txtBatchDsc.TabIndex = 16
        Me.txtBatchDsc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(314, 72)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label9.Size = New System.Drawing.Size(101, 13)
        Me.Label9.TabIndex = 18
        Me.Label9.Text = "بچ فروشنده#انقضاء "
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cmbPriority
        '
        Me.cmbPriority.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbPriority.BackColor = System.Drawing.SystemColors.Window
        Me.cmbPriority.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbPriority.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmbPriority.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbPriority.Items.AddRange(New Object() {"کدکالاوسری", "تامین کننده", "مکان GPS", "مکان RFID", "گروه کالایی"})
        Me.cmbPriority.Location = New System.Drawing.Point(637, 69)
        Me.cmbPriority.Name = "cmbPriority"
        Me.cmbPriority.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmbPriority.Size = New System.Drawing.Size(200, 21)
        Me.cmbPriority.TabIndex = 3
        '
        '_cmdAllocate_0
        '
        Me._cmdAllocate_0.BackColor = System.Drawing.SystemColors.Control
        Me._cmdAllocate_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdAllocate_0.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me._cmdAllocate_0.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._cmdAllocate_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdAllocate.SetIndex(Me._cmdAllocate_0, CType(0, Short))
        Me._cmdAllocate_0.Location = New System.Drawing.Point(12, 67)
        Me._cmdAllocate_0.Name = "_cmdAllocate_0"
        Me._cmdAllocate_0.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._cmdAllocate_0.Size = New System.Drawing.Size(63, 24)
        Me._cmdAllocate_0.TabIndex = 4
        Me._cmdAllocate_0.Text = "تخصيص"
        Me._cmdAllocate_0.UseVisualStyleBackColor = False
        '
        'totAmount
        '
        Me.totAmount.AcceptsReturn = True
        Me.totAmount.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.totAmount.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.totAmount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.totAmount.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.totAmount.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.totAmount.ForeColor = System.Drawing.SystemColors.Info
        Me.totAmount.Location = New System.Drawing.Point(466, 41)
        Me.totAmount.MaxLength = 20
        Me.totAmount.Name = "totAmount"
        Me.totAmount.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.totAmount.Size = New System.Drawing.Size(61, 21)
        Me.totAmount.TabIndex = 0
        Me.totAmount.Text = "0"
        Me.totAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtGoodCode
        '
        Me.txtGoodCode.AcceptsReturn = True
        Me.txtGoodCode.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtGoodCode.BackColor = System.Drawing.SystemColors.Window
        Me.txtGoodCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtGoodCode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtGoodCode.Enabled = False
        Me.txtGoodCode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtGoodCode.ForeColor = System.Drawing.Color.Black
        Me.txtGoodCode.Location = New System.Drawing.Point(771, 14)
        Me.txtGoodCode.MaxLength = 20
        Me.txtGoodCode.Name = "txtGoodCode"
        Me.txtGoodCode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtGoodCode.Size = New System.Drawing.Size(66, 21)
        Me.txtGoodCode.TabIndex = 8
        '
        'txtGoodName
        '
        Me.txtGoodName.AcceptsReturn = True
        Me.txtGoodName.BackColor = System.Drawing.SystemColors.Window
        Me.txtGoodName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtGoodName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtGoodName.Enabled = False
        Me.txtGoodName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtGoodName.ForeColor = System.Drawing.Color.Black
        Me.txtGoodName.Location = New System.Drawing.Point(496, 14)
        Me.txtGoodName.MaxLength = 8
        Me.txtGoodName.Name = "txtGoodName"
        Me.txtGoodName.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtGoodName.Size = New System.Drawing.Size(269, 21)
        Me.txtGoodName.TabIndex = 10
        Me.txtGoodName.TabStop = False
        Me.txtGoodName.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(844, 71)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label3.Size = New System.Drawing.Size(43, 13)
        Me.Label3.TabIndex = 15
        Me.Label3.Text = "اولويت :"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(234, 42)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label1.Size = New System.Drawing.Size(38, 13)
        Me.Label1.TabIndex = 14
        Me.Label1.Text = "تا مکان"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(422, 42)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label7.Size = New System.Drawing.Size(39, 13)
        Me.Label7.TabIndex = 13
        Me.Label7.Text = "از مکان"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(844, 44)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label2.Size = New System.Drawing.Size(39, 13)
        Me.Label2.TabIndex = 12
        Me.Label2.Text = "مقدار :"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(845, 14)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(32, 14)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = ": كالا"
        '
        'fgList
        '
        Me.fgList.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.XpThemes
        Me.fgList.Cols = 13
        Me.fgList.ColumnInfo = resources.GetString("fgList.ColumnInfo")
        Me.fgList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fgList.Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDKbdMouse
        Me.fgList.ExplorerBar = C1.Win.C1FlexGrid.Classic.ExplorerBarSettings.flexExSortShow
        Me.fgList.ExtendLastCol = True
        Me.fgList.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.fgList.GridColorFixed = System.Drawing.SystemColors.ControlDark
        Me.fgList.Location = New System.Drawing.Point(0, 98)
        Me.fgList.Name = "fgList"
        Me.fgList.NodeClosedPicture = Nothing
        Me.fgList.NodeOpenPicture = Nothing
        Me.fgList.OutlineCol = -1
        Me.fgList.Rows = 2
        Me.fgList.Size = New System.Drawing.Size(890, 154)
        Me.fgList.StyleInfo = resources.GetString("fgList.StyleInfo")
        Me.fgList.TabIndex = 17
        Me.fgList.TreeColor = System.Drawing.Color.DarkGray
        Me.fgList.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2010Silver
        '
        'frmLcnAllocate
        '
        Me.AcceptButton = Me._cmdAllocate_0
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(890, 311)
        Me.ControlBox = False
        Me.Controls.Add(Me.fgList)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.fraMain)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(133, 108)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmLcnAllocate"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "تخصيص مکان"
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.fraMain.ResumeLayout(False)
        Me.fraMain.PerformLayout()
        CType(Me.ToLcn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fromLcn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdAllocate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fgList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

	End Sub
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents allocatedAmount As System.Windows.Forms.TextBox
	Public WithEvents remainAmount As System.Windows.Forms.TextBox
	Public WithEvents Label6 As System.Windows.Forms.Label
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	Public WithEvents cmbPriority As System.Windows.Forms.ComboBox
	Public WithEvents _cmdAllocate_0 As System.Windows.Forms.Button
	Public WithEvents totAmount As System.Windows.Forms.TextBox
	Public WithEvents txtGoodCode As System.Windows.Forms.TextBox
	Public WithEvents txtGoodName As System.Windows.Forms.TextBox
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents Label7 As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents fraMain As System.Windows.Forms.GroupBox
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	Public WithEvents cmdOk As System.Windows.Forms.Button
	Public WithEvents cmdAllocate As Microsoft.VisualBasic.Compatibility.VB6.ButtonArray
#End Region 
	Friend WithEvents fgList As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
    Public WithEvents txtBatchDsc As System.Windows.Forms.TextBox
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents chkClosed As System.Windows.Forms.CheckBox
    Friend WithEvents fromLcn As C1.Win.C1Input.C1DropDownControl
    Friend WithEvents ToLcn As C1.Win.C1Input.C1DropDownControl
    Public WithEvents txtBatchYear As System.Windows.Forms.TextBox
    Public WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents TxtBatchNo As System.Windows.Forms.TextBox
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents txtGCode As System.Windows.Forms.TextBox
    Public WithEvents TxtGName As System.Windows.Forms.TextBox
    Public WithEvents Label11 As System.Windows.Forms.Label
    Public WithEvents CmbDivType As System.Windows.Forms.ComboBox
    Public WithEvents Label12 As System.Windows.Forms.Label
    Public WithEvents txtAmount As System.Windows.Forms.TextBox
    Public WithEvents LblAmountMain As System.Windows.Forms.Label
    Public WithEvents txtFinancYear As System.Windows.Forms.TextBox
    Public WithEvents Label13 As System.Windows.Forms.Label
End Class
