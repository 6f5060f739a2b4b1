Namespace RP
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPreDocsManager
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPreDocsManager))
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.viewGrid = New RP.FlexGroupControl()
        Me.GrpDocGen = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.txtFinancYear = New System.Windows.Forms.TextBox()
        Me.lblfinancyear = New System.Windows.Forms.Label()
        Me.txtDocTo = New System.Windows.Forms.TextBox()
        Me.txtDocFrom = New System.Windows.Forms.TextBox()
        Me.LblDocNoTo = New System.Windows.Forms.Label()
        Me.LblDocNoFrom = New System.Windows.Forms.Label()
        Me.optDocNo = New System.Windows.Forms.RadioButton()
        Me.MskDateTo = New System.Windows.Forms.MaskedTextBox()
        Me.MskDateFrom = New System.Windows.Forms.MaskedTextBox()
        Me.optDocDate = New System.Windows.Forms.RadioButton()
        Me.LblDocDateTo = New System.Windows.Forms.Label()
        Me.LblDocDateFrom = New System.Windows.Forms.Label()
        Me.ChkDocMerge = New System.Windows.Forms.CheckBox()
        Me.ChkDocNo = New System.Windows.Forms.CheckBox()
        Me.CmdDocAll = New System.Windows.Forms.Button()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.GrpDel = New System.Windows.Forms.GroupBox()
        Me.CmdDelCheck = New System.Windows.Forms.Button()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.CmdDocIns = New System.Windows.Forms.Button()
        Me.GrpOther = New System.Windows.Forms.GroupBox()
        Me.Command1 = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.GrpImport = New System.Windows.Forms.GroupBox()
        Me.ImpExcel = New System.Windows.Forms.Button()
        Me.GrpExport = New System.Windows.Forms.GroupBox()
        Me.ExpExcel = New System.Windows.Forms.Button()
        Me.ExpXML = New System.Windows.Forms.Button()
        Me.GrpOptions = New System.Windows.Forms.GroupBox()
        Me.ChkRowsFilter = New System.Windows.Forms.CheckBox()
        Me.ChkSelAll = New System.Windows.Forms.CheckBox()
        Me.ChkShowAllCols = New System.Windows.Forms.CheckBox()
        Me.mergeCheck = New System.Windows.Forms.CheckBox()
        Me.miniToolStrip = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.OpenFileDialogExcel = New System.Windows.Forms.OpenFileDialog()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.viewGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.viewGrid.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpDocGen.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.GrpDel.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GrpOther.SuspendLayout()
        Me.GrpImport.SuspendLayout()
        Me.GrpExport.SuspendLayout()
        Me.GrpOptions.SuspendLayout()
        CType(Me.miniToolStrip, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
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
        Me.SplitContainer1.Panel1.Controls.Add(Me.viewGrid)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.GrpDocGen)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Frame1)
        Me.SplitContainer1.Panel2.Controls.Add(Me.GrpOptions)
        Me.SplitContainer1.Size = New System.Drawing.Size(866, 419)
        Me.SplitContainer1.SplitterDistance = 267
        Me.SplitContainer1.TabIndex = 2
        '
        'viewGrid
        '
        Me.viewGrid.BackColor = System.Drawing.SystemColors.ControlDark
        Me.viewGrid.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.viewGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.viewGrid.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.viewGrid.Grid.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.Rows
        Me.viewGrid.Grid.AllowMerging = C1.Win.C1FlexGrid.AllowMergingEnum.Nodes
        Me.viewGrid.Grid.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        Me.viewGrid.Grid.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.None
        Me.viewGrid.Grid.ColumnInfo = resources.GetString("viewGrid.Grid.ColumnInfo")
        Me.viewGrid.Grid.Cursor = System.Windows.Forms.Cursors.Default
        Me.viewGrid.Grid.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.viewGrid.Grid.DrawMode = C1.Win.C1FlexGrid.DrawModeEnum.OwnerDraw
        Me.viewGrid.Grid.ExtendLastCol = True
        Me.viewGrid.Grid.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.viewGrid.Grid.Location = New System.Drawing.Point(0, 36)
        Me.viewGrid.Grid.Name = ""
        Me.viewGrid.Grid.Rows.Count = 2
        Me.viewGrid.Grid.Rows.DefaultSize = 20
        Me.viewGrid.Grid.Rows.Fixed = 2
        Me.viewGrid.Grid.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.RowRange
        Me.viewGrid.Grid.ShowCursor = True
        Me.viewGrid.Grid.Size = New System.Drawing.Size(862, 227)
        Me.viewGrid.Grid.StyleInfo = resources.GetString("viewGrid.Grid.StyleInfo")
        Me.viewGrid.Grid.TabIndex = 1
        Me.viewGrid.Grid.Tree.Style = C1.Win.C1FlexGrid.TreeStyleFlags.Symbols
        Me.viewGrid.GroupMessage = "ستون ها را در این قسمت برای گروه بندی رها کنید"
        Me.viewGrid.Image = Nothing
        Me.viewGrid.InitialImage = Nothing
        Me.viewGrid.Location = New System.Drawing.Point(0, 0)
        Me.viewGrid.Name = "viewGrid"
        Me.viewGrid.ShowGroups = True
        Me.viewGrid.Size = New System.Drawing.Size(866, 267)
        Me.viewGrid.TabIndex = 0
        Me.viewGrid.TabStop = False
        '
        'GrpDocGen
        '
        Me.GrpDocGen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrpDocGen.BackColor = System.Drawing.SystemColors.Control
        Me.GrpDocGen.Controls.Add(Me.GroupBox2)
        Me.GrpDocGen.Controls.Add(Me.ChkDocMerge)
        Me.GrpDocGen.Controls.Add(Me.ChkDocNo)
        Me.GrpDocGen.Controls.Add(Me.CmdDocAll)
        Me.GrpDocGen.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.GrpDocGen.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GrpDocGen.Location = New System.Drawing.Point(434, 2)
        Me.GrpDocGen.Name = "GrpDocGen"
        Me.GrpDocGen.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GrpDocGen.Size = New System.Drawing.Size(429, 143)
        Me.GrpDocGen.TabIndex = 36
        Me.GrpDocGen.TabStop = False
        Me.GrpDocGen.Text = "تولیدپیش نویس از اسناد"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.txtFinancYear)
        Me.GroupBox2.Controls.Add(Me.lblfinancyear)
        Me.GroupBox2.Controls.Add(Me.txtDocTo)
        Me.GroupBox2.Controls.Add(Me.txtDocFrom)
        Me.GroupBox2.Controls.Add(Me.LblDocNoTo)
        Me.GroupBox2.Controls.Add(Me.LblDocNoFrom)
        Me.GroupBox2.Controls.Add(Me.optDocNo)
        Me.GroupBox2.Controls.Add(Me.MskDateTo)
        Me.GroupBox2.Controls.Add(Me.MskDateFrom)
        Me.GroupBox2.Controls.Add(Me.optDocDate)
        Me.GroupBox2.Controls.Add(Me.LblDocDateTo)
        Me.GroupBox2.Controls.Add(Me.LblDocDateFrom)
        Me.GroupBox2.Location = New System.Drawing.Point(76, 50)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(343, 79)
        Me.GroupBox2.TabIndex = 27
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "نوع انتخاب"
        '
        'txtFinancYear
        '
        Me.txtFinancYear.Location = New System.Drawing.Point(175, 49)
        Me.txtFinancYear.Name = "txtFinancYear"
        Me.txtFinancYear.Size = New System.Drawing.Size(51, 21)
        Me.txtFinancYear.TabIndex = 30
        Me.txtFinancYear.Text = "1394"
        '
        'lblfinancyear
        '
        Me.lblfinancyear.AutoSize = True
        Me.lblfinancyear.Location = New System.Drawing.Point(229, 53)
        Me.lblfinancyear.Name = "lblfinancyear"
        Me.lblfinancyear.Size = New System.Drawing.Size(32, 13)
        Me.lblfinancyear.TabIndex = 29
        Me.lblfinancyear.Text = "سال:"
        '
        'txtDocTo
        '
        Me.txtDocTo.Location = New System.Drawing.Point(13, 49)
        Me.txtDocTo.Name = "txtDocTo"
        Me.txtDocTo.Size = New System.Drawing.Size(54, 21)
        Me.txtDocTo.TabIndex = 28
        Me.txtDocTo.Text = "999999"
        '
        'txtDocFrom
        '
        Me.txtDocFrom.Location = New System.Drawing.Point(96, 49)
        Me.txtDocFrom.Name = "txtDocFrom"
        Me.txtDocFrom.Size = New System.Drawing.Size(51, 21)
        Me.txtDocFrom.TabIndex = 27
        Me.txtDocFrom.Text = "1"
        '
        'LblDocNoTo
        '
        Me.LblDocNoTo.AutoSize = True
        Me.LblDocNoTo.Location = New System.Drawing.Point(73, 54)
        Me.LblDocNoTo.Name = "LblDocNoTo"
        Me.LblDocNoTo.Size = New System.Drawing.Size(17, 13)
        Me.LblDocNoTo.TabIndex = 26
        Me.LblDocNoTo.Text = "تا:"
        '
        'LblDocNoFrom
        '
        Me.LblDocNoFrom.AutoSize = True
        Me.LblDocNoFrom.Location = New System.Drawing.Point(153, 53)
        Me.LblDocNoFrom.Name = "LblDocNoFrom"
        Me.LblDocNoFrom.Size = New System.Drawing.Size(18, 13)
        Me.LblDocNoFrom.TabIndex = 25
        Me.LblDocNoFrom.Text = "از:"
        '
        'optDocNo
        '
        Me.optDocNo.BackColor = System.Drawing.SystemColors.Control
        Me.optDocNo.Cursor = System.Windows.Forms.Cursors.Default
        Me.optDocNo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optDocNo.Location = New System.Drawing.Point(252, 47)
        Me.optDocNo.Name = "optDocNo"
        Me.optDocNo.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.optDocNo.Size = New System.Drawing.Size(87, 25)
        Me.optDocNo.TabIndex = 14
        Me.optDocNo.Text = "شماره سند"
        Me.optDocNo.UseVisualStyleBackColor = False
        '
        'MskDateTo
        '
        Me.MskDateTo.AllowPromptAsInput = False
        Me.MskDateTo.BackColor = System.Drawing.Color.White
        Me.MskDateTo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MskDateTo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.MskDateTo.ForeColor = System.Drawing.Color.Black
        Me.MskDateTo.Location = New System.Drawing.Point(13, 19)
        Me.MskDateTo.Mask = "####/##/##"
        Me.MskDateTo.Name = "MskDateTo"
        Me.MskDateTo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.MskDateTo.Size = New System.Drawing.Size(74, 21)
        Me.MskDateTo.TabIndex = 24
        Me.MskDateTo.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'MskDateFrom
        '
        Me.MskDateFrom.AllowPromptAsInput = False
        Me.MskDateFrom.BackColor = System.Drawing.Color.White
        Me.MskDateFrom.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MskDateFrom.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.MskDateFrom.ForeColor = System.Drawing.Color.Black
        Me.MskDateFrom.Location = New System.Drawing.Point(126, 19)
        Me.MskDateFrom.Mask = "####/##/##"
        Me.MskDateFrom.Name = "MskDateFrom"
        Me.MskDateFrom.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.MskDateFrom.Size = New System.Drawing.Size(74, 21)
        Me.MskDateFrom.TabIndex = 23
        Me.MskDateFrom.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'optDocDate
        '
        Me.optDocDate.BackColor = System.Drawing.SystemColors.Control
        Me.optDocDate.Checked = True
        Me.optDocDate.Cursor = System.Windows.Forms.Cursors.Default
        Me.optDocDate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optDocDate.Location = New System.Drawing.Point(241, 15)
        Me.optDocDate.Name = "optDocDate"
        Me.optDocDate.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.optDocDate.Size = New System.Drawing.Size(98, 25)
        Me.optDocDate.TabIndex = 10
        Me.optDocDate.TabStop = True
        Me.optDocDate.Text = "بر اساس تاریخ"
        Me.optDocDate.UseVisualStyleBackColor = False
        '
        'LblDocDateTo
        '
        Me.LblDocDateTo.AutoSize = True
        Me.LblDocDateTo.Location = New System.Drawing.Point(93, 21)
        Me.LblDocDateTo.Name = "LblDocDateTo"
        Me.LblDocDateTo.Size = New System.Drawing.Size(17, 13)
        Me.LblDocDateTo.TabIndex = 22
        Me.LblDocDateTo.Text = "تا:"
        '
        'LblDocDateFrom
        '
        Me.LblDocDateFrom.AutoSize = True
        Me.LblDocDateFrom.Location = New System.Drawing.Point(217, 23)
        Me.LblDocDateFrom.Name = "LblDocDateFrom"
        Me.LblDocDateFrom.Size = New System.Drawing.Size(18, 13)
        Me.LblDocDateFrom.TabIndex = 21
        Me.LblDocDateFrom.Text = "از:"
        '
        'ChkDocMerge
        '
        Me.ChkDocMerge.BackColor = System.Drawing.SystemColors.Control
        Me.ChkDocMerge.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChkDocMerge.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ChkDocMerge.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkDocMerge.Location = New System.Drawing.Point(240, 27)
        Me.ChkDocMerge.Name = "ChkDocMerge"
        Me.ChkDocMerge.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkDocMerge.Size = New System.Drawing.Size(86, 17)
        Me.ChkDocMerge.TabIndex = 26
        Me.ChkDocMerge.Text = "ادغام "
        Me.ChkDocMerge.UseVisualStyleBackColor = False
        '
        'ChkDocNo
        '
        Me.ChkDocNo.BackColor = System.Drawing.SystemColors.Control
        Me.ChkDocNo.Checked = True
        Me.ChkDocNo.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkDocNo.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChkDocNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ChkDocNo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkDocNo.Location = New System.Drawing.Point(6, 27)
        Me.ChkDocNo.Name = "ChkDocNo"
        Me.ChkDocNo.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkDocNo.Size = New System.Drawing.Size(228, 17)
        Me.ChkDocNo.TabIndex = 25
        Me.ChkDocNo.Text = "هرسند شماره موقت یک شماره پیش نویس"
        Me.ChkDocNo.UseVisualStyleBackColor = False
        '
        'CmdDocAll
        '
        Me.CmdDocAll.BackColor = System.Drawing.SystemColors.Control
        Me.CmdDocAll.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdDocAll.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CmdDocAll.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdDocAll.Image = CType(resources.GetObject("CmdDocAll.Image"), System.Drawing.Image)
        Me.CmdDocAll.Location = New System.Drawing.Point(6, 57)
        Me.CmdDocAll.Name = "CmdDocAll"
        Me.CmdDocAll.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdDocAll.Size = New System.Drawing.Size(64, 40)
        Me.CmdDocAll.TabIndex = 20
        Me.ToolTip1.SetToolTip(Me.CmdDocAll, "انتقال اسناد انتخابی موجود به عنوان سندپیش نویس")
        Me.CmdDocAll.UseVisualStyleBackColor = False
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.GrpDel)
        Me.Frame1.Controls.Add(Me.GroupBox6)
        Me.Frame1.Controls.Add(Me.GrpOther)
        Me.Frame1.Controls.Add(Me.GrpImport)
        Me.Frame1.Controls.Add(Me.GrpExport)
        Me.Frame1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(3, 3)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Frame1.Size = New System.Drawing.Size(257, 142)
        Me.Frame1.TabIndex = 35
        Me.Frame1.TabStop = False
        '
        'GrpDel
        '
        Me.GrpDel.Controls.Add(Me.CmdDelCheck)
        Me.GrpDel.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.GrpDel.Location = New System.Drawing.Point(57, 76)
        Me.GrpDel.Name = "GrpDel"
        Me.GrpDel.Size = New System.Drawing.Size(56, 62)
        Me.GrpDel.TabIndex = 23
        Me.GrpDel.TabStop = False
        Me.GrpDel.Text = "حذف"
        '
        'CmdDelCheck
        '
        Me.CmdDelCheck.BackColor = System.Drawing.SystemColors.Control
        Me.CmdDelCheck.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdDelCheck.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CmdDelCheck.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdDelCheck.Image = CType(resources.GetObject("CmdDelCheck.Image"), System.Drawing.Image)
        Me.CmdDelCheck.Location = New System.Drawing.Point(14, 12)
        Me.CmdDelCheck.Name = "CmdDelCheck"
        Me.CmdDelCheck.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdDelCheck.Size = New System.Drawing.Size(42, 40)
        Me.CmdDelCheck.TabIndex = 10
        Me.ToolTip1.SetToolTip(Me.CmdDelCheck, "حذف ردیف های انتخابی")
        Me.CmdDelCheck.UseVisualStyleBackColor = False
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.CmdDocIns)
        Me.GroupBox6.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.GroupBox6.Location = New System.Drawing.Point(196, 11)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(53, 127)
        Me.GroupBox6.TabIndex = 21
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "تبدیل به سند"
        '
        'CmdDocIns
        '
        Me.CmdDocIns.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CmdDocIns.Image = CType(resources.GetObject("CmdDocIns.Image"), System.Drawing.Image)
        Me.CmdDocIns.Location = New System.Drawing.Point(6, 44)
        Me.CmdDocIns.Name = "CmdDocIns"
        Me.CmdDocIns.Size = New System.Drawing.Size(42, 40)
        Me.CmdDocIns.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.CmdDocIns, "تبدیل اسناد پیش نویس انتخابی به سند ")
        Me.CmdDocIns.UseVisualStyleBackColor = True
        '
        'GrpOther
        '
        Me.GrpOther.Controls.Add(Me.Command1)
        Me.GrpOther.Controls.Add(Me.cmdCancel)
        Me.GrpOther.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.GrpOther.Location = New System.Drawing.Point(-1, 11)
        Me.GrpOther.Name = "GrpOther"
        Me.GrpOther.Size = New System.Drawing.Size(56, 125)
        Me.GrpOther.TabIndex = 22
        Me.GrpOther.TabStop = False
        Me.GrpOther.Text = "سایر"
        '
        'Command1
        '
        Me.Command1.BackColor = System.Drawing.SystemColors.Control
        Me.Command1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Command1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command1.Image = CType(resources.GetObject("Command1.Image"), System.Drawing.Image)
        Me.Command1.Location = New System.Drawing.Point(7, 15)
        Me.Command1.Name = "Command1"
        Me.Command1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Command1.Size = New System.Drawing.Size(42, 40)
        Me.Command1.TabIndex = 2
        Me.Command1.UseVisualStyleBackColor = False
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel.Image = CType(resources.GetObject("cmdCancel.Image"), System.Drawing.Image)
        Me.cmdCancel.Location = New System.Drawing.Point(6, 79)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmdCancel.Size = New System.Drawing.Size(42, 40)
        Me.cmdCancel.TabIndex = 9
        Me.cmdCancel.UseVisualStyleBackColor = False
        '
        'GrpImport
        '
        Me.GrpImport.Controls.Add(Me.ImpExcel)
        Me.GrpImport.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.GrpImport.Location = New System.Drawing.Point(57, 11)
        Me.GrpImport.Name = "GrpImport"
        Me.GrpImport.Size = New System.Drawing.Size(79, 63)
        Me.GrpImport.TabIndex = 21
        Me.GrpImport.TabStop = False
        Me.GrpImport.Text = "انتقال از"
        '
        'ImpExcel
        '
        Me.ImpExcel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ImpExcel.Image = CType(resources.GetObject("ImpExcel.Image"), System.Drawing.Image)
        Me.ImpExcel.Location = New System.Drawing.Point(14, 15)
        Me.ImpExcel.Name = "ImpExcel"
        Me.ImpExcel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ImpExcel.Size = New System.Drawing.Size(42, 40)
        Me.ImpExcel.TabIndex = 19
        Me.ImpExcel.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.ToolTip1.SetToolTip(Me.ImpExcel, "خواندن مقادیر از فایل اکسل جهت انتقال اسناد از بانک دیگر")
        Me.ImpExcel.UseVisualStyleBackColor = False
        '
        'GrpExport
        '
        Me.GrpExport.Controls.Add(Me.ExpExcel)
        Me.GrpExport.Controls.Add(Me.ExpXML)
        Me.GrpExport.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.GrpExport.Location = New System.Drawing.Point(136, 11)
        Me.GrpExport.Name = "GrpExport"
        Me.GrpExport.Size = New System.Drawing.Size(56, 127)
        Me.GrpExport.TabIndex = 20
        Me.GrpExport.TabStop = False
        Me.GrpExport.Text = "انتقال به"
        '
        'ExpExcel
        '
        Me.ExpExcel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ExpExcel.Image = CType(resources.GetObject("ExpExcel.Image"), System.Drawing.Image)
        Me.ExpExcel.Location = New System.Drawing.Point(6, 79)
        Me.ExpExcel.Name = "ExpExcel"
        Me.ExpExcel.Size = New System.Drawing.Size(42, 40)
        Me.ExpExcel.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.ExpExcel, "انتقال به فایل اکسل جهت بازیابی بعدی یا انتقال به بانک اطلاعاتی دیگر")
        Me.ExpExcel.UseVisualStyleBackColor = True
        '
        'ExpXML
        '
        Me.ExpXML.BackColor = System.Drawing.SystemColors.Control
        Me.ExpXML.Cursor = System.Windows.Forms.Cursors.Default
        Me.ExpXML.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ExpXML.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ExpXML.Image = CType(resources.GetObject("ExpXML.Image"), System.Drawing.Image)
        Me.ExpXML.Location = New System.Drawing.Point(6, 17)
        Me.ExpXML.Name = "ExpXML"
        Me.ExpXML.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ExpXML.Size = New System.Drawing.Size(42, 40)
        Me.ExpXML.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.ExpXML, "ذخیره فایل با فرمت XML  ")
        Me.ExpXML.UseVisualStyleBackColor = False
        '
        'GrpOptions
        '
        Me.GrpOptions.BackColor = System.Drawing.SystemColors.Control
        Me.GrpOptions.Controls.Add(Me.ChkRowsFilter)
        Me.GrpOptions.Controls.Add(Me.ChkSelAll)
        Me.GrpOptions.Controls.Add(Me.ChkShowAllCols)
        Me.GrpOptions.Controls.Add(Me.mergeCheck)
        Me.GrpOptions.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.GrpOptions.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GrpOptions.Location = New System.Drawing.Point(258, 2)
        Me.GrpOptions.Name = "GrpOptions"
        Me.GrpOptions.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GrpOptions.Size = New System.Drawing.Size(173, 143)
        Me.GrpOptions.TabIndex = 33
        Me.GrpOptions.TabStop = False
        Me.GrpOptions.Text = "گزینه های نمایش"
        '
        'ChkRowsFilter
        '
        Me.ChkRowsFilter.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ChkRowsFilter.Location = New System.Drawing.Point(73, 94)
        Me.ChkRowsFilter.Name = "ChkRowsFilter"
        Me.ChkRowsFilter.Size = New System.Drawing.Size(91, 24)
        Me.ChkRowsFilter.TabIndex = 36
        Me.ChkRowsFilter.Text = "فیلتر"
        '
        'ChkSelAll
        '
        Me.ChkSelAll.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ChkSelAll.Location = New System.Drawing.Point(73, 56)
        Me.ChkSelAll.Name = "ChkSelAll"
        Me.ChkSelAll.Size = New System.Drawing.Size(91, 24)
        Me.ChkSelAll.TabIndex = 37
        Me.ChkSelAll.Text = "انتخاب همه"
        '
        'ChkShowAllCols
        '
        Me.ChkShowAllCols.BackColor = System.Drawing.SystemColors.Control
        Me.ChkShowAllCols.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkShowAllCols.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChkShowAllCols.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ChkShowAllCols.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkShowAllCols.Location = New System.Drawing.Point(11, 23)
        Me.ChkShowAllCols.Name = "ChkShowAllCols"
        Me.ChkShowAllCols.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChkShowAllCols.Size = New System.Drawing.Size(153, 17)
        Me.ChkShowAllCols.TabIndex = 6
        Me.ChkShowAllCols.Text = "عدم نمایش همه ستون ها"
        Me.ChkShowAllCols.UseVisualStyleBackColor = False
        '
        'mergeCheck
        '
        Me.mergeCheck.BackColor = System.Drawing.SystemColors.Control
        Me.mergeCheck.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.mergeCheck.Cursor = System.Windows.Forms.Cursors.Default
        Me.mergeCheck.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.mergeCheck.ForeColor = System.Drawing.SystemColors.ControlText
        Me.mergeCheck.Location = New System.Drawing.Point(126, 9)
        Me.mergeCheck.Name = "mergeCheck"
        Me.mergeCheck.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.mergeCheck.Size = New System.Drawing.Size(19, 17)
        Me.mergeCheck.TabIndex = 1
        Me.mergeCheck.Text = "ادغام"
        Me.mergeCheck.UseVisualStyleBackColor = False
        Me.mergeCheck.Visible = False
        '
        'miniToolStrip
        '
        Me.miniToolStrip.AddNewItem = Nothing
        Me.miniToolStrip.AutoSize = False
        Me.miniToolStrip.CanOverflow = False
        Me.miniToolStrip.CountItem = Nothing
        Me.miniToolStrip.DeleteItem = Nothing
        Me.miniToolStrip.Dock = System.Windows.Forms.DockStyle.None
        Me.miniToolStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.miniToolStrip.Location = New System.Drawing.Point(21, 89)
        Me.miniToolStrip.MoveFirstItem = Nothing
        Me.miniToolStrip.MoveLastItem = Nothing
        Me.miniToolStrip.MoveNextItem = Nothing
        Me.miniToolStrip.MovePreviousItem = Nothing
        Me.miniToolStrip.Name = "miniToolStrip"
        Me.miniToolStrip.PositionItem = Nothing
        Me.miniToolStrip.Size = New System.Drawing.Size(89, 30)
        Me.miniToolStrip.TabIndex = 12
        '
        'OpenFileDialogExcel
        '
        Me.OpenFileDialogExcel.DefaultExt = "*.XlSX|*.XLS"
        Me.OpenFileDialogExcel.Filter = "Excel|*.Xls|Excel 2007|*.Xlsx"
        Me.OpenFileDialogExcel.Title = "تعیین مسیر فایل اکسل"
        '
        'frmPreDocsManager
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.CancelButton = Me.cmdCancel
        Me.CaptionFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ClientSize = New System.Drawing.Size(866, 419)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Name = "frmPreDocsManager"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "مدیریت  اسناد پیش نویس"
        Me.VisualStyleHolder = C1.Win.C1Ribbon.VisualStyle.Office2010Black
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.viewGrid.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.viewGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpDocGen.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.Frame1.ResumeLayout(False)
        Me.GrpDel.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GrpOther.ResumeLayout(False)
        Me.GrpImport.ResumeLayout(False)
        Me.GrpExport.ResumeLayout(False)
        Me.GrpOptions.ResumeLayout(False)
        CType(Me.miniToolStrip, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents viewGrid As FlexGroupControl
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Public WithEvents GrpOptions As System.Windows.Forms.GroupBox
    Public WithEvents mergeCheck As System.Windows.Forms.CheckBox
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Friend WithEvents ExpExcel As System.Windows.Forms.Button
    Public WithEvents Command1 As System.Windows.Forms.Button
    Public WithEvents ExpXML As System.Windows.Forms.Button
    Public WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents ChkRowsFilter As System.Windows.Forms.CheckBox
    Friend WithEvents miniToolStrip As System.Windows.Forms.BindingNavigator
    Public WithEvents ChkShowAllCols As System.Windows.Forms.CheckBox
    Public WithEvents CmdDelCheck As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ChkSelAll As System.Windows.Forms.CheckBox
    Friend WithEvents ImpExcel As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialogExcel As System.Windows.Forms.OpenFileDialog
    Public WithEvents GrpDocGen As System.Windows.Forms.GroupBox
    Friend WithEvents LblDocDateTo As System.Windows.Forms.Label
    Friend WithEvents LblDocDateFrom As System.Windows.Forms.Label
    Public WithEvents CmdDocAll As System.Windows.Forms.Button
    Public WithEvents MskDateTo As System.Windows.Forms.MaskedTextBox
    Public WithEvents MskDateFrom As System.Windows.Forms.MaskedTextBox
    Public WithEvents ChkDocMerge As System.Windows.Forms.CheckBox
    Public WithEvents ChkDocNo As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Public WithEvents optDocNo As System.Windows.Forms.RadioButton
    Public WithEvents optDocDate As System.Windows.Forms.RadioButton
    Friend WithEvents LblDocNoTo As System.Windows.Forms.Label
    Friend WithEvents LblDocNoFrom As System.Windows.Forms.Label
    Friend WithEvents txtDocTo As System.Windows.Forms.TextBox
    Friend WithEvents txtDocFrom As System.Windows.Forms.TextBox
    Friend WithEvents GrpOther As System.Windows.Forms.GroupBox
    Friend WithEvents GrpImport As System.Windows.Forms.GroupBox
    Friend WithEvents GrpExport As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents CmdDocIns As System.Windows.Forms.Button
    Friend WithEvents GrpDel As System.Windows.Forms.GroupBox
    Friend WithEvents txtFinancYear As TextBox
    Friend WithEvents lblfinancyear As Label

End Class
End Namespace
