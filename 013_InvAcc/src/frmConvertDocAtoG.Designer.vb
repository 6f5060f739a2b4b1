<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmConvertDocAtoG
    Inherits DevExpress.XtraEditors.XtraForm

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
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Private ADOBind_adcInv As Microsoft.VisualBasic.Compatibility.VB6.MBindingCollection
    Public WithEvents exitbutton As System.Windows.Forms.Button
    Public WithEvents txtFinancyear As System.Windows.Forms.TextBox
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Frame2 As System.Windows.Forms.GroupBox
    Public WithEvents okbutton As System.Windows.Forms.Button
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmConvertDocAtoG))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.exitbutton = New System.Windows.Forms.Button()
        Me.okbutton = New System.Windows.Forms.Button()
        Me.CmdRet = New System.Windows.Forms.Button()
        Me.CmdDocIns = New System.Windows.Forms.Button()
        Me.CmdDelAll = New System.Windows.Forms.Button()
        Me.CmdDocDel = New System.Windows.Forms.Button()
        Me.CmdExport = New System.Windows.Forms.Button()
        Me.CmdPrint = New System.Windows.Forms.Button()
        Me.CmbTypeSale = New System.Windows.Forms.ComboBox()
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtEslahiPriceSum = New C1.Win.C1Input.C1NumericEdit()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtRedAfter = New C1.Win.C1Input.C1NumericEdit()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtGoal = New C1.Win.C1Input.C1NumericEdit()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ToMonth = New System.Windows.Forms.ComboBox()
        Me.FMonth = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.CmbCompany = New System.Windows.Forms.ComboBox()
        Me.txtFinancyear = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.chkAutoDoc = New System.Windows.Forms.CheckBox()
        Me.fgList = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.SplitContainer = New System.Windows.Forms.SplitContainer()
        Me.SplitContainerDet = New System.Windows.Forms.SplitContainer()
        Me.GrpDoc = New System.Windows.Forms.GroupBox()
        Me.Frame2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.txtEslahiPriceSum, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRedAfter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGoal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fgList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer.Panel1.SuspendLayout()
        Me.SplitContainer.Panel2.SuspendLayout()
        Me.SplitContainer.SuspendLayout()
        CType(Me.SplitContainerDet, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerDet.Panel1.SuspendLayout()
        Me.SplitContainerDet.Panel2.SuspendLayout()
        Me.SplitContainerDet.SuspendLayout()
        Me.GrpDoc.SuspendLayout()
        Me.SuspendLayout()
        '
        'exitbutton
        '
        Me.exitbutton.BackColor = System.Drawing.SystemColors.Control
        Me.exitbutton.Cursor = System.Windows.Forms.Cursors.Default
        Me.exitbutton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.exitbutton.Image = CType(resources.GetObject("exitbutton.Image"), System.Drawing.Image)
        Me.exitbutton.Location = New System.Drawing.Point(23, 14)
        Me.exitbutton.Name = "exitbutton"
        Me.exitbutton.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.exitbutton.Size = New System.Drawing.Size(81, 30)
        Me.exitbutton.TabIndex = 5
        Me.exitbutton.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.exitbutton, "خروج")
        Me.exitbutton.UseVisualStyleBackColor = False
        '
        'okbutton
        '
        Me.okbutton.BackColor = System.Drawing.SystemColors.Control
        Me.okbutton.Cursor = System.Windows.Forms.Cursors.Default
        Me.okbutton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.okbutton.Image = CType(resources.GetObject("okbutton.Image"), System.Drawing.Image)
        Me.okbutton.Location = New System.Drawing.Point(110, 14)
        Me.okbutton.Name = "okbutton"
        Me.okbutton.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.okbutton.Size = New System.Drawing.Size(81, 30)
        Me.okbutton.TabIndex = 4
        Me.okbutton.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.okbutton, "ثبت موقت")
        Me.okbutton.UseVisualStyleBackColor = False
        '
        'CmdRet
        '
        Me.CmdRet.BackColor = System.Drawing.SystemColors.Control
        Me.CmdRet.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdRet.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdRet.Image = CType(resources.GetObject("CmdRet.Image"), System.Drawing.Image)
        Me.CmdRet.Location = New System.Drawing.Point(10, 32)
        Me.CmdRet.Name = "CmdRet"
        Me.CmdRet.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CmdRet.Size = New System.Drawing.Size(81, 43)
        Me.CmdRet.TabIndex = 43
        Me.CmdRet.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.CmdRet, "بازیابی")
        Me.CmdRet.UseVisualStyleBackColor = False
        '
        'CmdDocIns
        '
        Me.CmdDocIns.BackColor = System.Drawing.SystemColors.Control
        Me.CmdDocIns.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdDocIns.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdDocIns.Image = CType(resources.GetObject("CmdDocIns.Image"), System.Drawing.Image)
        Me.CmdDocIns.Location = New System.Drawing.Point(6, 11)
        Me.CmdDocIns.Name = "CmdDocIns"
        Me.CmdDocIns.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CmdDocIns.Size = New System.Drawing.Size(81, 30)
        Me.CmdDocIns.TabIndex = 6
        Me.CmdDocIns.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.CmdDocIns, "ثبت سند حسابداری")
        Me.CmdDocIns.UseVisualStyleBackColor = False
        '
        'CmdDelAll
        '
        Me.CmdDelAll.BackColor = System.Drawing.SystemColors.Control
        Me.CmdDelAll.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdDelAll.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdDelAll.Image = CType(resources.GetObject("CmdDelAll.Image"), System.Drawing.Image)
        Me.CmdDelAll.Location = New System.Drawing.Point(197, 14)
        Me.CmdDelAll.Name = "CmdDelAll"
        Me.CmdDelAll.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CmdDelAll.Size = New System.Drawing.Size(81, 30)
        Me.CmdDelAll.TabIndex = 7
        Me.CmdDelAll.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.CmdDelAll, "حذف ثبت موقت")
        Me.CmdDelAll.UseVisualStyleBackColor = False
        '
        'CmdDocDel
        '
        Me.CmdDocDel.BackColor = System.Drawing.SystemColors.Control
        Me.CmdDocDel.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdDocDel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdDocDel.Image = CType(resources.GetObject("CmdDocDel.Image"), System.Drawing.Image)
        Me.CmdDocDel.Location = New System.Drawing.Point(93, 11)
        Me.CmdDocDel.Name = "CmdDocDel"
        Me.CmdDocDel.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CmdDocDel.Size = New System.Drawing.Size(81, 30)
        Me.CmdDocDel.TabIndex = 8
        Me.CmdDocDel.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.CmdDocDel, "حذف سند مالی")
        Me.CmdDocDel.UseVisualStyleBackColor = False
        '
        'CmdExport
        '
        Me.CmdExport.BackColor = System.Drawing.SystemColors.Control
        Me.CmdExport.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdExport.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdExport.Image = CType(resources.GetObject("CmdExport.Image"), System.Drawing.Image)
        Me.CmdExport.Location = New System.Drawing.Point(284, 14)
        Me.CmdExport.Name = "CmdExport"
        Me.CmdExport.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CmdExport.Size = New System.Drawing.Size(81, 30)
        Me.CmdExport.TabIndex = 10
        Me.CmdExport.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.CmdExport, "خروجی اکسل")
        Me.CmdExport.UseVisualStyleBackColor = False
        '
        'CmdPrint
        '
        Me.CmdPrint.BackColor = System.Drawing.SystemColors.Control
        Me.CmdPrint.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdPrint.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdPrint.Image = CType(resources.GetObject("CmdPrint.Image"), System.Drawing.Image)
        Me.CmdPrint.Location = New System.Drawing.Point(371, 14)
        Me.CmdPrint.Name = "CmdPrint"
        Me.CmdPrint.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CmdPrint.Size = New System.Drawing.Size(81, 30)
        Me.CmdPrint.TabIndex = 11
        Me.CmdPrint.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.CmdPrint, "چاپ")
        Me.CmdPrint.UseVisualStyleBackColor = False
        '
        'CmbTypeSale
        '
        Me.CmbTypeSale.BackColor = System.Drawing.Color.Ivory
        Me.CmbTypeSale.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbTypeSale.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmbTypeSale.FormattingEnabled = True
        Me.CmbTypeSale.Items.AddRange(New Object() {"امانی", "سیرفروش"})
        Me.CmbTypeSale.Location = New System.Drawing.Point(1099, 59)
        Me.CmbTypeSale.Name = "CmbTypeSale"
        Me.CmbTypeSale.Size = New System.Drawing.Size(148, 21)
        Me.CmbTypeSale.TabIndex = 50
        Me.ToolTip1.SetToolTip(Me.CmbTypeSale, "امکان انتخاب تامین کنندگانی که غیر امانی و بر اساس سیر فروش می باشد")
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.GroupBox1)
        Me.Frame2.Controls.Add(Me.Label5)
        Me.Frame2.Controls.Add(Me.CmbTypeSale)
        Me.Frame2.Controls.Add(Me.ToMonth)
        Me.Frame2.Controls.Add(Me.FMonth)
        Me.Frame2.Controls.Add(Me.Label2)
        Me.Frame2.Controls.Add(Me.Label3)
        Me.Frame2.Controls.Add(Me.CmdRet)
        Me.Frame2.Controls.Add(Me.CmbCompany)
        Me.Frame2.Controls.Add(Me.txtFinancyear)
        Me.Frame2.Controls.Add(Me.Label4)
        Me.Frame2.Controls.Add(Me.Label1)
        Me.Frame2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(0, 0)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Frame2.Size = New System.Drawing.Size(1370, 114)
        Me.Frame2.TabIndex = 6
        Me.Frame2.TabStop = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.txtEslahiPriceSum)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.txtRedAfter)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.txtGoal)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Location = New System.Drawing.Point(110, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox1.Size = New System.Drawing.Size(527, 97)
        Me.GroupBox1.TabIndex = 12
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "هدف فروش تامین کننده"
        '
        'Label11
        '
        Me.Label11.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(6, 68)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label11.Size = New System.Drawing.Size(31, 18)
        Me.Label11.TabIndex = 64
        Me.Label11.Text = "ریال"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label10
        '
        Me.Label10.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(6, 45)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label10.Size = New System.Drawing.Size(31, 18)
        Me.Label10.TabIndex = 63
        Me.Label10.Text = "ریال"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtEslahiPriceSum
        '
        Me.txtEslahiPriceSum.BackColor = System.Drawing.Color.Ivory
        Me.txtEslahiPriceSum.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEslahiPriceSum.Calculator.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.txtEslahiPriceSum.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtEslahiPriceSum.DataType = GetType(Long)
        Me.txtEslahiPriceSum.DisableOnNoData = False
        Me.txtEslahiPriceSum.DisplayFormat.CustomFormat = "N0"
        Me.txtEslahiPriceSum.DisplayFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.CustomFormat
        Me.txtEslahiPriceSum.DisplayFormat.Inherit = CType(136, C1.Win.C1Input.FormatInfoInheritFlags)
        Me.txtEslahiPriceSum.DisplayFormat.TrimStart = False
        Me.txtEslahiPriceSum.EditFormat.CustomFormat = "N0"
        Me.txtEslahiPriceSum.EditFormat.EmptyAsNull = True
        Me.txtEslahiPriceSum.EditFormat.FormatType = CType(10, C1.Win.C1Input.FormatTypeEnum)
        Me.txtEslahiPriceSum.EditFormat.Inherit = CType(192, C1.Win.C1Input.FormatInfoInheritFlags)
        Me.txtEslahiPriceSum.ErrorInfo.BeepOnError = True
        Me.txtEslahiPriceSum.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtEslahiPriceSum.FormatType = CType(10, C1.Win.C1Input.FormatTypeEnum)
        Me.txtEslahiPriceSum.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.txtEslahiPriceSum.Location = New System.Drawing.Point(42, 69)
        Me.txtEslahiPriceSum.MaxLength = 17
        Me.txtEslahiPriceSum.Name = "txtEslahiPriceSum"
        Me.txtEslahiPriceSum.NegativeForeColor = System.Drawing.Color.Red
        Me.txtEslahiPriceSum.NullText = "0"
        Me.txtEslahiPriceSum.ParseInfo.Inherit = CType(191, C1.Win.C1Input.ParseInfoInheritFlags)
        Me.txtEslahiPriceSum.ParseInfo.NumberStyle = CType(335, C1.Win.C1Input.NumberStyleFlags)
        Me.txtEslahiPriceSum.ParseInfo.TrimStart = False
        Me.txtEslahiPriceSum.PostValidation.AllowDbNull = False
        Me.txtEslahiPriceSum.Size = New System.Drawing.Size(290, 20)
        Me.txtEslahiPriceSum.TabIndex = 62
        Me.txtEslahiPriceSum.Tag = "5"
        Me.txtEslahiPriceSum.TrimStart = True
        Me.txtEslahiPriceSum.Value = CType(0, Long)
        Me.txtEslahiPriceSum.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.None
        '
        'Label9
        '
        Me.Label9.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(371, 67)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label9.Size = New System.Drawing.Size(150, 21)
        Me.Label9.TabIndex = 61
        Me.Label9.Text = "  جمع مبالغ اصلاحی:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtRedAfter
        '
        Me.txtRedAfter.BackColor = System.Drawing.Color.Ivory
        Me.txtRedAfter.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRedAfter.Calculator.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.txtRedAfter.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtRedAfter.DataType = GetType(Long)
        Me.txtRedAfter.DisplayFormat.CustomFormat = "N0"
        Me.txtRedAfter.DisplayFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.CustomFormat
        Me.txtRedAfter.DisplayFormat.Inherit = CType(144, C1.Win.C1Input.FormatInfoInheritFlags)
        Me.txtRedAfter.DisplayFormat.NullText = "0"
        Me.txtRedAfter.DisplayFormat.TrimStart = False
        Me.txtRedAfter.EditFormat.EmptyAsNull = True
        Me.txtRedAfter.EditFormat.FormatType = CType(10, C1.Win.C1Input.FormatTypeEnum)
        Me.txtRedAfter.EditFormat.Inherit = CType(192, C1.Win.C1Input.FormatInfoInheritFlags)
        Me.txtRedAfter.EditFormat.NullText = "0"
        Me.txtRedAfter.ErrorInfo.BeepOnError = True
        Me.txtRedAfter.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtRedAfter.FormatType = CType(10, C1.Win.C1Input.FormatTypeEnum)
        Me.txtRedAfter.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.txtRedAfter.Location = New System.Drawing.Point(42, 43)
        Me.txtRedAfter.MaxLength = 17
        Me.txtRedAfter.Name = "txtRedAfter"
        Me.txtRedAfter.NegativeForeColor = System.Drawing.Color.Red
        Me.txtRedAfter.ParseInfo.Inherit = CType(191, C1.Win.C1Input.ParseInfoInheritFlags)
        Me.txtRedAfter.ParseInfo.NumberStyle = CType(335, C1.Win.C1Input.NumberStyleFlags)
        Me.txtRedAfter.ParseInfo.TrimStart = False
        Me.txtRedAfter.PostValidation.AllowDbNull = False
        Me.txtRedAfter.Size = New System.Drawing.Size(290, 20)
        Me.txtRedAfter.TabIndex = 60
        Me.txtRedAfter.Tag = "5"
        Me.txtRedAfter.TrimStart = True
        Me.txtRedAfter.Value = CType(0, Long)
        Me.txtRedAfter.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.None
        '
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(388, 44)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label8.Size = New System.Drawing.Size(133, 18)
        Me.Label8.TabIndex = 59
        Me.Label8.Text = " تخفیفات موردی:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(6, 22)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label7.Size = New System.Drawing.Size(31, 18)
        Me.Label7.TabIndex = 58
        Me.Label7.Text = "ریال"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtGoal
        '
        Me.txtGoal.BackColor = System.Drawing.Color.Ivory
        Me.txtGoal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtGoal.Calculator.BackColor = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtGoal.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtGoal.DataType = GetType(Long)
        Me.txtGoal.DisplayFormat.CustomFormat = "N0"
        Me.txtGoal.DisplayFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.CustomFormat
        Me.txtGoal.DisplayFormat.Inherit = CType(144, C1.Win.C1Input.FormatInfoInheritFlags)
        Me.txtGoal.DisplayFormat.NullText = "0"
        Me.txtGoal.DisplayFormat.TrimStart = False
        Me.txtGoal.EditFormat.EmptyAsNull = True
        Me.txtGoal.EditFormat.FormatType = CType(10, C1.Win.C1Input.FormatTypeEnum)
        Me.txtGoal.EditFormat.Inherit = CType(192, C1.Win.C1Input.FormatInfoInheritFlags)
        Me.txtGoal.EditFormat.NullText = "0"
        Me.txtGoal.ErrorInfo.BeepOnError = True
        Me.txtGoal.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtGoal.FormatType = CType(10, C1.Win.C1Input.FormatTypeEnum)
        Me.txtGoal.GapHeight = 0
        Me.txtGoal.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.txtGoal.Location = New System.Drawing.Point(42, 18)
        Me.txtGoal.MaxLength = 17
        Me.txtGoal.Name = "txtGoal"
        Me.txtGoal.NegativeForeColor = System.Drawing.Color.Red
        Me.txtGoal.ParseInfo.Inherit = CType(191, C1.Win.C1Input.ParseInfoInheritFlags)
        Me.txtGoal.ParseInfo.NumberStyle = CType(495, C1.Win.C1Input.NumberStyleFlags)
        Me.txtGoal.ParseInfo.TrimStart = False
        Me.txtGoal.PostValidation.AllowDbNull = False
        Me.txtGoal.Size = New System.Drawing.Size(290, 20)
        Me.txtGoal.TabIndex = 57
        Me.txtGoal.Tag = "5"
        Me.txtGoal.TrimStart = True
        Me.txtGoal.Value = CType(0, Long)
        Me.txtGoal.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.None
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(388, 20)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label6.Size = New System.Drawing.Size(130, 18)
        Me.Label6.TabIndex = 52
        Me.Label6.Text = " جایزه مبنای فروش:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(1286, 61)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label5.Size = New System.Drawing.Size(70, 18)
        Me.Label5.TabIndex = 51
        Me.Label5.Text = " نوع فروش:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'ToMonth
        '
        Me.ToMonth.BackColor = System.Drawing.Color.Ivory
        Me.ToMonth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ToMonth.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ToMonth.FormattingEnabled = True
        Me.ToMonth.Items.AddRange(New Object() {"فروردين", "ارديبهشت", " خرداد", "تير ", "مرداد", "شهريور", "مهر", "آبان", "آذر", "دي", "بهمن", "اسفند"})
        Me.ToMonth.Location = New System.Drawing.Point(907, 54)
        Me.ToMonth.Name = "ToMonth"
        Me.ToMonth.Size = New System.Drawing.Size(94, 21)
        Me.ToMonth.TabIndex = 49
        Me.ToMonth.Visible = False
        '
        'FMonth
        '
        Me.FMonth.BackColor = System.Drawing.Color.Ivory
        Me.FMonth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.FMonth.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.FMonth.FormattingEnabled = True
        Me.FMonth.Items.AddRange(New Object() {"فروردين", "ارديبهشت", " خرداد", "تير ", "مرداد", "شهريور", "مهر", "آبان", "آذر", "دي", "بهمن", "اسفند"})
        Me.FMonth.Location = New System.Drawing.Point(972, 19)
        Me.FMonth.Name = "FMonth"
        Me.FMonth.Size = New System.Drawing.Size(148, 21)
        Me.FMonth.TabIndex = 48
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(1135, 23)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(36, 13)
        Me.Label2.TabIndex = 47
        Me.Label2.Text = ":  ماه "
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(1007, 59)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(24, 13)
        Me.Label3.TabIndex = 46
        Me.Label3.Text = ": تا "
        Me.Label3.Visible = False
        '
        'CmbCompany
        '
        Me.CmbCompany.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmbCompany.BackColor = System.Drawing.Color.Ivory
        Me.CmbCompany.DisplayMember = "GName"
        Me.CmbCompany.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbCompany.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmbCompany.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CmbCompany.FormattingEnabled = True
        Me.CmbCompany.Location = New System.Drawing.Point(666, 17)
        Me.CmbCompany.Name = "CmbCompany"
        Me.CmbCompany.Size = New System.Drawing.Size(251, 21)
        Me.CmbCompany.TabIndex = 11
        Me.CmbCompany.ValueMember = "GId"
        '
        'txtFinancyear
        '
        Me.txtFinancyear.AcceptsReturn = True
        Me.txtFinancyear.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFinancyear.BackColor = System.Drawing.SystemColors.Menu
        Me.txtFinancyear.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFinancyear.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFinancyear.Enabled = False
        Me.txtFinancyear.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtFinancyear.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFinancyear.Location = New System.Drawing.Point(1212, 20)
        Me.txtFinancyear.MaxLength = 0
        Me.txtFinancyear.Name = "txtFinancyear"
        Me.txtFinancyear.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtFinancyear.Size = New System.Drawing.Size(48, 21)
        Me.txtFinancyear.TabIndex = 0
        Me.txtFinancyear.TabStop = False
        Me.txtFinancyear.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(926, 20)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label4.Size = New System.Drawing.Size(70, 18)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = " نام شرکت:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(1277, 21)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label1.Size = New System.Drawing.Size(73, 17)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "سال مالي:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkAutoDoc
        '
        Me.chkAutoDoc.AutoSize = True
        Me.chkAutoDoc.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkAutoDoc.Location = New System.Drawing.Point(213, 20)
        Me.chkAutoDoc.Name = "chkAutoDoc"
        Me.chkAutoDoc.Size = New System.Drawing.Size(132, 17)
        Me.chkAutoDoc.TabIndex = 6
        Me.chkAutoDoc.Text = "اتوماتیک با قابلیت اصلاح"
        Me.chkAutoDoc.UseVisualStyleBackColor = True
        '
        'fgList
        '
        Me.fgList.AutoClipboard = True
        Me.fgList.AutoSearch = C1.Win.C1FlexGrid.AutoSearchEnum.FromTop
        Me.fgList.BackColor = System.Drawing.Color.Ivory
        Me.fgList.BackColorAlternate = System.Drawing.Color.Ivory
        Me.fgList.BorderStyle = CType(4, C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum)
        Me.fgList.ClipboardCopyMode = CType(1, C1.Win.C1FlexGrid.ClipboardCopyModeEnum)
        Me.fgList.Cols = 30
        Me.fgList.ColumnInfo = resources.GetString("fgList.ColumnInfo")
        Me.fgList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fgList.Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDKbdMouse
        Me.fgList.ExplorerBar = C1.Win.C1FlexGrid.Classic.ExplorerBarSettings.flexExSortShow
        Me.fgList.ExtendLastCol = True
        Me.fgList.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.fgList.GridColorFixed = System.Drawing.SystemColors.ControlDark
        Me.fgList.Location = New System.Drawing.Point(0, 0)
        Me.fgList.Name = "fgList"
        Me.fgList.NodeClosedPicture = Nothing
        Me.fgList.NodeOpenPicture = Nothing
        Me.fgList.OutlineCol = -1
        Me.fgList.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.fgList.Rows = 2
        Me.fgList.Size = New System.Drawing.Size(1370, 258)
        Me.fgList.StyleInfo = resources.GetString("fgList.StyleInfo")
        Me.fgList.TabBehavior = C1.Win.C1FlexGrid.Classic.TabBehaviorSettings.flexTabCells
        Me.fgList.TabIndex = 32
        Me.fgList.TreeColor = System.Drawing.Color.DarkGray
        Me.fgList.VisualStyle = CType(6, C1.Win.C1FlexGrid.VisualStyle)
        '
        'SplitContainer
        '
        Me.SplitContainer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer.Name = "SplitContainer"
        Me.SplitContainer.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer.Panel1
        '
        Me.SplitContainer.Panel1.Controls.Add(Me.Frame2)
        Me.SplitContainer.Panel1.RightToLeft = System.Windows.Forms.RightToLeft.No
        '
        'SplitContainer.Panel2
        '
        Me.SplitContainer.Panel2.Controls.Add(Me.SplitContainerDet)
        Me.SplitContainer.Panel2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SplitContainer.Size = New System.Drawing.Size(1370, 433)
        Me.SplitContainer.SplitterDistance = 114
        Me.SplitContainer.TabIndex = 33
        '
        'SplitContainerDet
        '
        Me.SplitContainerDet.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerDet.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.SplitContainerDet.IsSplitterFixed = True
        Me.SplitContainerDet.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerDet.Name = "SplitContainerDet"
        Me.SplitContainerDet.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainerDet.Panel1
        '
        Me.SplitContainerDet.Panel1.Controls.Add(Me.fgList)
        '
        'SplitContainerDet.Panel2
        '
        Me.SplitContainerDet.Panel2.Controls.Add(Me.CmdPrint)
        Me.SplitContainerDet.Panel2.Controls.Add(Me.CmdExport)
        Me.SplitContainerDet.Panel2.Controls.Add(Me.GrpDoc)
        Me.SplitContainerDet.Panel2.Controls.Add(Me.CmdDelAll)
        Me.SplitContainerDet.Panel2.Controls.Add(Me.exitbutton)
        Me.SplitContainerDet.Panel2.Controls.Add(Me.okbutton)
        Me.SplitContainerDet.Size = New System.Drawing.Size(1370, 315)
        Me.SplitContainerDet.SplitterDistance = 258
        Me.SplitContainerDet.TabIndex = 33
        '
        'GrpDoc
        '
        Me.GrpDoc.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrpDoc.Controls.Add(Me.CmdDocIns)
        Me.GrpDoc.Controls.Add(Me.CmdDocDel)
        Me.GrpDoc.Controls.Add(Me.chkAutoDoc)
        Me.GrpDoc.Location = New System.Drawing.Point(999, 2)
        Me.GrpDoc.Name = "GrpDoc"
        Me.GrpDoc.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GrpDoc.Size = New System.Drawing.Size(368, 46)
        Me.GrpDoc.TabIndex = 9
        Me.GrpDoc.TabStop = False
        Me.GrpDoc.Text = "سند حسابداری"
        '
        'frmConvertDocAtoG
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1370, 433)
        Me.ControlBox = False
        Me.Controls.Add(Me.SplitContainer)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmConvertDocAtoG"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "سند تبدیل امانی به قطعی"
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.txtEslahiPriceSum, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRedAfter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGoal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fgList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer.Panel1.ResumeLayout(False)
        Me.SplitContainer.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer.ResumeLayout(False)
        Me.SplitContainerDet.Panel1.ResumeLayout(False)
        Me.SplitContainerDet.Panel2.ResumeLayout(False)
        CType(Me.SplitContainerDet, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerDet.ResumeLayout(False)
        Me.GrpDoc.ResumeLayout(False)
        Me.GrpDoc.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CmbCompany As System.Windows.Forms.ComboBox
    Private WithEvents chkAutoDoc As System.Windows.Forms.CheckBox
    Public WithEvents CmdRet As System.Windows.Forms.Button
    Friend WithEvents fgList As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
    Private WithEvents SplitContainer As System.Windows.Forms.SplitContainer
    Public WithEvents Label2 As System.Windows.Forms.Label
    Private WithEvents FMonth As System.Windows.Forms.ComboBox
    Private WithEvents SplitContainerDet As System.Windows.Forms.SplitContainer
    Public WithEvents CmdDocIns As System.Windows.Forms.Button
    Public WithEvents CmdDelAll As System.Windows.Forms.Button
    Private WithEvents ToMonth As System.Windows.Forms.ComboBox
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents CmdDocDel As System.Windows.Forms.Button
    Private WithEvents GrpDoc As System.Windows.Forms.GroupBox
    Public WithEvents CmdPrint As System.Windows.Forms.Button
    Public WithEvents CmdExport As System.Windows.Forms.Button
    Public WithEvents Label5 As System.Windows.Forms.Label
    Private WithEvents CmbTypeSale As System.Windows.Forms.ComboBox
    Private WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents txtGoal As C1.Win.C1Input.C1NumericEdit
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents txtRedAfter As C1.Win.C1Input.C1NumericEdit
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents Label11 As System.Windows.Forms.Label
    Public WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents txtEslahiPriceSum As C1.Win.C1Input.C1NumericEdit
    Public WithEvents Label9 As System.Windows.Forms.Label

End Class
