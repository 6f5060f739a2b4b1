<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmObsrvIntAsstant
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
    Public WithEvents cmdExit As System.Windows.Forms.Button
    Public WithEvents cmdShowDoc As System.Windows.Forms.Button
    Public WithEvents cmdPrint As System.Windows.Forms.Button
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents CrystalReport1 As AxCrystal.AxCrystalReport
    Public WithEvents SumCred As System.Windows.Forms.TextBox
    Public WithEvents SumDebt As System.Windows.Forms.TextBox
    Public WithEvents SSFrame2 As System.Windows.Forms.GroupBox
    Public WithEvents RemainCred As System.Windows.Forms.TextBox
    Public WithEvents RemainDebt As System.Windows.Forms.TextBox
    Public WithEvents SSFrame3 As System.Windows.Forms.GroupBox
    Public WithEvents Command1 As System.Windows.Forms.Button
    Public WithEvents AsstantCode As System.Windows.Forms.TextBox
    Public WithEvents AsstantDesc As System.Windows.Forms.TextBox
    Public WithEvents FinancYear As System.Windows.Forms.TextBox
    Public WithEvents cmdHelp As System.Windows.Forms.Button
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents SSFrame1 As System.Windows.Forms.GroupBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmObsrvIntAsstant))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me.Command1 = New System.Windows.Forms.Button
        Me.Frame1 = New System.Windows.Forms.GroupBox
        Me.cmdExit = New System.Windows.Forms.Button
        Me.cmdShowDoc = New System.Windows.Forms.Button
        Me.cmdPrint = New System.Windows.Forms.Button
        Me.CrystalReport1 = New AxCrystal.AxCrystalReport
        Me.SSFrame2 = New System.Windows.Forms.GroupBox
        Me.SumCred = New System.Windows.Forms.TextBox
        Me.SumDebt = New System.Windows.Forms.TextBox
        Me.SSFrame3 = New System.Windows.Forms.GroupBox
        Me.RemainCred = New System.Windows.Forms.TextBox
        Me.RemainDebt = New System.Windows.Forms.TextBox
        Me.SSFrame1 = New System.Windows.Forms.GroupBox
        Me.SDocDate = New System.Windows.Forms.MaskedTextBox
        Me.EDocDate = New System.Windows.Forms.MaskedTextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtTcost = New System.Windows.Forms.TextBox
        Me.txtFcost = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.AsstantCode = New System.Windows.Forms.TextBox
        Me.AsstantDesc = New System.Windows.Forms.TextBox
        Me.FinancYear = New System.Windows.Forms.TextBox
        Me.cmdHelp = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.DataGrid1 = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
        Me.BindingSource1 = New System.Windows.Forms.BindingSource(Me.components)
        Me.BindingNavigator1 = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel
        Me.BindingNavigatorMoveFirstItem = New System.Windows.Forms.ToolStripButton
        Me.BindingNavigatorMovePreviousItem = New System.Windows.Forms.ToolStripButton
        Me.BindingNavigatorSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.BindingNavigatorPositionItem = New System.Windows.Forms.ToolStripTextBox
        Me.BindingNavigatorSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.BindingNavigatorMoveNextItem = New System.Windows.Forms.ToolStripButton
        Me.BindingNavigatorMoveLastItem = New System.Windows.Forms.ToolStripButton
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.Frame1.SuspendLayout()
        CType(Me.CrystalReport1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SSFrame2.SuspendLayout()
        Me.SSFrame3.SuspendLayout()
        Me.SSFrame1.SuspendLayout()
        CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BindingSource1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BindingNavigator1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BindingNavigator1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Command1
        '
        Me.Command1.BackColor = System.Drawing.SystemColors.Control
        Me.Command1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Command1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command1.Image = CType(resources.GetObject("Command1.Image"), System.Drawing.Image)
        Me.Command1.Location = New System.Drawing.Point(18, 48)
        Me.Command1.Name = "Command1"
        Me.Command1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Command1.Size = New System.Drawing.Size(45, 35)
        Me.Command1.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.Command1, "بازيابي")
        Me.Command1.UseVisualStyleBackColor = False
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.cmdExit)
        Me.Frame1.Controls.Add(Me.cmdShowDoc)
        Me.Frame1.Controls.Add(Me.cmdPrint)
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(320, 413)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Frame1.Size = New System.Drawing.Size(485, 84)
        Me.Frame1.TabIndex = 21
        Me.Frame1.TabStop = False
        '
        'cmdExit
        '
        Me.cmdExit.BackColor = System.Drawing.SystemColors.Control
        Me.cmdExit.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdExit.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdExit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdExit.Image = CType(resources.GetObject("cmdExit.Image"), System.Drawing.Image)
        Me.cmdExit.Location = New System.Drawing.Point(20, 24)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdExit.Size = New System.Drawing.Size(73, 43)
        Me.cmdExit.TabIndex = 24
        Me.cmdExit.Text = "خروج"
        Me.cmdExit.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.cmdExit.UseVisualStyleBackColor = False
        '
        'cmdShowDoc
        '
        Me.cmdShowDoc.BackColor = System.Drawing.SystemColors.Control
        Me.cmdShowDoc.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdShowDoc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdShowDoc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdShowDoc.Image = CType(resources.GetObject("cmdShowDoc.Image"), System.Drawing.Image)
        Me.cmdShowDoc.Location = New System.Drawing.Point(375, 24)
        Me.cmdShowDoc.Name = "cmdShowDoc"
        Me.cmdShowDoc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdShowDoc.Size = New System.Drawing.Size(86, 43)
        Me.cmdShowDoc.TabIndex = 23
        Me.cmdShowDoc.Text = "مشاهده سند"
        Me.cmdShowDoc.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.cmdShowDoc.UseVisualStyleBackColor = False
        '
        'cmdPrint
        '
        Me.cmdPrint.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPrint.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdPrint.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdPrint.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdPrint.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPrint.Image = CType(resources.GetObject("cmdPrint.Image"), System.Drawing.Image)
        Me.cmdPrint.Location = New System.Drawing.Point(211, 24)
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdPrint.Size = New System.Drawing.Size(73, 43)
        Me.cmdPrint.TabIndex = 22
        Me.cmdPrint.Text = "چاپ"
        Me.cmdPrint.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.cmdPrint.UseVisualStyleBackColor = False
        '
        'CrystalReport1
        '
        Me.CrystalReport1.Enabled = True
        Me.CrystalReport1.Location = New System.Drawing.Point(531, 239)
        Me.CrystalReport1.Name = "CrystalReport1"
        Me.CrystalReport1.OcxState = CType(resources.GetObject("CrystalReport1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.CrystalReport1.Size = New System.Drawing.Size(28, 28)
        Me.CrystalReport1.TabIndex = 22
        '
        'SSFrame2
        '
        Me.SSFrame2.BackColor = System.Drawing.SystemColors.Control
        Me.SSFrame2.Controls.Add(Me.SumCred)
        Me.SSFrame2.Controls.Add(Me.SumDebt)
        Me.SSFrame2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.SSFrame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SSFrame2.Location = New System.Drawing.Point(6, 413)
        Me.SSFrame2.Name = "SSFrame2"
        Me.SSFrame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SSFrame2.Size = New System.Drawing.Size(305, 41)
        Me.SSFrame2.TabIndex = 5
        Me.SSFrame2.TabStop = False
        Me.SSFrame2.Text = "جمع"
        '
        'SumCred
        '
        Me.SumCred.AcceptsReturn = True
        Me.SumCred.BackColor = System.Drawing.SystemColors.Window
        Me.SumCred.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.SumCred.Enabled = False
        Me.SumCred.ForeColor = System.Drawing.Color.Black
        Me.SumCred.Location = New System.Drawing.Point(12, 14)
        Me.SumCred.MaxLength = 0
        Me.SumCred.Name = "SumCred"
        Me.SumCred.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SumCred.Size = New System.Drawing.Size(145, 21)
        Me.SumCred.TabIndex = 19
        Me.SumCred.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'SumDebt
        '
        Me.SumDebt.AcceptsReturn = True
        Me.SumDebt.BackColor = System.Drawing.SystemColors.Window
        Me.SumDebt.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.SumDebt.Enabled = False
        Me.SumDebt.ForeColor = System.Drawing.Color.Black
        Me.SumDebt.Location = New System.Drawing.Point(160, 14)
        Me.SumDebt.MaxLength = 0
        Me.SumDebt.Name = "SumDebt"
        Me.SumDebt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SumDebt.Size = New System.Drawing.Size(137, 21)
        Me.SumDebt.TabIndex = 18
        Me.SumDebt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'SSFrame3
        '
        Me.SSFrame3.BackColor = System.Drawing.SystemColors.Control
        Me.SSFrame3.Controls.Add(Me.RemainCred)
        Me.SSFrame3.Controls.Add(Me.RemainDebt)
        Me.SSFrame3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.SSFrame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SSFrame3.Location = New System.Drawing.Point(6, 453)
        Me.SSFrame3.Name = "SSFrame3"
        Me.SSFrame3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SSFrame3.Size = New System.Drawing.Size(305, 41)
        Me.SSFrame3.TabIndex = 6
        Me.SSFrame3.TabStop = False
        Me.SSFrame3.Text = "مانده"
        '
        'RemainCred
        '
        Me.RemainCred.AcceptsReturn = True
        Me.RemainCred.BackColor = System.Drawing.SystemColors.Window
        Me.RemainCred.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.RemainCred.Enabled = False
        Me.RemainCred.ForeColor = System.Drawing.Color.Black
        Me.RemainCred.Location = New System.Drawing.Point(12, 14)
        Me.RemainCred.MaxLength = 0
        Me.RemainCred.Name = "RemainCred"
        Me.RemainCred.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RemainCred.Size = New System.Drawing.Size(145, 21)
        Me.RemainCred.TabIndex = 17
        Me.RemainCred.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'RemainDebt
        '
        Me.RemainDebt.AcceptsReturn = True
        Me.RemainDebt.BackColor = System.Drawing.SystemColors.Window
        Me.RemainDebt.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.RemainDebt.Enabled = False
        Me.RemainDebt.ForeColor = System.Drawing.Color.Black
        Me.RemainDebt.Location = New System.Drawing.Point(160, 14)
        Me.RemainDebt.MaxLength = 0
        Me.RemainDebt.Name = "RemainDebt"
        Me.RemainDebt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RemainDebt.Size = New System.Drawing.Size(137, 21)
        Me.RemainDebt.TabIndex = 15
        Me.RemainDebt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'SSFrame1
        '
        Me.SSFrame1.BackColor = System.Drawing.SystemColors.Control
        Me.SSFrame1.Controls.Add(Me.SDocDate)
        Me.SSFrame1.Controls.Add(Me.EDocDate)
        Me.SSFrame1.Controls.Add(Me.Label2)
        Me.SSFrame1.Controls.Add(Me.Label1)
        Me.SSFrame1.Controls.Add(Me.txtTcost)
        Me.SSFrame1.Controls.Add(Me.txtFcost)
        Me.SSFrame1.Controls.Add(Me.Label5)
        Me.SSFrame1.Controls.Add(Me.Label6)
        Me.SSFrame1.Controls.Add(Me.Command1)
        Me.SSFrame1.Controls.Add(Me.AsstantCode)
        Me.SSFrame1.Controls.Add(Me.AsstantDesc)
        Me.SSFrame1.Controls.Add(Me.FinancYear)
        Me.SSFrame1.Controls.Add(Me.cmdHelp)
        Me.SSFrame1.Controls.Add(Me.Label3)
        Me.SSFrame1.Controls.Add(Me.Label4)
        Me.SSFrame1.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.SSFrame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SSFrame1.Location = New System.Drawing.Point(0, 0)
        Me.SSFrame1.Name = "SSFrame1"
        Me.SSFrame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SSFrame1.Size = New System.Drawing.Size(805, 89)
        Me.SSFrame1.TabIndex = 7
        Me.SSFrame1.TabStop = False
        Me.SSFrame1.Text = "محدوده مشاهده"
        '
        'SDocDate
        '
        Me.SDocDate.AllowPromptAsInput = False
        Me.SDocDate.Enabled = False
        Me.SDocDate.Location = New System.Drawing.Point(253, 14)
        Me.SDocDate.Mask = "####/##/##"
        Me.SDocDate.Name = "SDocDate"
        Me.SDocDate.Size = New System.Drawing.Size(86, 22)
        Me.SDocDate.TabIndex = 55
        '
        'EDocDate
        '
        Me.EDocDate.AllowPromptAsInput = False
        Me.EDocDate.Enabled = False
        Me.EDocDate.Location = New System.Drawing.Point(89, 14)
        Me.EDocDate.Mask = "####/##/##"
        Me.EDocDate.Name = "EDocDate"
        Me.EDocDate.Size = New System.Drawing.Size(87, 22)
        Me.EDocDate.TabIndex = 56
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(345, 17)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(49, 17)
        Me.Label2.TabIndex = 58
        Me.Label2.Text = ": ازتاريخ "
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(182, 17)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(49, 17)
        Me.Label1.TabIndex = 57
        Me.Label1.Text = ": تاتاريخ "
        '
        'txtTcost
        '
        Me.txtTcost.AcceptsReturn = True
        Me.txtTcost.BackColor = System.Drawing.SystemColors.Window
        Me.txtTcost.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTcost.Enabled = False
        Me.txtTcost.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtTcost.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTcost.Location = New System.Drawing.Point(89, 51)
        Me.txtTcost.MaxLength = 4
        Me.txtTcost.Name = "txtTcost"
        Me.txtTcost.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTcost.Size = New System.Drawing.Size(87, 21)
        Me.txtTcost.TabIndex = 54
        '
        'txtFcost
        '
        Me.txtFcost.AcceptsReturn = True
        Me.txtFcost.BackColor = System.Drawing.SystemColors.Window
        Me.txtFcost.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFcost.Enabled = False
        Me.txtFcost.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtFcost.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFcost.Location = New System.Drawing.Point(253, 52)
        Me.txtFcost.MaxLength = 4
        Me.txtFcost.Name = "txtFcost"
        Me.txtFcost.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtFcost.Size = New System.Drawing.Size(86, 21)
        Me.txtFcost.TabIndex = 53
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(345, 55)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(73, 17)
        Me.Label5.TabIndex = 52
        Me.Label5.Text = ": ازمرکز "
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(182, 54)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(86, 17)
        Me.Label6.TabIndex = 51
        Me.Label6.Text = ": تامرکز "
        '
        'AsstantCode
        '
        Me.AsstantCode.AcceptsReturn = True
        Me.AsstantCode.BackColor = System.Drawing.SystemColors.Window
        Me.AsstantCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.AsstantCode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.AsstantCode.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.AsstantCode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.AsstantCode.Location = New System.Drawing.Point(627, 55)
        Me.AsstantCode.MaxLength = 6
        Me.AsstantCode.Name = "AsstantCode"
        Me.AsstantCode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.AsstantCode.Size = New System.Drawing.Size(74, 22)
        Me.AsstantCode.TabIndex = 3
        '
        'AsstantDesc
        '
        Me.AsstantDesc.AcceptsReturn = True
        Me.AsstantDesc.BackColor = System.Drawing.SystemColors.Window
        Me.AsstantDesc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.AsstantDesc.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.AsstantDesc.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.AsstantDesc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.AsstantDesc.Location = New System.Drawing.Point(424, 55)
        Me.AsstantDesc.MaxLength = 0
        Me.AsstantDesc.Name = "AsstantDesc"
        Me.AsstantDesc.ReadOnly = True
        Me.AsstantDesc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.AsstantDesc.Size = New System.Drawing.Size(206, 22)
        Me.AsstantDesc.TabIndex = 9
        Me.AsstantDesc.TabStop = False
        Me.AsstantDesc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'FinancYear
        '
        Me.FinancYear.AcceptsReturn = True
        Me.FinancYear.BackColor = System.Drawing.SystemColors.Window
        Me.FinancYear.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FinancYear.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.FinancYear.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FinancYear.ForeColor = System.Drawing.Color.Black
        Me.FinancYear.Location = New System.Drawing.Point(652, 14)
        Me.FinancYear.MaxLength = 4
        Me.FinancYear.Name = "FinancYear"
        Me.FinancYear.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FinancYear.Size = New System.Drawing.Size(49, 21)
        Me.FinancYear.TabIndex = 0
        '
        'cmdHelp
        '
        Me.cmdHelp.BackColor = System.Drawing.SystemColors.Control
        Me.cmdHelp.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdHelp.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdHelp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdHelp.Location = New System.Drawing.Point(780, 55)
        Me.cmdHelp.Name = "cmdHelp"
        Me.cmdHelp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdHelp.Size = New System.Drawing.Size(17, 17)
        Me.cmdHelp.TabIndex = 16
        Me.cmdHelp.TabStop = False
        Me.cmdHelp.Text = "؟"
        Me.cmdHelp.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(708, 55)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(73, 17)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = ": حساب معين"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(707, 16)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(65, 17)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = ": سال مالي"
        '
        'DataGrid1
        '
        Me.DataGrid1.AllowFiltering = True
        Me.DataGrid1.AutoGenerateColumns = False
        Me.DataGrid1.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.XpThemes
        Me.DataGrid1.Cols = 5
        Me.DataGrid1.ColumnInfo = resources.GetString("DataGrid1.ColumnInfo")
        Me.DataGrid1.ExplorerBar = C1.Win.C1FlexGrid.Classic.ExplorerBarSettings.SortShow
        Me.DataGrid1.FixedCols = 0
        Me.DataGrid1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.DataGrid1.GridColorFixed = System.Drawing.SystemColors.ControlDark
        Me.DataGrid1.Location = New System.Drawing.Point(0, 95)
        Me.DataGrid1.Name = "DataGrid1"
        Me.DataGrid1.NodeClosedPicture = Nothing
        Me.DataGrid1.NodeOpenPicture = Nothing
        Me.DataGrid1.OutlineCol = -1
        Me.DataGrid1.Rows = 1
        Me.DataGrid1.Size = New System.Drawing.Size(805, 294)
        Me.DataGrid1.StyleInfo = resources.GetString("DataGrid1.StyleInfo")
        Me.DataGrid1.TabIndex = 24
        Me.DataGrid1.TreeColor = System.Drawing.Color.DarkGray
        Me.DataGrid1.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2007Silver
        '
        'BindingNavigator1
        '
        Me.BindingNavigator1.AddNewItem = Nothing
        Me.BindingNavigator1.AutoSize = False
        Me.BindingNavigator1.BindingSource = Me.BindingSource1
        Me.BindingNavigator1.CountItem = Me.BindingNavigatorCountItem
        Me.BindingNavigator1.DeleteItem = Nothing
        Me.BindingNavigator1.Dock = System.Windows.Forms.DockStyle.None
        Me.BindingNavigator1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorMoveFirstItem, Me.BindingNavigatorMovePreviousItem, Me.BindingNavigatorSeparator, Me.BindingNavigatorPositionItem, Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator1, Me.BindingNavigatorMoveNextItem, Me.BindingNavigatorMoveLastItem, Me.BindingNavigatorSeparator2})
        Me.BindingNavigator1.Location = New System.Drawing.Point(7, 392)
        Me.BindingNavigator1.MoveFirstItem = Me.BindingNavigatorMoveFirstItem
        Me.BindingNavigator1.MoveLastItem = Me.BindingNavigatorMoveLastItem
        Me.BindingNavigator1.MoveNextItem = Me.BindingNavigatorMoveNextItem
        Me.BindingNavigator1.MovePreviousItem = Me.BindingNavigatorMovePreviousItem
        Me.BindingNavigator1.Name = "BindingNavigator1"
        Me.BindingNavigator1.PositionItem = Me.BindingNavigatorPositionItem
        Me.BindingNavigator1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BindingNavigator1.Size = New System.Drawing.Size(793, 22)
        Me.BindingNavigator1.TabIndex = 25
        Me.BindingNavigator1.Text = "BindingNavigator1"
        '
        'BindingNavigatorCountItem
        '
        Me.BindingNavigatorCountItem.Name = "BindingNavigatorCountItem"
        Me.BindingNavigatorCountItem.Size = New System.Drawing.Size(35, 19)
        Me.BindingNavigatorCountItem.Text = "of {0}"
        Me.BindingNavigatorCountItem.ToolTipText = "Total number of items"
        '
        'BindingNavigatorMoveFirstItem
        '
        Me.BindingNavigatorMoveFirstItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveFirstItem.Image = CType(resources.GetObject("BindingNavigatorMoveFirstItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMoveFirstItem.Name = "BindingNavigatorMoveFirstItem"
        Me.BindingNavigatorMoveFirstItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveFirstItem.Size = New System.Drawing.Size(23, 19)
        Me.BindingNavigatorMoveFirstItem.Text = "Move first"
        '
        'BindingNavigatorMovePreviousItem
        '
        Me.BindingNavigatorMovePreviousItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMovePreviousItem.Image = CType(resources.GetObject("BindingNavigatorMovePreviousItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMovePreviousItem.Name = "BindingNavigatorMovePreviousItem"
        Me.BindingNavigatorMovePreviousItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMovePreviousItem.Size = New System.Drawing.Size(23, 19)
        Me.BindingNavigatorMovePreviousItem.Text = "Move previous"
        '
        'BindingNavigatorSeparator
        '
        Me.BindingNavigatorSeparator.Name = "BindingNavigatorSeparator"
        Me.BindingNavigatorSeparator.Size = New System.Drawing.Size(6, 22)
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
        Me.BindingNavigatorSeparator1.Size = New System.Drawing.Size(6, 22)
        '
        'BindingNavigatorMoveNextItem
        '
        Me.BindingNavigatorMoveNextItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveNextItem.Image = CType(resources.GetObject("BindingNavigatorMoveNextItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMoveNextItem.Name = "BindingNavigatorMoveNextItem"
        Me.BindingNavigatorMoveNextItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveNextItem.Size = New System.Drawing.Size(23, 19)
        Me.BindingNavigatorMoveNextItem.Text = "Move next"
        '
        'BindingNavigatorMoveLastItem
        '
        Me.BindingNavigatorMoveLastItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveLastItem.Image = CType(resources.GetObject("BindingNavigatorMoveLastItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMoveLastItem.Name = "BindingNavigatorMoveLastItem"
        Me.BindingNavigatorMoveLastItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveLastItem.Size = New System.Drawing.Size(23, 19)
        Me.BindingNavigatorMoveLastItem.Text = "Move last"
        '
        'BindingNavigatorSeparator2
        '
        Me.BindingNavigatorSeparator2.Name = "BindingNavigatorSeparator2"
        Me.BindingNavigatorSeparator2.Size = New System.Drawing.Size(6, 22)
        '
        'frmObsrvIntAsstant
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.cmdExit
        Me.ClientSize = New System.Drawing.Size(805, 505)
        Me.ControlBox = False
        Me.Controls.Add(Me.BindingNavigator1)
        Me.Controls.Add(Me.CrystalReport1)
        Me.Controls.Add(Me.DataGrid1)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.SSFrame2)
        Me.Controls.Add(Me.SSFrame3)
        Me.Controls.Add(Me.SSFrame1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Location = New System.Drawing.Point(104, 94)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmObsrvIntAsstant"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "دفتر معين"
        Me.Frame1.ResumeLayout(False)
        CType(Me.CrystalReport1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SSFrame2.ResumeLayout(False)
        Me.SSFrame2.PerformLayout()
        Me.SSFrame3.ResumeLayout(False)
        Me.SSFrame3.PerformLayout()
        Me.SSFrame1.ResumeLayout(False)
        Me.SSFrame1.PerformLayout()
        CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BindingSource1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BindingNavigator1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BindingNavigator1.ResumeLayout(False)
        Me.BindingNavigator1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DataGrid1 As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
    Friend WithEvents BindingSource1 As System.Windows.Forms.BindingSource
    Friend WithEvents BindingNavigator1 As System.Windows.Forms.BindingNavigator
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BindingNavigatorMoveFirstItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMovePreviousItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorPositionItem As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents BindingNavigatorSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorMoveNextItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMoveLastItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator2 As System.Windows.Forms.ToolStripSeparator
  Public WithEvents txtTcost As System.Windows.Forms.TextBox
  Public WithEvents txtFcost As System.Windows.Forms.TextBox
  Public WithEvents Label5 As System.Windows.Forms.Label
  Public WithEvents Label6 As System.Windows.Forms.Label
  Public WithEvents SDocDate As System.Windows.Forms.MaskedTextBox
  Public WithEvents EDocDate As System.Windows.Forms.MaskedTextBox
  Public WithEvents Label2 As System.Windows.Forms.Label
  Public WithEvents Label1 As System.Windows.Forms.Label
#End Region
End Class
