<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBatchAllocate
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
    Public WithEvents allocatedAmount As System.Windows.Forms.TextBox
    Public WithEvents remainAmount As System.Windows.Forms.TextBox
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents cmbPriority As System.Windows.Forms.ComboBox
    Public WithEvents toBatch As System.Windows.Forms.TextBox
    Public WithEvents fromBatch As System.Windows.Forms.TextBox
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
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBatchAllocate))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.allocatedAmount = New System.Windows.Forms.TextBox()
        Me.remainAmount = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmdOk = New System.Windows.Forms.Button()
        Me.fraMain = New System.Windows.Forms.GroupBox()
        Me.chkClosed = New System.Windows.Forms.CheckBox()
        Me.txtBatchDsc = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.cmbPriority = New System.Windows.Forms.ComboBox()
        Me.toBatch = New System.Windows.Forms.TextBox()
        Me.fromBatch = New System.Windows.Forms.TextBox()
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
        CType(Me.cmdAllocate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fgList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Frame1.Controls.Add(Me.allocatedAmount)
        Me.Frame1.Controls.Add(Me.remainAmount)
        Me.Frame1.Controls.Add(Me.Label6)
        Me.Frame1.Controls.Add(Me.cmdCancel)
        Me.Frame1.Controls.Add(Me.Label4)
        Me.Frame1.Controls.Add(Me.cmdOk)
        Me.Frame1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(0, 291)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Frame1.Size = New System.Drawing.Size(561, 68)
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
        Me.allocatedAmount.Location = New System.Drawing.Point(170, 16)
        Me.allocatedAmount.MaxLength = 20
        Me.allocatedAmount.Name = "allocatedAmount"
        Me.allocatedAmount.ReadOnly = True
        Me.allocatedAmount.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.allocatedAmount.Size = New System.Drawing.Size(90, 22)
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
        Me.remainAmount.Location = New System.Drawing.Point(8, 16)
        Me.remainAmount.MaxLength = 20
        Me.remainAmount.Name = "remainAmount"
        Me.remainAmount.ReadOnly = True
        Me.remainAmount.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.remainAmount.Size = New System.Drawing.Size(89, 22)
        Me.remainAmount.TabIndex = 17
        Me.remainAmount.TabStop = False
        Me.remainAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(276, 18)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(80, 14)
        Me.Label6.TabIndex = 20
        Me.Label6.Text = ": تخصيص يافته"
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCancel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel.Image = CType(resources.GetObject("cmdCancel.Image"), System.Drawing.Image)
        Me.cmdCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdCancel.Location = New System.Drawing.Point(390, 37)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmdCancel.Size = New System.Drawing.Size(76, 25)
        Me.cmdCancel.TabIndex = 7
        Me.cmdCancel.Text = "خروج"
        Me.cmdCancel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdCancel.UseVisualStyleBackColor = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(103, 19)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label4.Size = New System.Drawing.Size(37, 13)
        Me.Label4.TabIndex = 19
        Me.Label4.Text = "مانده :"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cmdOk
        '
        Me.cmdOk.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOk.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOk.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdOk.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdOk.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOk.Image = CType(resources.GetObject("cmdOk.Image"), System.Drawing.Image)
        Me.cmdOk.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdOk.Location = New System.Drawing.Point(472, 37)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmdOk.Size = New System.Drawing.Size(77, 25)
        Me.cmdOk.TabIndex = 6
        Me.cmdOk.Text = "تاييد"
        Me.cmdOk.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdOk.UseVisualStyleBackColor = False
        '
        'fraMain
        '
        Me.fraMain.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.fraMain.Controls.Add(Me.chkClosed)
        Me.fraMain.Controls.Add(Me.txtBatchDsc)
        Me.fraMain.Controls.Add(Me.Label9)
        Me.fraMain.Controls.Add(Me.cmbPriority)
        Me.fraMain.Controls.Add(Me.toBatch)
        Me.fraMain.Controls.Add(Me.fromBatch)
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
        Me.fraMain.Size = New System.Drawing.Size(561, 113)
        Me.fraMain.TabIndex = 9
        Me.fraMain.TabStop = False
        '
        'chkClosed
        '
        Me.chkClosed.BackColor = System.Drawing.Color.Silver
        Me.chkClosed.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkClosed.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkClosed.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkClosed.Location = New System.Drawing.Point(24, 49)
        Me.chkClosed.Name = "chkClosed"
        Me.chkClosed.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkClosed.Size = New System.Drawing.Size(81, 17)
        Me.chkClosed.TabIndex = 19
        Me.chkClosed.TabStop = False
        Me.chkClosed.Text = "فقط باز"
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
        Me.txtBatchDsc.Location = New System.Drawing.Point(118, 80)
        Me.txtBatchDsc.MaxLength = 20
        Me.txtBatchDsc.Name = "txtBatchDsc"
        Me.txtBatchDsc.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtBatchDsc.Size = New System.Drawing.Size(64, 21)
        Me.txtBatchDsc.TabIndex = 16
        Me.txtBatchDsc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(189, 83)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label9.Size = New System.Drawing.Size(145, 13)
        Me.Label9.TabIndex = 18
        Me.Label9.Text = "بچ فروشنده / شماره سفارش "
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cmbPriority
        '
        Me.cmbPriority.BackColor = System.Drawing.SystemColors.Window
        Me.cmbPriority.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbPriority.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmbPriority.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbPriority.Items.AddRange(New Object() {"بچ فروشنده /سفارش", "موجودي", "تاريخ انقضا،", "شماره سري"})
        Me.cmbPriority.Location = New System.Drawing.Point(340, 80)
        Me.cmbPriority.Name = "cmbPriority"
        Me.cmbPriority.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmbPriority.Size = New System.Drawing.Size(159, 21)
        Me.cmbPriority.TabIndex = 3
        '
        'toBatch
        '
        Me.toBatch.AcceptsReturn = True
        Me.toBatch.BackColor = System.Drawing.SystemColors.Window
        Me.toBatch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.toBatch.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.toBatch.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.toBatch.ForeColor = System.Drawing.SystemColors.WindowText
        Me.toBatch.Location = New System.Drawing.Point(118, 45)
        Me.toBatch.MaxLength = 20
        Me.toBatch.Name = "toBatch"
        Me.toBatch.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.toBatch.Size = New System.Drawing.Size(65, 21)
        Me.toBatch.TabIndex = 2
        Me.toBatch.Text = "999999"
        Me.toBatch.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'fromBatch
        '
        Me.fromBatch.AcceptsReturn = True
        Me.fromBatch.BackColor = System.Drawing.SystemColors.Window
        Me.fromBatch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.fromBatch.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.fromBatch.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.fromBatch.ForeColor = System.Drawing.SystemColors.WindowText
        Me.fromBatch.Location = New System.Drawing.Point(251, 46)
        Me.fromBatch.MaxLength = 20
        Me.fromBatch.Name = "fromBatch"
        Me.fromBatch.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.fromBatch.Size = New System.Drawing.Size(64, 21)
        Me.fromBatch.TabIndex = 1
        Me.fromBatch.Text = "1"
        Me.fromBatch.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_cmdAllocate_0
        '
        Me._cmdAllocate_0.BackColor = System.Drawing.SystemColors.Control
        Me._cmdAllocate_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdAllocate_0.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me._cmdAllocate_0.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._cmdAllocate_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdAllocate.SetIndex(Me._cmdAllocate_0, CType(0, Short))
        Me._cmdAllocate_0.Location = New System.Drawing.Point(24, 76)
        Me._cmdAllocate_0.Name = "_cmdAllocate_0"
        Me._cmdAllocate_0.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._cmdAllocate_0.Size = New System.Drawing.Size(65, 25)
        Me._cmdAllocate_0.TabIndex = 4
        Me._cmdAllocate_0.Text = "تخصيص"
        Me._cmdAllocate_0.UseVisualStyleBackColor = False
        '
        'totAmount
        '
        Me.totAmount.AcceptsReturn = True
        Me.totAmount.BackColor = System.Drawing.SystemColors.Window
        Me.totAmount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.totAmount.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.totAmount.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.totAmount.ForeColor = System.Drawing.SystemColors.WindowText
        Me.totAmount.Location = New System.Drawing.Point(410, 48)
        Me.totAmount.MaxLength = 20
        Me.totAmount.Name = "totAmount"
        Me.totAmount.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.totAmount.Size = New System.Drawing.Size(89, 21)
        Me.totAmount.TabIndex = 0
        Me.totAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtGoodCode
        '
        Me.txtGoodCode.AcceptsReturn = True
        Me.txtGoodCode.BackColor = System.Drawing.SystemColors.Window
        Me.txtGoodCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtGoodCode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtGoodCode.Enabled = False
        Me.txtGoodCode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtGoodCode.ForeColor = System.Drawing.Color.Black
        Me.txtGoodCode.Location = New System.Drawing.Point(410, 16)
        Me.txtGoodCode.MaxLength = 20
        Me.txtGoodCode.Name = "txtGoodCode"
        Me.txtGoodCode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtGoodCode.Size = New System.Drawing.Size(90, 21)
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
        Me.txtGoodName.Location = New System.Drawing.Point(24, 16)
        Me.txtGoodName.MaxLength = 8
        Me.txtGoodName.Name = "txtGoodName"
        Me.txtGoodName.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtGoodName.Size = New System.Drawing.Size(380, 21)
        Me.txtGoodName.TabIndex = 10
        Me.txtGoodName.TabStop = False
        Me.txtGoodName.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(506, 80)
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
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(189, 50)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label1.Size = New System.Drawing.Size(42, 13)
        Me.Label1.TabIndex = 14
        Me.Label1.Text = "تا سري"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(342, 50)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label7.Size = New System.Drawing.Size(43, 13)
        Me.Label7.TabIndex = 13
        Me.Label7.Text = "از سري"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(506, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label2.Size = New System.Drawing.Size(39, 13)
        Me.Label2.TabIndex = 12
        Me.Label2.Text = "مقدار :"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(506, 16)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(32, 14)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = ": كالا"
        '
        'fgList
        '
        Me.fgList.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.XpThemes
        Me.fgList.Cols = 7
        Me.fgList.ColumnInfo = resources.GetString("fgList.ColumnInfo")
        Me.fgList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fgList.Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDKbdMouse
        Me.fgList.ExplorerBar = C1.Win.C1FlexGrid.Classic.ExplorerBarSettings.flexExSortShow
        Me.fgList.ExtendLastCol = True
        Me.fgList.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.fgList.GridColorFixed = System.Drawing.SystemColors.ControlDark
        Me.fgList.Location = New System.Drawing.Point(0, 113)
        Me.fgList.Name = "fgList"
        Me.fgList.NodeClosedPicture = Nothing
        Me.fgList.NodeOpenPicture = Nothing
        Me.fgList.OutlineCol = -1
        Me.fgList.Rows = 2
        Me.fgList.Size = New System.Drawing.Size(561, 178)
        Me.fgList.StyleInfo = resources.GetString("fgList.StyleInfo")
        Me.fgList.TabIndex = 17
        Me.fgList.TreeColor = System.Drawing.Color.DarkGray
        Me.fgList.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2007Silver
        '
        'frmBatchAllocate
        '
        Me.AcceptButton = Me._cmdAllocate_0
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(561, 359)
        Me.ControlBox = False
        Me.Controls.Add(Me.fgList)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.fraMain)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(133, 108)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmBatchAllocate"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "تخصيص سري ساخت"
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.fraMain.ResumeLayout(False)
        Me.fraMain.PerformLayout()
        CType(Me.cmdAllocate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fgList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents fgList As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
    Public WithEvents txtBatchDsc As System.Windows.Forms.TextBox
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents chkClosed As System.Windows.Forms.CheckBox
#End Region
End Class
