Namespace RP
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDevRef
    Inherits System.Windows.Forms.Form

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
        Dim WindowsUIButtonImageOptions1 As DevExpress.XtraBars.Docking2010.WindowsUIButtonImageOptions = New DevExpress.XtraBars.Docking2010.WindowsUIButtonImageOptions()
        Dim WindowsUIButtonImageOptions2 As DevExpress.XtraBars.Docking2010.WindowsUIButtonImageOptions = New DevExpress.XtraBars.Docking2010.WindowsUIButtonImageOptions()
        Dim SuperToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem1 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem1 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDevRef))
        Me.SplitMain = New System.Windows.Forms.SplitContainer()
        Me.Grid = New DevExpress.XtraGrid.GridControl()
        Me.GV = New DevExpress.XtraGrid.Views.BandedGrid.AdvBandedGridView()
        Me.GridColumn1 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.GridColumn2 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.GridColumn3 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.GridColumn7 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.GridColumn6 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.GridColumn4 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.GridColumn9 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.GridColumn8 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.GridColumn10 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.BandedGridColumn1 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.WindowsUIButtonPanel1 = New DevExpress.XtraBars.Docking2010.WindowsUIButtonPanel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ChkDetail = New DevExpress.XtraEditors.SearchLookUpEdit()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ChkComboInv = New DevExpress.XtraEditors.CheckedComboBoxEdit()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.MskTodate = New System.Windows.Forms.MaskedTextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.mskFromDate = New System.Windows.Forms.MaskedTextBox()
        Me.lblRDate = New System.Windows.Forms.Label()
        Me.GrpDoc = New System.Windows.Forms.GroupBox()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.CmdRet = New System.Windows.Forms.Button()
        Me.Command2 = New System.Windows.Forms.Button()
        Me.BandedGridColumn2 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.BandedGridColumn3 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.BandedGridColumn4 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.BandedGridColumn5 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.BandedGridColumn6 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.BandedGridColumn7 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.gridBand1 = New DevExpress.XtraGrid.Views.BandedGrid.GridBand()
        Me.gridBand4 = New DevExpress.XtraGrid.Views.BandedGrid.GridBand()
        Me.gridBand2 = New DevExpress.XtraGrid.Views.BandedGrid.GridBand()
        Me.gridBand3 = New DevExpress.XtraGrid.Views.BandedGrid.GridBand()
        CType(Me.SplitMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitMain.Panel1.SuspendLayout()
        Me.SplitMain.Panel2.SuspendLayout()
        Me.SplitMain.SuspendLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.WindowsUIButtonPanel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.ChkDetail.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChkComboInv.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpDoc.SuspendLayout()
        Me.SuspendLayout()
        '
        'SplitMain
        '
        Me.SplitMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitMain.Location = New System.Drawing.Point(0, 0)
        Me.SplitMain.Name = "SplitMain"
        Me.SplitMain.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitMain.Panel1
        '
        Me.SplitMain.Panel1.Controls.Add(Me.Grid)
        '
        'SplitMain.Panel2
        '
        Me.SplitMain.Panel2.BackColor = System.Drawing.SystemColors.Control
        Me.SplitMain.Panel2.Controls.Add(Me.WindowsUIButtonPanel1)
        Me.SplitMain.Size = New System.Drawing.Size(1392, 804)
        Me.SplitMain.SplitterDistance = 662
        Me.SplitMain.TabIndex = 1
        '
        'Grid
        '
        Me.Grid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid.Location = New System.Drawing.Point(0, 0)
        Me.Grid.MainView = Me.GV
        Me.Grid.Name = "Grid"
        Me.Grid.Size = New System.Drawing.Size(1392, 662)
        Me.Grid.TabIndex = 0
        Me.Grid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GV})
        '
        'GV
        '
        Me.GV.Bands.AddRange(New DevExpress.XtraGrid.Views.BandedGrid.GridBand() {Me.gridBand1, Me.gridBand4, Me.gridBand2, Me.gridBand3})
        Me.GV.Columns.AddRange(New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn() {Me.GridColumn1, Me.GridColumn2, Me.GridColumn3, Me.GridColumn6, Me.GridColumn7, Me.GridColumn4, Me.BandedGridColumn7, Me.BandedGridColumn6, Me.BandedGridColumn3, Me.BandedGridColumn4, Me.BandedGridColumn5, Me.BandedGridColumn2, Me.GridColumn9, Me.GridColumn8, Me.BandedGridColumn1, Me.GridColumn10})
        Me.GV.GridControl = Me.Grid
        Me.GV.GroupSummary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Sum, "FactComp", Nothing, "(فاکتور: SUM={0:0.##})")})
        Me.GV.Name = "GV"
        Me.GV.OptionsBehavior.AlignGroupSummaryInGroupRow = DevExpress.Utils.DefaultBoolean.[True]
        Me.GV.OptionsCustomization.AllowGroup = False
        Me.GV.OptionsView.ShowGroupPanel = False
        Me.GV.SortInfo.AddRange(New DevExpress.XtraGrid.Columns.GridColumnSortInfo() {New DevExpress.XtraGrid.Columns.GridColumnSortInfo(Me.GridColumn1, DevExpress.Data.ColumnSortOrder.Ascending)})
        '
        'GridColumn1
        '
        Me.GridColumn1.Caption = "سال"
        Me.GridColumn1.FieldName = "FinancYear"
        Me.GridColumn1.Name = "GridColumn1"
        Me.GridColumn1.OptionsColumn.AllowEdit = False
        Me.GridColumn1.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridColumn1.Visible = True
        Me.GridColumn1.Width = 54
        '
        'GridColumn2
        '
        Me.GridColumn2.Caption = "نوع وسیله"
        Me.GridColumn2.FieldName = "DevName"
        Me.GridColumn2.Name = "GridColumn2"
        Me.GridColumn2.OptionsColumn.AllowEdit = False
        Me.GridColumn2.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridColumn2.Visible = True
        Me.GridColumn2.Width = 64
        '
        'GridColumn3
        '
        Me.GridColumn3.Caption = "وضعیت"
        Me.GridColumn3.FieldName = "StatusName"
        Me.GridColumn3.Name = "GridColumn3"
        Me.GridColumn3.OptionsColumn.AllowEdit = False
        Me.GridColumn3.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridColumn3.Visible = True
        Me.GridColumn3.Width = 90
        '
        'GridColumn7
        '
        Me.GridColumn7.Caption = "تاریخ چک"
        Me.GridColumn7.FieldName = "StrCheqDate"
        Me.GridColumn7.Name = "GridColumn7"
        Me.GridColumn7.OptionsColumn.AllowEdit = False
        Me.GridColumn7.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridColumn7.Visible = True
        Me.GridColumn7.Width = 68
        '
        'GridColumn6
        '
        Me.GridColumn6.Caption = "شماره چک"
        Me.GridColumn6.DisplayFormat.FormatString = "N0"
        Me.GridColumn6.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn6.FieldName = "CheqNo"
        Me.GridColumn6.Name = "GridColumn6"
        Me.GridColumn6.OptionsColumn.AllowEdit = False
        Me.GridColumn6.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridColumn6.Visible = True
        Me.GridColumn6.Width = 198
        '
        'GridColumn4
        '
        Me.GridColumn4.Caption = "مبلغ"
        Me.GridColumn4.DisplayFormat.FormatString = "N0"
        Me.GridColumn4.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn4.FieldName = "Price"
        Me.GridColumn4.Name = "GridColumn4"
        Me.GridColumn4.OptionsColumn.AllowEdit = False
        Me.GridColumn4.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridColumn4.Visible = True
        Me.GridColumn4.Width = 117
        '
        'GridColumn9
        '
        Me.GridColumn9.Caption = "شماره چک یا رسید"
        Me.GridColumn9.FieldName = "CheqNoR"
        Me.GridColumn9.Name = "GridColumn9"
        Me.GridColumn9.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridColumn9.Visible = True
        Me.GridColumn9.Width = 185
        '
        'GridColumn8
        '
        Me.GridColumn8.Caption = "مبلغ"
        Me.GridColumn8.FieldName = "VosolPrice"
        Me.GridColumn8.Name = "GridColumn8"
        Me.GridColumn8.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridColumn8.Visible = True
        Me.GridColumn8.Width = 90
        '
        'GridColumn10
        '
        Me.GridColumn10.Caption = "idRPR"
        Me.GridColumn10.FieldName = "idRPR"
        Me.GridColumn10.Name = "GridColumn10"
        Me.GridColumn10.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridColumn10.Width = 245
        '
        'BandedGridColumn1
        '
        Me.BandedGridColumn1.Caption = "مانده"
        Me.BandedGridColumn1.FieldName = "RemPrice"
        Me.BandedGridColumn1.Name = "BandedGridColumn1"
        Me.BandedGridColumn1.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.BandedGridColumn1.Visible = True
        Me.BandedGridColumn1.Width = 191
        '
        'WindowsUIButtonPanel1
        '
        Me.WindowsUIButtonPanel1.Buttons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.XtraBars.Docking2010.WindowsUIButton("Copy", True, WindowsUIButtonImageOptions1, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, True, Nothing, -1, False), New DevExpress.XtraBars.Docking2010.WindowsUIButton("Paste", True, WindowsUIButtonImageOptions2, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, True, Nothing, -1, False)})
        Me.WindowsUIButtonPanel1.ContentAlignment = System.Drawing.ContentAlignment.TopRight
        Me.WindowsUIButtonPanel1.Controls.Add(Me.GroupBox1)
        Me.WindowsUIButtonPanel1.Controls.Add(Me.GrpDoc)
        Me.WindowsUIButtonPanel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.WindowsUIButtonPanel1.Location = New System.Drawing.Point(0, 0)
        Me.WindowsUIButtonPanel1.Name = "WindowsUIButtonPanel1"
        Me.WindowsUIButtonPanel1.Size = New System.Drawing.Size(1392, 126)
        Me.WindowsUIButtonPanel1.TabIndex = 13
        Me.WindowsUIButtonPanel1.Text = "windowsUIButtonPanel1"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ChkDetail)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.ChkComboInv)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.MskTodate)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.mskFromDate)
        Me.GroupBox1.Controls.Add(Me.lblRDate)
        Me.GroupBox1.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.GroupBox1.Location = New System.Drawing.Point(688, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox1.Size = New System.Drawing.Size(571, 109)
        Me.GroupBox1.TabIndex = 74
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "محدوده"
        '
        'ChkDetail
        '
        Me.ChkDetail.AllowHtmlTextInToolTip = DevExpress.Utils.DefaultBoolean.[True]
        Me.ChkDetail.EditValue = ""
        Me.ChkDetail.Location = New System.Drawing.Point(16, 81)
        Me.ChkDetail.Name = "ChkDetail"
        Me.ChkDetail.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.ChkDetail.Properties.BestFitMode = DevExpress.XtraEditors.Controls.BestFitMode.BestFitResizePopup
        Me.ChkDetail.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Flat
        Me.ChkDetail.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ChkDetail.Properties.DisplayMember = "InvName"
        Me.ChkDetail.Properties.NullText = "[لیست خالی]"
        Me.ChkDetail.Properties.ValueMember = "InvCode"
        Me.ChkDetail.Size = New System.Drawing.Size(462, 22)
        Me.ChkDetail.TabIndex = 99
        Me.ChkDetail.ToolTip = "انتخاب یک مشتری برای همه لیست خالی باشد"
        Me.ChkDetail.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        Me.ChkDetail.ToolTipTitle = "مشتریان"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(491, 85)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(51, 13)
        Me.Label3.TabIndex = 98
        Me.Label3.Text = ": مشتری"
        '
        'ChkComboInv
        '
        Me.ChkComboInv.AllowHtmlTextInToolTip = DevExpress.Utils.DefaultBoolean.[True]
        Me.ChkComboInv.EditValue = "نمایش مراکز"
        Me.ChkComboInv.Location = New System.Drawing.Point(16, 51)
        Me.ChkComboInv.Name = "ChkComboInv"
        Me.ChkComboInv.Properties.AllowMultiSelect = True
        Me.ChkComboInv.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.ChkComboInv.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Flat
        Me.ChkComboInv.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ChkComboInv.Properties.DisplayMember = "InvName"
        Me.ChkComboInv.Properties.DropDownRows = 15
        Me.ChkComboInv.Properties.SelectAllItemCaption = "(انتخاب همه)"
        Me.ChkComboInv.Properties.ShowToolTipForTrimmedText = DevExpress.Utils.DefaultBoolean.[True]
        Me.ChkComboInv.Properties.ValueMember = "InvCode"
        Me.ChkComboInv.Size = New System.Drawing.Size(462, 22)
        ToolTipTitleItem1.Text = "توجه!!!"
        ToolTipItem1.LeftIndent = 6
        ToolTipItem1.Text = "لیست شعب بر اساس دسترسی طبقات تفصیل توسط مدیر سیستم  در سیستم پیکربندی تعیین می" &
    "گردد در صورت مشکل با مدیر سیستم هماهنگ شود"
        SuperToolTip1.Items.Add(ToolTipTitleItem1)
        SuperToolTip1.Items.Add(ToolTipItem1)
        Me.ChkComboInv.SuperTip = SuperToolTip1
        Me.ChkComboInv.TabIndex = 97
        Me.ChkComboInv.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        Me.ChkComboInv.ToolTipTitle = "انبار یا مراکز"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(491, 55)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(44, 13)
        Me.Label6.TabIndex = 96
        Me.Label6.Text = ":  شعبه"
        '
        'MskTodate
        '
        Me.MskTodate.AllowPromptAsInput = False
        Me.MskTodate.BackColor = System.Drawing.SystemColors.Window
        Me.MskTodate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MskTodate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.MskTodate.Location = New System.Drawing.Point(238, 20)
        Me.MskTodate.Mask = "####/##/##"
        Me.MskTodate.Name = "MskTodate"
        Me.MskTodate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.MskTodate.Size = New System.Drawing.Size(90, 21)
        Me.MskTodate.TabIndex = 69
        Me.MskTodate.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(334, 21)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(48, 14)
        Me.Label1.TabIndex = 70
        Me.Label1.Text = ": تا تاریخ"
        '
        'mskFromDate
        '
        Me.mskFromDate.AllowPromptAsInput = False
        Me.mskFromDate.BackColor = System.Drawing.SystemColors.Window
        Me.mskFromDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.mskFromDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.mskFromDate.Location = New System.Drawing.Point(388, 19)
        Me.mskFromDate.Mask = "####/##/##"
        Me.mskFromDate.Name = "mskFromDate"
        Me.mskFromDate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.mskFromDate.Size = New System.Drawing.Size(90, 21)
        Me.mskFromDate.TabIndex = 67
        Me.mskFromDate.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'lblRDate
        '
        Me.lblRDate.AutoSize = True
        Me.lblRDate.BackColor = System.Drawing.Color.Transparent
        Me.lblRDate.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRDate.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblRDate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRDate.Location = New System.Drawing.Point(491, 20)
        Me.lblRDate.Name = "lblRDate"
        Me.lblRDate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRDate.Size = New System.Drawing.Size(44, 14)
        Me.lblRDate.TabIndex = 68
        Me.lblRDate.Text = ": ارتاریخ"
        '
        'GrpDoc
        '
        Me.GrpDoc.Controls.Add(Me.cmdSave)
        Me.GrpDoc.Controls.Add(Me.CmdRet)
        Me.GrpDoc.Controls.Add(Me.Command2)
        Me.GrpDoc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.GrpDoc.Location = New System.Drawing.Point(12, 3)
        Me.GrpDoc.Name = "GrpDoc"
        Me.GrpDoc.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GrpDoc.Size = New System.Drawing.Size(242, 109)
        Me.GrpDoc.TabIndex = 73
        Me.GrpDoc.TabStop = False
        '
        'cmdSave
        '
        Me.cmdSave.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSave.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSave.Enabled = False
        Me.cmdSave.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdSave.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSave.Image = CType(resources.GetObject("cmdSave.Image"), System.Drawing.Image)
        Me.cmdSave.Location = New System.Drawing.Point(172, 41)
        Me.cmdSave.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSave.Size = New System.Drawing.Size(55, 32)
        Me.cmdSave.TabIndex = 10
        Me.cmdSave.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdSave.UseVisualStyleBackColor = False
        '
        'CmdRet
        '
        Me.CmdRet.BackColor = System.Drawing.SystemColors.Control
        Me.CmdRet.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdRet.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdRet.Image = CType(resources.GetObject("CmdRet.Image"), System.Drawing.Image)
        Me.CmdRet.Location = New System.Drawing.Point(99, 41)
        Me.CmdRet.Margin = New System.Windows.Forms.Padding(2)
        Me.CmdRet.Name = "CmdRet"
        Me.CmdRet.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CmdRet.Size = New System.Drawing.Size(55, 32)
        Me.CmdRet.TabIndex = 12
        Me.CmdRet.UseVisualStyleBackColor = False
        '
        'Command2
        '
        Me.Command2.BackColor = System.Drawing.SystemColors.Control
        Me.Command2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Command2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command2.Image = CType(resources.GetObject("Command2.Image"), System.Drawing.Image)
        Me.Command2.Location = New System.Drawing.Point(30, 41)
        Me.Command2.Name = "Command2"
        Me.Command2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command2.Size = New System.Drawing.Size(55, 32)
        Me.Command2.TabIndex = 11
        Me.Command2.UseVisualStyleBackColor = False
        '
        'BandedGridColumn2
        '
        Me.BandedGridColumn2.Caption = "نوع وسیله"
        Me.BandedGridColumn2.FieldName = "DevNameR"
        Me.BandedGridColumn2.Name = "BandedGridColumn2"
        Me.BandedGridColumn2.OptionsColumn.AllowEdit = False
        Me.BandedGridColumn2.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.BandedGridColumn2.Visible = True
        Me.BandedGridColumn2.Width = 41
        '
        'BandedGridColumn3
        '
        Me.BandedGridColumn3.Caption = "سال فاکتور"
        Me.BandedGridColumn3.FieldName = "BaseYear"
        Me.BandedGridColumn3.Name = "BandedGridColumn3"
        Me.BandedGridColumn3.OptionsColumn.AllowEdit = False
        Me.BandedGridColumn3.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.BandedGridColumn3.Visible = True
        Me.BandedGridColumn3.Width = 63
        '
        'BandedGridColumn4
        '
        Me.BandedGridColumn4.Caption = "شماره فاکتور"
        Me.BandedGridColumn4.FieldName = "BaseNo"
        Me.BandedGridColumn4.Name = "BandedGridColumn4"
        Me.BandedGridColumn4.OptionsColumn.AllowEdit = False
        Me.BandedGridColumn4.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.BandedGridColumn4.Visible = True
        Me.BandedGridColumn4.Width = 97
        '
        'BandedGridColumn5
        '
        Me.BandedGridColumn5.Caption = "مبلغ"
        Me.BandedGridColumn5.FieldName = "FactPrice"
        Me.BandedGridColumn5.Name = "BandedGridColumn5"
        Me.BandedGridColumn5.OptionsColumn.AllowEdit = False
        Me.BandedGridColumn5.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.BandedGridColumn5.Visible = True
        Me.BandedGridColumn5.Width = 144
        '
        'BandedGridColumn6
        '
        Me.BandedGridColumn6.Caption = "مشتری"
        Me.BandedGridColumn6.FieldName = "DetailAccDesc1"
        Me.BandedGridColumn6.Name = "BandedGridColumn6"
        Me.BandedGridColumn6.OptionsColumn.AllowEdit = False
        Me.BandedGridColumn6.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.BandedGridColumn6.Visible = True
        Me.BandedGridColumn6.Width = 206
        '
        'BandedGridColumn7
        '
        Me.BandedGridColumn7.Caption = "فاکتور"
        Me.BandedGridColumn7.FieldName = "FactComp"
        Me.BandedGridColumn7.Name = "BandedGridColumn7"
        Me.BandedGridColumn7.OptionsColumn.AllowEdit = False
        Me.BandedGridColumn7.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.BandedGridColumn7.Visible = True
        '
        'gridBand1
        '
        Me.gridBand1.Caption = "مشخصات چک برگشتی"
        Me.gridBand1.Columns.Add(Me.GridColumn1)
        Me.gridBand1.Columns.Add(Me.GridColumn2)
        Me.gridBand1.Columns.Add(Me.GridColumn3)
        Me.gridBand1.Columns.Add(Me.GridColumn7)
        Me.gridBand1.Columns.Add(Me.GridColumn6)
        Me.gridBand1.Columns.Add(Me.GridColumn4)
        Me.gridBand1.Name = "gridBand1"
        Me.gridBand1.VisibleIndex = 0
        Me.gridBand1.Width = 591
        '
        'gridBand4
        '
        Me.gridBand4.Caption = "فاکتور"
        Me.gridBand4.Columns.Add(Me.BandedGridColumn7)
        Me.gridBand4.Columns.Add(Me.BandedGridColumn6)
        Me.gridBand4.Columns.Add(Me.BandedGridColumn3)
        Me.gridBand4.Columns.Add(Me.BandedGridColumn4)
        Me.gridBand4.Columns.Add(Me.BandedGridColumn5)
        Me.gridBand4.Name = "gridBand4"
        Me.gridBand4.VisibleIndex = 1
        Me.gridBand4.Width = 585
        '
        'gridBand2
        '
        Me.gridBand2.Caption = "مشخصات دریافتی معادل"
        Me.gridBand2.Columns.Add(Me.BandedGridColumn2)
        Me.gridBand2.Columns.Add(Me.GridColumn9)
        Me.gridBand2.Columns.Add(Me.GridColumn8)
        Me.gridBand2.Columns.Add(Me.GridColumn10)
        Me.gridBand2.Name = "gridBand2"
        Me.gridBand2.VisibleIndex = 2
        Me.gridBand2.Width = 316
        '
        'gridBand3
        '
        Me.gridBand3.Caption = "مانده"
        Me.gridBand3.Columns.Add(Me.BandedGridColumn1)
        Me.gridBand3.Name = "gridBand3"
        Me.gridBand3.VisibleIndex = 3
        Me.gridBand3.Width = 191
        '
        'frmDevRef
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1392, 804)
        Me.ControlBox = False
        Me.Controls.Add(Me.SplitMain)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmDevRef"
        Me.Text = "تعیین ارجاء با وسیله (جک واخواستی یا دایره حقوقی)"
        Me.SplitMain.Panel1.ResumeLayout(False)
        Me.SplitMain.Panel2.ResumeLayout(False)
        CType(Me.SplitMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitMain.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.WindowsUIButtonPanel1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.ChkDetail.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChkComboInv.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpDoc.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SplitMain As System.Windows.Forms.SplitContainer
    Friend WithEvents Grid As DevExpress.XtraGrid.GridControl
    Friend WithEvents GV As DevExpress.XtraGrid.Views.BandedGrid.AdvBandedGridView
    Friend WithEvents GridColumn2 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents GridColumn3 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents GridColumn4 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents GridColumn6 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents GridColumn7 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents GridColumn9 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents GridColumn8 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents GridColumn10 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Private WithEvents GridColumn1 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Public WithEvents CmdRet As System.Windows.Forms.Button
    Public WithEvents Command2 As System.Windows.Forms.Button
    Public WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents WindowsUIButtonPanel1 As DevExpress.XtraBars.Docking2010.WindowsUIButtonPanel
    Private WithEvents GrpDoc As System.Windows.Forms.GroupBox
    Friend WithEvents BandedGridColumn1 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Public WithEvents MskTodate As System.Windows.Forms.MaskedTextBox
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents mskFromDate As System.Windows.Forms.MaskedTextBox
    Public WithEvents lblRDate As System.Windows.Forms.Label
    Private WithEvents ChkDetail As DevExpress.XtraEditors.SearchLookUpEdit
    Public WithEvents Label3 As System.Windows.Forms.Label
    Private WithEvents ChkComboInv As DevExpress.XtraEditors.CheckedComboBoxEdit
    Public WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents BandedGridColumn2 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents BandedGridColumn3 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents BandedGridColumn4 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents BandedGridColumn6 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents BandedGridColumn5 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents gridBand1 As DevExpress.XtraGrid.Views.BandedGrid.GridBand
    Friend WithEvents gridBand4 As DevExpress.XtraGrid.Views.BandedGrid.GridBand
    Friend WithEvents BandedGridColumn7 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents gridBand2 As DevExpress.XtraGrid.Views.BandedGrid.GridBand
    Friend WithEvents gridBand3 As DevExpress.XtraGrid.Views.BandedGrid.GridBand
End Class
End Namespace
