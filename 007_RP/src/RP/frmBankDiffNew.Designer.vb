Namespace RP
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBankDiffNew
    Inherits DevExpress.XtraEditors.XtraForm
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
	Public WithEvents _BankDif_2 As System.Windows.Forms.RadioButton
	Public WithEvents _BankDif_1 As System.Windows.Forms.RadioButton
	Public WithEvents _BankDif_0 As System.Windows.Forms.RadioButton
	Public WithEvents cmdRet As System.Windows.Forms.Button
	Public WithEvents txtFirstMan As System.Windows.Forms.TextBox
	Public WithEvents StrCheqDate1 As System.Windows.Forms.MaskedTextBox
	Public WithEvents StrCheqDate2 As System.Windows.Forms.MaskedTextBox
	Public WithEvents Label10 As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents Frame2 As System.Windows.Forms.GroupBox
	Public WithEvents txtBedehSum As System.Windows.Forms.TextBox
	Public WithEvents txtBestanSum As System.Windows.Forms.TextBox
	Public WithEvents txtManSum As System.Windows.Forms.TextBox
	Public WithEvents txtBedehSumT As System.Windows.Forms.TextBox
	Public WithEvents txtBestanSumT As System.Windows.Forms.TextBox
	Public WithEvents txtManSumT As System.Windows.Forms.TextBox
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents Label9 As System.Windows.Forms.Label
	Public WithEvents Label11 As System.Windows.Forms.Label
	Public WithEvents Label12 As System.Windows.Forms.Label
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	Public WithEvents cmdPrint As System.Windows.Forms.Button
	Public WithEvents cmdSave As System.Windows.Forms.Button
	Public WithEvents cmdExit As System.Windows.Forms.Button
	Public WithEvents BankDif As Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBankDiffNew))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdRet = New System.Windows.Forms.Button()
        Me.cmdPrint = New System.Windows.Forms.Button()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.cmdExit = New System.Windows.Forms.Button()
        Me.CmdImport = New System.Windows.Forms.Button()
        Me.CmdMatching = New System.Windows.Forms.Button()
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me.DetailAccCode = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Bank = New System.Windows.Forms.ComboBox()
        Me._BankDif_2 = New System.Windows.Forms.RadioButton()
        Me._BankDif_1 = New System.Windows.Forms.RadioButton()
        Me._BankDif_0 = New System.Windows.Forms.RadioButton()
        Me.txtFirstMan = New System.Windows.Forms.TextBox()
        Me.StrCheqDate1 = New System.Windows.Forms.MaskedTextBox()
        Me.StrCheqDate2 = New System.Windows.Forms.MaskedTextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.ToggleSwitch1 = New DevExpress.XtraEditors.ToggleSwitch()
        Me.txtBedehSum = New System.Windows.Forms.TextBox()
        Me.txtBedehSumT = New System.Windows.Forms.TextBox()
        Me.txtBestanSumT = New System.Windows.Forms.TextBox()
        Me.txtBestanSum = New System.Windows.Forms.TextBox()
        Me.txtManSum = New System.Windows.Forms.TextBox()
        Me.txtManSumT = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.BankDif = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.MainGrid = New DevExpress.XtraGrid.GridControl()
        Me.EqGrid = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.ColRowId = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColNumber = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColRecDateStr = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColDevName = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColDescription = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColBedeh = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColBestan = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColMan = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColBankDate = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemTextEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.ColBankDif = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColIdRP = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.CmdReplace = New DevExpress.XtraEditors.SimpleButton()
        Me.ImportGrid = New DevExpress.XtraGrid.GridControl()
        Me.ImportView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.BehaviorManager1 = New DevExpress.Utils.Behaviors.BehaviorManager(Me.components)
        Me.OpenFileDialogExcel = New System.Windows.Forms.OpenFileDialog()
        Me.CmdDataMatch = New System.Windows.Forms.Button()
        Me.ColMatchDesc = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Frame2.SuspendLayout()
        Me.Frame1.SuspendLayout()
        CType(Me.ToggleSwitch1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BankDif, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.MainGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EqGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.ImportGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImportView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BehaviorManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdRet
        '
        Me.cmdRet.BackColor = System.Drawing.SystemColors.Control
        Me.cmdRet.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdRet.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdRet.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdRet.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdRet.Image = CType(resources.GetObject("cmdRet.Image"), System.Drawing.Image)
        Me.cmdRet.Location = New System.Drawing.Point(22, 20)
        Me.cmdRet.Name = "cmdRet"
        Me.cmdRet.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdRet.Size = New System.Drawing.Size(72, 35)
        Me.cmdRet.TabIndex = 8
        Me.ToolTip1.SetToolTip(Me.cmdRet, "بازيابي")
        Me.cmdRet.UseVisualStyleBackColor = False
        '
        'cmdPrint
        '
        Me.cmdPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdPrint.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPrint.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdPrint.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPrint.Image = CType(resources.GetObject("cmdPrint.Image"), System.Drawing.Image)
        Me.cmdPrint.Location = New System.Drawing.Point(757, 20)
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmdPrint.Size = New System.Drawing.Size(52, 39)
        Me.cmdPrint.TabIndex = 9
        Me.ToolTip1.SetToolTip(Me.cmdPrint, "گزارش")
        Me.cmdPrint.UseVisualStyleBackColor = False
        '
        'cmdSave
        '
        Me.cmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSave.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSave.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSave.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSave.Image = CType(resources.GetObject("cmdSave.Image"), System.Drawing.Image)
        Me.cmdSave.Location = New System.Drawing.Point(815, 20)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmdSave.Size = New System.Drawing.Size(52, 39)
        Me.cmdSave.TabIndex = 10
        Me.ToolTip1.SetToolTip(Me.cmdSave, "ثبت")
        Me.cmdSave.UseVisualStyleBackColor = False
        '
        'cmdExit
        '
        Me.cmdExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdExit.BackColor = System.Drawing.SystemColors.Control
        Me.cmdExit.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdExit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdExit.Image = CType(resources.GetObject("cmdExit.Image"), System.Drawing.Image)
        Me.cmdExit.Location = New System.Drawing.Point(873, 20)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmdExit.Size = New System.Drawing.Size(52, 39)
        Me.cmdExit.TabIndex = 11
        Me.ToolTip1.SetToolTip(Me.cmdExit, "خروج")
        Me.cmdExit.UseVisualStyleBackColor = False
        '
        'CmdImport
        '
        Me.CmdImport.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmdImport.BackColor = System.Drawing.SystemColors.Control
        Me.CmdImport.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdImport.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdImport.Image = CType(resources.GetObject("CmdImport.Image"), System.Drawing.Image)
        Me.CmdImport.Location = New System.Drawing.Point(814, 21)
        Me.CmdImport.Name = "CmdImport"
        Me.CmdImport.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CmdImport.Size = New System.Drawing.Size(52, 39)
        Me.CmdImport.TabIndex = 11
        Me.ToolTip1.SetToolTip(Me.CmdImport, "خواندن فایل اکسل بانک")
        Me.CmdImport.UseVisualStyleBackColor = True
        '
        'CmdMatching
        '
        Me.CmdMatching.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmdMatching.BackColor = System.Drawing.SystemColors.Control
        Me.CmdMatching.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdMatching.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdMatching.Image = CType(resources.GetObject("CmdMatching.Image"), System.Drawing.Image)
        Me.CmdMatching.Location = New System.Drawing.Point(872, 22)
        Me.CmdMatching.Name = "CmdMatching"
        Me.CmdMatching.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CmdMatching.Size = New System.Drawing.Size(52, 39)
        Me.CmdMatching.TabIndex = 32
        Me.ToolTip1.SetToolTip(Me.CmdMatching, "کنترل سیستمی")
        Me.CmdMatching.UseVisualStyleBackColor = True
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.Color.Transparent
        Me.Frame2.Controls.Add(Me.DetailAccCode)
        Me.Frame2.Controls.Add(Me.Label6)
        Me.Frame2.Controls.Add(Me.Bank)
        Me.Frame2.Controls.Add(Me._BankDif_2)
        Me.Frame2.Controls.Add(Me._BankDif_1)
        Me.Frame2.Controls.Add(Me._BankDif_0)
        Me.Frame2.Controls.Add(Me.cmdRet)
        Me.Frame2.Controls.Add(Me.txtFirstMan)
        Me.Frame2.Controls.Add(Me.StrCheqDate1)
        Me.Frame2.Controls.Add(Me.StrCheqDate2)
        Me.Frame2.Controls.Add(Me.Label10)
        Me.Frame2.Controls.Add(Me.Label3)
        Me.Frame2.Controls.Add(Me.Label2)
        Me.Frame2.Controls.Add(Me.Label1)
        Me.Frame2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(0, 0)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Frame2.Size = New System.Drawing.Size(937, 72)
        Me.Frame2.TabIndex = 27
        Me.Frame2.TabStop = False
        '
        'DetailAccCode
        '
        Me.DetailAccCode.AcceptsReturn = True
        Me.DetailAccCode.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DetailAccCode.BackColor = System.Drawing.SystemColors.Window
        Me.DetailAccCode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DetailAccCode.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.DetailAccCode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DetailAccCode.Location = New System.Drawing.Point(775, 10)
        Me.DetailAccCode.MaxLength = 8
        Me.DetailAccCode.Name = "DetailAccCode"
        Me.DetailAccCode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DetailAccCode.Size = New System.Drawing.Size(80, 22)
        Me.DetailAccCode.TabIndex = 34
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(853, 45)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label6.Size = New System.Drawing.Size(62, 17)
        Me.Label6.TabIndex = 33
        Me.Label6.Text = " وضعیت :"
        '
        'Bank
        '
        Me.Bank.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Bank.DisplayMember = "detailAccDesc"
        Me.Bank.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Bank.FormattingEnabled = True
        Me.Bank.Location = New System.Drawing.Point(502, 10)
        Me.Bank.Name = "Bank"
        Me.Bank.Size = New System.Drawing.Size(267, 21)
        Me.Bank.TabIndex = 32
        Me.Bank.ValueMember = "detailAccCode"
        '
        '_BankDif_2
        '
        Me._BankDif_2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._BankDif_2.BackColor = System.Drawing.Color.Transparent
        Me._BankDif_2.Checked = True
        Me._BankDif_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._BankDif_2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._BankDif_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BankDif.SetIndex(Me._BankDif_2, CType(2, Short))
        Me._BankDif_2.Location = New System.Drawing.Point(604, 39)
        Me._BankDif_2.Name = "_BankDif_2"
        Me._BankDif_2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._BankDif_2.Size = New System.Drawing.Size(60, 25)
        Me._BankDif_2.TabIndex = 6
        Me._BankDif_2.TabStop = True
        Me._BankDif_2.Text = "همه"
        Me._BankDif_2.UseVisualStyleBackColor = False
        '
        '_BankDif_1
        '
        Me._BankDif_1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._BankDif_1.BackColor = System.Drawing.Color.Transparent
        Me._BankDif_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._BankDif_1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._BankDif_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BankDif.SetIndex(Me._BankDif_1, CType(1, Short))
        Me._BankDif_1.Location = New System.Drawing.Point(668, 39)
        Me._BankDif_1.Name = "_BankDif_1"
        Me._BankDif_1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._BankDif_1.Size = New System.Drawing.Size(90, 25)
        Me._BankDif_1.TabIndex = 5
        Me._BankDif_1.TabStop = True
        Me._BankDif_1.Text = "كنترل نشده"
        Me._BankDif_1.UseVisualStyleBackColor = False
        '
        '_BankDif_0
        '
        Me._BankDif_0.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._BankDif_0.BackColor = System.Drawing.Color.Transparent
        Me._BankDif_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._BankDif_0.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._BankDif_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BankDif.SetIndex(Me._BankDif_0, CType(0, Short))
        Me._BankDif_0.Location = New System.Drawing.Point(764, 39)
        Me._BankDif_0.Name = "_BankDif_0"
        Me._BankDif_0.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._BankDif_0.Size = New System.Drawing.Size(85, 25)
        Me._BankDif_0.TabIndex = 4
        Me._BankDif_0.TabStop = True
        Me._BankDif_0.Text = "كنترل شده"
        Me._BankDif_0.UseVisualStyleBackColor = False
        '
        'txtFirstMan
        '
        Me.txtFirstMan.AcceptsReturn = True
        Me.txtFirstMan.BackColor = System.Drawing.SystemColors.Window
        Me.txtFirstMan.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFirstMan.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFirstMan.Location = New System.Drawing.Point(131, 36)
        Me.txtFirstMan.MaxLength = 0
        Me.txtFirstMan.Name = "txtFirstMan"
        Me.txtFirstMan.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtFirstMan.Size = New System.Drawing.Size(177, 21)
        Me.txtFirstMan.TabIndex = 7
        Me.txtFirstMan.Text = "0"
        Me.txtFirstMan.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'StrCheqDate1
        '
        Me.StrCheqDate1.AllowPromptAsInput = False
        Me.StrCheqDate1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StrCheqDate1.Location = New System.Drawing.Point(235, 10)
        Me.StrCheqDate1.Mask = "####/##/##"
        Me.StrCheqDate1.Name = "StrCheqDate1"
        Me.StrCheqDate1.Size = New System.Drawing.Size(73, 21)
        Me.StrCheqDate1.TabIndex = 2
        '
        'StrCheqDate2
        '
        Me.StrCheqDate2.AllowPromptAsInput = False
        Me.StrCheqDate2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StrCheqDate2.Location = New System.Drawing.Point(131, 10)
        Me.StrCheqDate2.Mask = "####/##/##"
        Me.StrCheqDate2.Name = "StrCheqDate2"
        Me.StrCheqDate2.Size = New System.Drawing.Size(73, 21)
        Me.StrCheqDate2.TabIndex = 3
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(211, 10)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(17, 17)
        Me.Label10.TabIndex = 31
        Me.Label10.Text = "تا"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(315, 10)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label3.Size = New System.Drawing.Size(112, 17)
        Me.Label3.TabIndex = 30
        Me.Label3.Text = "تاريخ سررسيد از :"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(855, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label2.Size = New System.Drawing.Size(62, 17)
        Me.Label2.TabIndex = 29
        Me.Label2.Text = " نام بانك :"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(315, 38)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label1.Size = New System.Drawing.Size(112, 17)
        Me.Label1.TabIndex = 28
        Me.Label1.Text = "مانده اول دوره:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.Color.Transparent
        Me.Frame1.Controls.Add(Me.ToggleSwitch1)
        Me.Frame1.Controls.Add(Me.txtBedehSum)
        Me.Frame1.Controls.Add(Me.txtBedehSumT)
        Me.Frame1.Controls.Add(Me.txtBestanSumT)
        Me.Frame1.Controls.Add(Me.txtBestanSum)
        Me.Frame1.Controls.Add(Me.txtManSum)
        Me.Frame1.Controls.Add(Me.txtManSumT)
        Me.Frame1.Controls.Add(Me.Label5)
        Me.Frame1.Controls.Add(Me.Label4)
        Me.Frame1.Controls.Add(Me.Label9)
        Me.Frame1.Controls.Add(Me.Label12)
        Me.Frame1.Controls.Add(Me.Label11)
        Me.Frame1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(0, 395)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Frame1.Size = New System.Drawing.Size(937, 68)
        Me.Frame1.TabIndex = 12
        Me.Frame1.TabStop = False
        '
        'ToggleSwitch1
        '
        Me.ToggleSwitch1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ToggleSwitch1.AutoSizeInLayoutControl = True
        Me.ToggleSwitch1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ToggleSwitch1.Location = New System.Drawing.Point(743, 23)
        Me.ToggleSwitch1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.ToggleSwitch1.Name = "ToggleSwitch1"
        Me.ToggleSwitch1.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.ToggleSwitch1.Properties.Appearance.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ToggleSwitch1.Properties.Appearance.Options.UseBackColor = True
        Me.ToggleSwitch1.Properties.Appearance.Options.UseFont = True
        Me.ToggleSwitch1.Properties.OffText = "   کنترل با فایل بانک "
        Me.ToggleSwitch1.Properties.OnText = "   بستن کنترل فایل بانک"
        Me.ToggleSwitch1.Size = New System.Drawing.Size(182, 23)
        Me.ToggleSwitch1.TabIndex = 32
        '
        'txtBedehSum
        '
        Me.txtBedehSum.AcceptsReturn = True
        Me.txtBedehSum.BackColor = System.Drawing.SystemColors.Window
        Me.txtBedehSum.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBedehSum.Enabled = False
        Me.txtBedehSum.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtBedehSum.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtBedehSum.Location = New System.Drawing.Point(397, 40)
        Me.txtBedehSum.MaxLength = 0
        Me.txtBedehSum.Name = "txtBedehSum"
        Me.txtBedehSum.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtBedehSum.Size = New System.Drawing.Size(110, 22)
        Me.txtBedehSum.TabIndex = 18
        '
        'txtBedehSumT
        '
        Me.txtBedehSumT.AcceptsReturn = True
        Me.txtBedehSumT.BackColor = System.Drawing.SystemColors.Window
        Me.txtBedehSumT.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBedehSumT.Enabled = False
        Me.txtBedehSumT.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtBedehSumT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtBedehSumT.Location = New System.Drawing.Point(397, 14)
        Me.txtBedehSumT.MaxLength = 0
        Me.txtBedehSumT.Name = "txtBedehSumT"
        Me.txtBedehSumT.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtBedehSumT.Size = New System.Drawing.Size(110, 22)
        Me.txtBedehSumT.TabIndex = 15
        '
        'txtBestanSumT
        '
        Me.txtBestanSumT.AcceptsReturn = True
        Me.txtBestanSumT.BackColor = System.Drawing.SystemColors.Window
        Me.txtBestanSumT.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBestanSumT.Enabled = False
        Me.txtBestanSumT.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtBestanSumT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtBestanSumT.Location = New System.Drawing.Point(281, 14)
        Me.txtBestanSumT.MaxLength = 0
        Me.txtBestanSumT.Name = "txtBestanSumT"
        Me.txtBestanSumT.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtBestanSumT.Size = New System.Drawing.Size(110, 22)
        Me.txtBestanSumT.TabIndex = 14
        '
        'txtBestanSum
        '
        Me.txtBestanSum.AcceptsReturn = True
        Me.txtBestanSum.BackColor = System.Drawing.SystemColors.Window
        Me.txtBestanSum.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBestanSum.Enabled = False
        Me.txtBestanSum.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtBestanSum.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtBestanSum.Location = New System.Drawing.Point(281, 40)
        Me.txtBestanSum.MaxLength = 0
        Me.txtBestanSum.Name = "txtBestanSum"
        Me.txtBestanSum.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtBestanSum.Size = New System.Drawing.Size(110, 22)
        Me.txtBestanSum.TabIndex = 17
        '
        'txtManSum
        '
        Me.txtManSum.AcceptsReturn = True
        Me.txtManSum.BackColor = System.Drawing.SystemColors.Window
        Me.txtManSum.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtManSum.Enabled = False
        Me.txtManSum.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtManSum.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtManSum.Location = New System.Drawing.Point(167, 40)
        Me.txtManSum.MaxLength = 0
        Me.txtManSum.Name = "txtManSum"
        Me.txtManSum.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtManSum.Size = New System.Drawing.Size(110, 22)
        Me.txtManSum.TabIndex = 16
        '
        'txtManSumT
        '
        Me.txtManSumT.AcceptsReturn = True
        Me.txtManSumT.BackColor = System.Drawing.SystemColors.Window
        Me.txtManSumT.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtManSumT.Enabled = False
        Me.txtManSumT.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtManSumT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtManSumT.Location = New System.Drawing.Point(167, 14)
        Me.txtManSumT.MaxLength = 0
        Me.txtManSumT.Name = "txtManSumT"
        Me.txtManSumT.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtManSumT.Size = New System.Drawing.Size(110, 22)
        Me.txtManSumT.TabIndex = 13
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(315, 65)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label5.Size = New System.Drawing.Size(48, 14)
        Me.Label5.TabIndex = 26
        Me.Label5.Text = "بستانکار"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(428, 65)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label4.Size = New System.Drawing.Size(39, 14)
        Me.Label4.TabIndex = 25
        Me.Label4.Text = "بدهکار"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(209, 66)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label9.Size = New System.Drawing.Size(30, 13)
        Me.Label9.TabIndex = 21
        Me.Label9.Text = "مانده"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(513, 14)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label12.Size = New System.Drawing.Size(94, 17)
        Me.Label12.TabIndex = 19
        Me.Label12.Text = "جمع تاييد شده:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(513, 40)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label11.Size = New System.Drawing.Size(55, 17)
        Me.Label11.TabIndex = 20
        Me.Label11.Text = "جمع کل:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.GroupBox1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Frame2)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Frame1)
        Me.SplitContainer1.Panel1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.GroupBox2)
        Me.SplitContainer1.Panel2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.SplitContainer1.Size = New System.Drawing.Size(937, 749)
        Me.SplitContainer1.SplitterDistance = 463
        Me.SplitContainer1.TabIndex = 29
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.CmdDataMatch)
        Me.GroupBox1.Controls.Add(Me.cmdExit)
        Me.GroupBox1.Controls.Add(Me.cmdSave)
        Me.GroupBox1.Controls.Add(Me.cmdPrint)
        Me.GroupBox1.Controls.Add(Me.MainGrid)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Location = New System.Drawing.Point(0, 72)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(937, 323)
        Me.GroupBox1.TabIndex = 30
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Tag = ""
        Me.GroupBox1.Text = "گردش"
        '
        'MainGrid
        '
        Me.MainGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainGrid.Location = New System.Drawing.Point(3, 17)
        Me.MainGrid.LookAndFeel.SkinName = "Office 2013 Light Gray"
        Me.MainGrid.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Style3D
        Me.MainGrid.MainView = Me.EqGrid
        Me.MainGrid.Name = "MainGrid"
        Me.MainGrid.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemTextEdit1})
        Me.MainGrid.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.MainGrid.Size = New System.Drawing.Size(931, 303)
        Me.MainGrid.TabIndex = 49
        Me.MainGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.EqGrid})
        '
        'EqGrid
        '
        Me.EqGrid.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.ColRowId, Me.ColNumber, Me.ColRecDateStr, Me.ColDevName, Me.ColDescription, Me.ColBedeh, Me.ColBestan, Me.ColMan, Me.ColBankDate, Me.ColBankDif, Me.ColMatchDesc, Me.ColIdRP})
        Me.EqGrid.GridControl = Me.MainGrid
        Me.EqGrid.GroupPanelText = "برای گروه بندی فیلدهارا اینجا رها کنید"
        Me.EqGrid.Name = "EqGrid"
        Me.EqGrid.OptionsBehavior.AutoExpandAllGroups = True
        Me.EqGrid.OptionsFind.AlwaysVisible = True
        Me.EqGrid.OptionsFind.FindNullPrompt = "عبارت جهت جستجو..."
        Me.EqGrid.OptionsFind.ShowClearButton = False
        Me.EqGrid.OptionsFind.ShowCloseButton = False
        Me.EqGrid.OptionsFind.ShowFindButton = False
        Me.EqGrid.OptionsView.ShowFooter = True
        Me.EqGrid.OptionsView.ShowGroupedColumns = True
        Me.EqGrid.OptionsView.ShowGroupPanelColumnsAsSingleRow = True
        '
        'ColRowId
        '
        Me.ColRowId.Caption = "ردیف"
        Me.ColRowId.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.ColRowId.FieldName = "RowId"
        Me.ColRowId.Name = "ColRowId"
        Me.ColRowId.OptionsColumn.AllowEdit = False
        Me.ColRowId.UnboundType = DevExpress.Data.UnboundColumnType.[Integer]
        Me.ColRowId.Visible = True
        Me.ColRowId.VisibleIndex = 0
        Me.ColRowId.Width = 24
        '
        'ColNumber
        '
        Me.ColNumber.Caption = "شماره چک/واریز/برداشت"
        Me.ColNumber.DisplayFormat.FormatString = "N0"
        Me.ColNumber.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.ColNumber.FieldName = "Number"
        Me.ColNumber.Name = "ColNumber"
        Me.ColNumber.OptionsColumn.AllowEdit = False
        Me.ColNumber.UnboundType = DevExpress.Data.UnboundColumnType.[Decimal]
        Me.ColNumber.Visible = True
        Me.ColNumber.VisibleIndex = 9
        Me.ColNumber.Width = 63
        '
        'ColRecDateStr
        '
        Me.ColRecDateStr.Caption = "تاريخ"
        Me.ColRecDateStr.DisplayFormat.FormatString = "####/##/##"
        Me.ColRecDateStr.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.ColRecDateStr.FieldName = "RecDateStr"
        Me.ColRecDateStr.Name = "ColRecDateStr"
        Me.ColRecDateStr.OptionsColumn.AllowEdit = False
        Me.ColRecDateStr.UnboundType = DevExpress.Data.UnboundColumnType.[String]
        Me.ColRecDateStr.Visible = True
        Me.ColRecDateStr.VisibleIndex = 1
        Me.ColRecDateStr.Width = 59
        '
        'ColDevName
        '
        Me.ColDevName.Caption = "نوع سند"
        Me.ColDevName.FieldName = "DevName"
        Me.ColDevName.Name = "ColDevName"
        Me.ColDevName.OptionsColumn.AllowEdit = False
        Me.ColDevName.UnboundType = DevExpress.Data.UnboundColumnType.[String]
        Me.ColDevName.Visible = True
        Me.ColDevName.VisibleIndex = 2
        Me.ColDevName.Width = 108
        '
        'ColDescription
        '
        Me.ColDescription.AppearanceCell.Font = New System.Drawing.Font("Tahoma", 6.75!)
        Me.ColDescription.AppearanceCell.Options.UseFont = True
        Me.ColDescription.Caption = "شرح"
        Me.ColDescription.FieldName = "Description"
        Me.ColDescription.Name = "ColDescription"
        Me.ColDescription.OptionsColumn.AllowEdit = False
        Me.ColDescription.UnboundType = DevExpress.Data.UnboundColumnType.[String]
        Me.ColDescription.Visible = True
        Me.ColDescription.VisibleIndex = 10
        Me.ColDescription.Width = 111
        '
        'ColBedeh
        '
        Me.ColBedeh.Caption = "بدهكار"
        Me.ColBedeh.DisplayFormat.FormatString = "N0"
        Me.ColBedeh.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.ColBedeh.FieldName = "Bedeh"
        Me.ColBedeh.Name = "ColBedeh"
        Me.ColBedeh.OptionsColumn.AllowEdit = False
        Me.ColBedeh.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[True]
        Me.ColBedeh.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Bedeh", "{0:N0}")})
        Me.ColBedeh.UnboundType = DevExpress.Data.UnboundColumnType.[Decimal]
        Me.ColBedeh.Visible = True
        Me.ColBedeh.VisibleIndex = 3
        Me.ColBedeh.Width = 77
        '
        'ColBestan
        '
        Me.ColBestan.Caption = "بستانكار"
        Me.ColBestan.DisplayFormat.FormatString = "N0"
        Me.ColBestan.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.ColBestan.FieldName = "Bestan"
        Me.ColBestan.Name = "ColBestan"
        Me.ColBestan.OptionsColumn.AllowEdit = False
        Me.ColBestan.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[True]
        Me.ColBestan.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Bestan", "{0:N0}")})
        Me.ColBestan.UnboundType = DevExpress.Data.UnboundColumnType.[Decimal]
        Me.ColBestan.Visible = True
        Me.ColBestan.VisibleIndex = 4
        '
        'ColMan
        '
        Me.ColMan.Caption = "مانده"
        Me.ColMan.DisplayFormat.FormatString = "#,###بد;#,###بس;نامعلوم"
        Me.ColMan.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.ColMan.FieldName = "Man"
        Me.ColMan.Name = "ColMan"
        Me.ColMan.OptionsColumn.AllowEdit = False
        Me.ColMan.UnboundType = DevExpress.Data.UnboundColumnType.[Decimal]
        Me.ColMan.Visible = True
        Me.ColMan.VisibleIndex = 5
        Me.ColMan.Width = 84
        '
        'ColBankDate
        '
        Me.ColBankDate.Caption = "تاريخ بانک"
        Me.ColBankDate.ColumnEdit = Me.RepositoryItemTextEdit1
        Me.ColBankDate.DisplayFormat.FormatString = "####/##/##"
        Me.ColBankDate.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.ColBankDate.FieldName = "BankDate"
        Me.ColBankDate.Name = "ColBankDate"
        Me.ColBankDate.UnboundType = DevExpress.Data.UnboundColumnType.[String]
        Me.ColBankDate.Visible = True
        Me.ColBankDate.VisibleIndex = 6
        Me.ColBankDate.Width = 68
        '
        'RepositoryItemTextEdit1
        '
        Me.RepositoryItemTextEdit1.AutoHeight = False
        Me.RepositoryItemTextEdit1.LookAndFeel.SkinName = "Visual Studio 2013 Blue"
        Me.RepositoryItemTextEdit1.Mask.EditMask = "9999/99/99"
        Me.RepositoryItemTextEdit1.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Simple
        Me.RepositoryItemTextEdit1.Name = "RepositoryItemTextEdit1"
        '
        'ColBankDif
        '
        Me.ColBankDif.Caption = "كنترل"
        Me.ColBankDif.FieldName = "BankDiff"
        Me.ColBankDif.Name = "ColBankDif"
        Me.ColBankDif.UnboundType = DevExpress.Data.UnboundColumnType.[Boolean]
        Me.ColBankDif.Visible = True
        Me.ColBankDif.VisibleIndex = 7
        Me.ColBankDif.Width = 36
        '
        'ColIdRP
        '
        Me.ColIdRP.Caption = "IdRP"
        Me.ColIdRP.FieldName = "IdRP"
        Me.ColIdRP.Name = "ColIdRP"
        Me.ColIdRP.OptionsColumn.AllowEdit = False
        Me.ColIdRP.UnboundType = DevExpress.Data.UnboundColumnType.[Decimal]
        Me.ColIdRP.Width = 29
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.Controls.Add(Me.CmdMatching)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.CmdReplace)
        Me.GroupBox2.Controls.Add(Me.CmdImport)
        Me.GroupBox2.Controls.Add(Me.ImportGrid)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox2.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(937, 282)
        Me.GroupBox2.TabIndex = 30
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "گردش خارجی"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Label8.Location = New System.Drawing.Point(386, 35)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(54, 13)
        Me.Label8.TabIndex = 59
        Me.Label8.Text = "جستجو..."
        '
        'CmdReplace
        '
        Me.CmdReplace.Location = New System.Drawing.Point(446, 30)
        Me.CmdReplace.Name = "CmdReplace"
        Me.CmdReplace.Size = New System.Drawing.Size(61, 22)
        Me.CmdReplace.TabIndex = 58
        Me.CmdReplace.Text = "جایگزینی"
        '
        'ImportGrid
        '
        Me.ImportGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ImportGrid.Location = New System.Drawing.Point(3, 17)
        Me.ImportGrid.MainView = Me.ImportView
        Me.ImportGrid.Name = "ImportGrid"
        Me.ImportGrid.Size = New System.Drawing.Size(931, 262)
        Me.ImportGrid.TabIndex = 0
        Me.ImportGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.ImportView})
        '
        'ImportView
        '
        Me.ImportView.GridControl = Me.ImportGrid
        Me.ImportView.GroupPanelText = "برای گروه بندی فیلدهارا اینجا رها کنید"
        Me.ImportView.Name = "ImportView"
        Me.ImportView.OptionsCustomization.AllowFilter = False
        Me.ImportView.OptionsCustomization.AllowSort = False
        Me.ImportView.OptionsFind.AlwaysVisible = True
        Me.ImportView.OptionsFind.FindNullPrompt = "عبارت جهت جستجو..."
        Me.ImportView.OptionsFind.ShowClearButton = False
        Me.ImportView.OptionsFind.ShowCloseButton = False
        Me.ImportView.OptionsFind.ShowFindButton = False
        '
        'OpenFileDialogExcel
        '
        Me.OpenFileDialogExcel.DefaultExt = "*.XlSX|*.XLS"
        Me.OpenFileDialogExcel.Filter = "Excel|*.Xls|Excel 2007|*.Xlsx"
        Me.OpenFileDialogExcel.Title = "تعیین مسیر فایل اکسل"
        '
        'CmdDataMatch
        '
        Me.CmdDataMatch.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmdDataMatch.BackColor = System.Drawing.SystemColors.Control
        Me.CmdDataMatch.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdDataMatch.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdDataMatch.Image = CType(resources.GetObject("CmdDataMatch.Image"), System.Drawing.Image)
        Me.CmdDataMatch.Location = New System.Drawing.Point(699, 20)
        Me.CmdDataMatch.Name = "CmdDataMatch"
        Me.CmdDataMatch.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CmdDataMatch.Size = New System.Drawing.Size(52, 39)
        Me.CmdDataMatch.TabIndex = 50
        Me.ToolTip1.SetToolTip(Me.CmdDataMatch, "انطباق فایل اکسل با سیستم")
        Me.CmdDataMatch.UseVisualStyleBackColor = False
        '
        'ColMatchDesc
        '
        Me.ColMatchDesc.Caption = "شرح تطبیق"
        Me.ColMatchDesc.FieldName = "MatchDesc"
        Me.ColMatchDesc.Name = "ColMatchDesc"
        Me.ColMatchDesc.UnboundType = DevExpress.Data.UnboundColumnType.[String]
        Me.ColMatchDesc.Visible = True
        Me.ColMatchDesc.VisibleIndex = 8
        Me.ColMatchDesc.Width = 208
        '
        'frmBankDiffNew
        '
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.CancelButton = Me.cmdRet
        Me.ClientSize = New System.Drawing.Size(937, 749)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Location = New System.Drawing.Point(3, 29)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmBankDiffNew"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "مغايرت بانكي"
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        CType(Me.ToggleSwitch1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BankDif, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.MainGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EqGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.ImportGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImportView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BehaviorManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Bank As System.Windows.Forms.ComboBox
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ToggleSwitch1 As DevExpress.XtraEditors.ToggleSwitch
	Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Public WithEvents CmdImport As System.Windows.Forms.Button
    Public WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents MainGrid As DevExpress.XtraGrid.GridControl
    Friend WithEvents EqGrid As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents ColRowId As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ColNumber As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ColRecDateStr As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ColDevName As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ColBedeh As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ColBestan As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ColMan As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ColBankDate As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ColBankDif As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ColIdRP As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ColDescription As DevExpress.XtraGrid.Columns.GridColumn
    Public WithEvents DetailAccCode As System.Windows.Forms.TextBox
    Friend WithEvents RepositoryItemTextEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents BehaviorManager1 As DevExpress.Utils.Behaviors.BehaviorManager
    Friend WithEvents OpenFileDialogExcel As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ImportGrid As DevExpress.XtraGrid.GridControl
    Friend WithEvents ImportView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents CmdReplace As DevExpress.XtraEditors.SimpleButton
    Public WithEvents CmdMatching As System.Windows.Forms.Button
    Public WithEvents CmdDataMatch As System.Windows.Forms.Button
    Friend WithEvents ColMatchDesc As DevExpress.XtraGrid.Columns.GridColumn
#End Region
End Class
End Namespace
