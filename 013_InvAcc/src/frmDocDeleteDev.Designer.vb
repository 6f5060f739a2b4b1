<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDocDeleteDev
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If components IsNot Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents ChkSelAll As System.Windows.Forms.CheckBox
    Public WithEvents cmdDelete As System.Windows.Forms.Button
    Public WithEvents cmdExit As System.Windows.Forms.Button
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDocDeleteDev))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdDelete = New System.Windows.Forms.Button()
        Me.cmdExit = New System.Windows.Forms.Button()
        Me.CmdExportExcel = New System.Windows.Forms.Button()
        Me.cmdRemGrp = New System.Windows.Forms.Button()
        Me.CmdCancel = New System.Windows.Forms.Button()
        Me.CmdPrint = New System.Windows.Forms.Button()
        Me.ChkSelAll = New System.Windows.Forms.CheckBox()
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.PrgInsDelDoc = New System.Windows.Forms.ProgressBar()
        Me.lblDesc = New System.Windows.Forms.Label()
        Me.fggrid = New DevExpress.XtraGrid.GridControl()
        Me.fglist = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colRowId = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIdAutoDoc = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colRD_UID = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIdRD = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colSel = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colFinancYear = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colStrDate = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colInvCode = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTypeNo = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colRecDlvTypeDsc = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colRDNo = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDocOpCode = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTempDocNo = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colGoodCode = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colGoodName = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCountUnit = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colInvName = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colRDTypeDesc = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colAmount = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colFee = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colPrice = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.chkMerge = New System.Windows.Forms.CheckBox()
        Me.chkSelExtra = New System.Windows.Forms.CheckBox()
        CType(Me.fggrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fglist, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdDelete
        '
        Me.cmdDelete.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDelete.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDelete.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdDelete.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDelete.Image = CType(resources.GetObject("cmdDelete.Image"), System.Drawing.Image)
        Me.cmdDelete.Location = New System.Drawing.Point(81, 9)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDelete.Size = New System.Drawing.Size(71, 42)
        Me.cmdDelete.TabIndex = 2
        Me.cmdDelete.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.cmdDelete, "حذف اسناد")
        Me.cmdDelete.UseVisualStyleBackColor = False
        '
        'cmdExit
        '
        Me.cmdExit.BackColor = System.Drawing.SystemColors.Control
        Me.cmdExit.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdExit.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdExit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdExit.Image = CType(resources.GetObject("cmdExit.Image"), System.Drawing.Image)
        Me.cmdExit.Location = New System.Drawing.Point(12, 9)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdExit.Size = New System.Drawing.Size(63, 42)
        Me.cmdExit.TabIndex = 1
        Me.cmdExit.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.cmdExit, "خروج")
        Me.cmdExit.UseVisualStyleBackColor = False
        '
        'CmdExportExcel
        '
        Me.CmdExportExcel.BackColor = System.Drawing.SystemColors.Control
        Me.CmdExportExcel.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdExportExcel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CmdExportExcel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdExportExcel.Image = CType(resources.GetObject("CmdExportExcel.Image"), System.Drawing.Image)
        Me.CmdExportExcel.Location = New System.Drawing.Point(158, 9)
        Me.CmdExportExcel.Name = "CmdExportExcel"
        Me.CmdExportExcel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdExportExcel.Size = New System.Drawing.Size(71, 42)
        Me.CmdExportExcel.TabIndex = 23
        Me.CmdExportExcel.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.CmdExportExcel, "حذف اسناد")
        Me.CmdExportExcel.UseVisualStyleBackColor = False
        '
        'cmdRemGrp
        '
        Me.cmdRemGrp.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdRemGrp.BackColor = System.Drawing.SystemColors.Control
        Me.cmdRemGrp.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdRemGrp.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdRemGrp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdRemGrp.Image = CType(resources.GetObject("cmdRemGrp.Image"), System.Drawing.Image)
        Me.cmdRemGrp.Location = New System.Drawing.Point(1097, 8)
        Me.cmdRemGrp.Name = "cmdRemGrp"
        Me.cmdRemGrp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdRemGrp.Size = New System.Drawing.Size(50, 28)
        Me.cmdRemGrp.TabIndex = 24
        Me.cmdRemGrp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.cmdRemGrp, "برداشتن گروه بندی")
        Me.cmdRemGrp.UseVisualStyleBackColor = False
        '
        'CmdCancel
        '
        Me.CmdCancel.BackColor = System.Drawing.SystemColors.Control
        Me.CmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdCancel.Enabled = False
        Me.CmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdCancel.Image = CType(resources.GetObject("CmdCancel.Image"), System.Drawing.Image)
        Me.CmdCancel.Location = New System.Drawing.Point(312, 9)
        Me.CmdCancel.Name = "CmdCancel"
        Me.CmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CmdCancel.Size = New System.Drawing.Size(71, 42)
        Me.CmdCancel.TabIndex = 24
        Me.ToolTip1.SetToolTip(Me.CmdCancel, "انصراف")
        Me.CmdCancel.UseVisualStyleBackColor = False
        Me.CmdCancel.Visible = False
        '
        'CmdPrint
        '
        Me.CmdPrint.BackColor = System.Drawing.SystemColors.Control
        Me.CmdPrint.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdPrint.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CmdPrint.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdPrint.Image = CType(resources.GetObject("CmdPrint.Image"), System.Drawing.Image)
        Me.CmdPrint.Location = New System.Drawing.Point(235, 9)
        Me.CmdPrint.Name = "CmdPrint"
        Me.CmdPrint.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdPrint.Size = New System.Drawing.Size(71, 42)
        Me.CmdPrint.TabIndex = 25
        Me.CmdPrint.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.CmdPrint, "جاپ")
        Me.CmdPrint.UseVisualStyleBackColor = False
        '
        'ChkSelAll
        '
        Me.ChkSelAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkSelAll.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ChkSelAll.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChkSelAll.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ChkSelAll.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkSelAll.Location = New System.Drawing.Point(966, 15)
        Me.ChkSelAll.Name = "ChkSelAll"
        Me.ChkSelAll.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkSelAll.Size = New System.Drawing.Size(93, 21)
        Me.ChkSelAll.TabIndex = 3
        Me.ChkSelAll.Text = "انتخاب همه"
        Me.ChkSelAll.UseVisualStyleBackColor = False
        '
        'BackgroundWorker1
        '
        Me.BackgroundWorker1.WorkerReportsProgress = True
        Me.BackgroundWorker1.WorkerSupportsCancellation = True
        '
        'PrgInsDelDoc
        '
        Me.PrgInsDelDoc.Location = New System.Drawing.Point(589, 15)
        Me.PrgInsDelDoc.Name = "PrgInsDelDoc"
        Me.PrgInsDelDoc.Size = New System.Drawing.Size(235, 17)
        Me.PrgInsDelDoc.TabIndex = 21
        Me.PrgInsDelDoc.Visible = False
        '
        'lblDesc
        '
        Me.lblDesc.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblDesc.BackColor = System.Drawing.Color.Transparent
        Me.lblDesc.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDesc.ForeColor = System.Drawing.Color.Purple
        Me.lblDesc.Location = New System.Drawing.Point(763, 12)
        Me.lblDesc.Name = "lblDesc"
        Me.lblDesc.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblDesc.Size = New System.Drawing.Size(384, 40)
        Me.lblDesc.TabIndex = 22
        Me.lblDesc.Text = "فعالیت"
        Me.lblDesc.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'fggrid
        '
        Me.fggrid.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'fggrid.EmbeddedNavigator
        '
        Me.fggrid.EmbeddedNavigator.Buttons.Append.Enabled = False
        Me.fggrid.EmbeddedNavigator.Buttons.Append.Visible = False
        Me.fggrid.EmbeddedNavigator.Buttons.CancelEdit.Enabled = False
        Me.fggrid.EmbeddedNavigator.Buttons.CancelEdit.Visible = False
        Me.fggrid.EmbeddedNavigator.Buttons.Edit.Enabled = False
        Me.fggrid.EmbeddedNavigator.Buttons.Edit.Visible = False
        Me.fggrid.EmbeddedNavigator.Buttons.EndEdit.Enabled = False
        Me.fggrid.EmbeddedNavigator.Buttons.EndEdit.Visible = False
        Me.fggrid.EmbeddedNavigator.Buttons.Remove.Enabled = False
        Me.fggrid.EmbeddedNavigator.Buttons.Remove.Visible = False
        Me.fggrid.EmbeddedNavigator.TextStringFormat = "رکورد {0} از {1}"
        Me.fggrid.Location = New System.Drawing.Point(0, 0)
        Me.fggrid.LookAndFeel.SkinName = "Office 2010 Blue"
        Me.fggrid.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.UltraFlat
        Me.fggrid.LookAndFeel.UseWindowsXPTheme = True
        Me.fggrid.MainView = Me.fglist
        Me.fggrid.Name = "fggrid"
        Me.fggrid.Size = New System.Drawing.Size(1159, 356)
        Me.fggrid.TabIndex = 24
        Me.fggrid.UseEmbeddedNavigator = True
        Me.fggrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.fglist})
        '
        'fglist
        '
        Me.fglist.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colRowId, Me.colIdAutoDoc, Me.colRD_UID, Me.colIdRD, Me.colSel, Me.colFinancYear, Me.colGoodCode, Me.colGoodName, Me.colCountUnit, Me.colInvCode, Me.colInvName, Me.colStrDate, Me.colRDTypeDesc, Me.colRDNo, Me.colTypeNo, Me.colRecDlvTypeDsc, Me.colDocOpCode, Me.colTempDocNo, Me.colAmount, Me.colFee, Me.colPrice})
        Me.fglist.GridControl = Me.fggrid
        Me.fglist.GroupPanelText = "جهت گروه بندی ستون ها را اینجا رها کنید"
        Me.fglist.GroupSummary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Price", Me.colPrice, "جمع مبلغ={0:n0}")})
        Me.fglist.Name = "fglist"
        Me.fglist.OptionsBehavior.AlignGroupSummaryInGroupRow = DevExpress.Utils.DefaultBoolean.[True]
        Me.fglist.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.fglist.OptionsBehavior.AllowDeleteRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.fglist.OptionsBehavior.AllowGroupExpandAnimation = DevExpress.Utils.DefaultBoolean.[True]
        Me.fglist.OptionsBehavior.SummariesIgnoreNullValues = True
        Me.fglist.OptionsFind.AlwaysVisible = True
        Me.fglist.OptionsFind.FindMode = DevExpress.XtraEditors.FindMode.FindClick
        Me.fglist.OptionsFind.FindNullPrompt = "عبارت جستجو..."
        Me.fglist.OptionsFind.SearchInPreview = True
        Me.fglist.OptionsMenu.ShowFooterItem = True
        Me.fglist.OptionsMenu.ShowGroupSummaryEditorItem = True
        Me.fglist.OptionsView.BestFitMaxRowCount = 20
        Me.fglist.OptionsView.BestFitMode = DevExpress.XtraGrid.Views.Grid.GridBestFitMode.Fast
        Me.fglist.OptionsView.ShowFooter = True
        '
        'colRowId
        '
        Me.colRowId.Caption = "ردیف"
        Me.colRowId.FieldName = "RowId"
        Me.colRowId.Name = "colRowId"
        Me.colRowId.OptionsColumn.AllowEdit = False
        Me.colRowId.Visible = True
        Me.colRowId.VisibleIndex = 0
        Me.colRowId.Width = 83
        '
        'colIdAutoDoc
        '
        Me.colIdAutoDoc.Caption = "IdAutoDoc"
        Me.colIdAutoDoc.DisplayFormat.FormatString = "n0"
        Me.colIdAutoDoc.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colIdAutoDoc.FieldName = "IdAutoDoc"
        Me.colIdAutoDoc.Name = "colIdAutoDoc"
        Me.colIdAutoDoc.OptionsColumn.AllowEdit = False
        Me.colIdAutoDoc.Visible = True
        Me.colIdAutoDoc.VisibleIndex = 1
        Me.colIdAutoDoc.Width = 50
        '
        'colRD_UID
        '
        Me.colRD_UID.Caption = "RD_UID"
        Me.colRD_UID.DisplayFormat.FormatString = "n0"
        Me.colRD_UID.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colRD_UID.FieldName = "RD_UID"
        Me.colRD_UID.Name = "colRD_UID"
        Me.colRD_UID.OptionsColumn.AllowEdit = False
        Me.colRD_UID.Visible = True
        Me.colRD_UID.VisibleIndex = 2
        Me.colRD_UID.Width = 44
        '
        'colIdRD
        '
        Me.colIdRD.Caption = "IdRD"
        Me.colIdRD.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colIdRD.FieldName = "IdRD"
        Me.colIdRD.Name = "colIdRD"
        Me.colIdRD.OptionsColumn.AllowEdit = False
        Me.colIdRD.Visible = True
        Me.colIdRD.VisibleIndex = 3
        Me.colIdRD.Width = 37
        '
        'colSel
        '
        Me.colSel.Caption = "انتخاب"
        Me.colSel.FieldName = "Sel"
        Me.colSel.Name = "colSel"
        Me.colSel.Visible = True
        Me.colSel.VisibleIndex = 4
        Me.colSel.Width = 42
        '
        'colFinancYear
        '
        Me.colFinancYear.Caption = "سال"
        Me.colFinancYear.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colFinancYear.FieldName = "FinancYear"
        Me.colFinancYear.Name = "colFinancYear"
        Me.colFinancYear.OptionsColumn.AllowEdit = False
        Me.colFinancYear.Visible = True
        Me.colFinancYear.VisibleIndex = 5
        Me.colFinancYear.Width = 59
        '
        'colStrDate
        '
        Me.colStrDate.Caption = "تاریخ"
        Me.colStrDate.FieldName = "StrDate"
        Me.colStrDate.Name = "colStrDate"
        Me.colStrDate.OptionsColumn.AllowEdit = False
        Me.colStrDate.Visible = True
        Me.colStrDate.VisibleIndex = 11
        Me.colStrDate.Width = 83
        '
        'colInvCode
        '
        Me.colInvCode.Caption = "کدانبار"
        Me.colInvCode.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colInvCode.FieldName = "InvCode"
        Me.colInvCode.Name = "colInvCode"
        Me.colInvCode.OptionsColumn.AllowEdit = False
        Me.colInvCode.Visible = True
        Me.colInvCode.VisibleIndex = 9
        Me.colInvCode.Width = 39
        '
        'colTypeNo
        '
        Me.colTypeNo.Caption = "کد"
        Me.colTypeNo.DisplayFormat.FormatString = "n0"
        Me.colTypeNo.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colTypeNo.FieldName = "TypeNo"
        Me.colTypeNo.Name = "colTypeNo"
        Me.colTypeNo.OptionsColumn.AllowEdit = False
        Me.colTypeNo.Visible = True
        Me.colTypeNo.VisibleIndex = 14
        Me.colTypeNo.Width = 45
        '
        'colRecDlvTypeDsc
        '
        Me.colRecDlvTypeDsc.Caption = "شرح نوع"
        Me.colRecDlvTypeDsc.FieldName = "RecDlvTypeDsc"
        Me.colRecDlvTypeDsc.Name = "colRecDlvTypeDsc"
        Me.colRecDlvTypeDsc.OptionsColumn.AllowEdit = False
        Me.colRecDlvTypeDsc.Visible = True
        Me.colRecDlvTypeDsc.VisibleIndex = 15
        Me.colRecDlvTypeDsc.Width = 134
        '
        'colRDNo
        '
        Me.colRDNo.Caption = "شماره"
        Me.colRDNo.DisplayFormat.FormatString = "n0"
        Me.colRDNo.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colRDNo.FieldName = "RDNo"
        Me.colRDNo.Name = "colRDNo"
        Me.colRDNo.OptionsColumn.AllowEdit = False
        Me.colRDNo.Visible = True
        Me.colRDNo.VisibleIndex = 13
        Me.colRDNo.Width = 51
        '
        'colDocOpCode
        '
        Me.colDocOpCode.Caption = "کدعملیات"
        Me.colDocOpCode.FieldName = "DocOpCode"
        Me.colDocOpCode.Name = "colDocOpCode"
        Me.colDocOpCode.OptionsColumn.AllowEdit = False
        Me.colDocOpCode.Visible = True
        Me.colDocOpCode.VisibleIndex = 16
        '
        'colTempDocNo
        '
        Me.colTempDocNo.Caption = "سند"
        Me.colTempDocNo.DisplayFormat.FormatString = "n0"
        Me.colTempDocNo.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colTempDocNo.FieldName = "TempDocNo"
        Me.colTempDocNo.Name = "colTempDocNo"
        Me.colTempDocNo.OptionsColumn.AllowEdit = False
        Me.colTempDocNo.Visible = True
        Me.colTempDocNo.VisibleIndex = 17
        Me.colTempDocNo.Width = 51
        '
        'colGoodCode
        '
        Me.colGoodCode.Caption = "کدکالا"
        Me.colGoodCode.FieldName = "GoodCode"
        Me.colGoodCode.Name = "colGoodCode"
        Me.colGoodCode.OptionsColumn.AllowEdit = False
        Me.colGoodCode.Visible = True
        Me.colGoodCode.VisibleIndex = 6
        Me.colGoodCode.Width = 62
        '
        'colGoodName
        '
        Me.colGoodName.Caption = "کالا"
        Me.colGoodName.FieldName = "GoodName"
        Me.colGoodName.Name = "colGoodName"
        Me.colGoodName.OptionsColumn.AllowEdit = False
        Me.colGoodName.Visible = True
        Me.colGoodName.VisibleIndex = 7
        Me.colGoodName.Width = 120
        '
        'colCountUnit
        '
        Me.colCountUnit.Caption = "واحد"
        Me.colCountUnit.FieldName = "CountUnit"
        Me.colCountUnit.Name = "colCountUnit"
        Me.colCountUnit.OptionsColumn.AllowEdit = False
        Me.colCountUnit.Visible = True
        Me.colCountUnit.VisibleIndex = 8
        Me.colCountUnit.Width = 63
        '
        'colInvName
        '
        Me.colInvName.Caption = "انبار"
        Me.colInvName.FieldName = "InvName"
        Me.colInvName.Name = "colInvName"
        Me.colInvName.OptionsColumn.AllowEdit = False
        Me.colInvName.Visible = True
        Me.colInvName.VisibleIndex = 10
        Me.colInvName.Width = 48
        '
        'colRDTypeDesc
        '
        Me.colRDTypeDesc.Caption = "ر  / ت"
        Me.colRDTypeDesc.FieldName = "RDTypeDesc"
        Me.colRDTypeDesc.Name = "colRDTypeDesc"
        Me.colRDTypeDesc.OptionsColumn.AllowEdit = False
        Me.colRDTypeDesc.Visible = True
        Me.colRDTypeDesc.VisibleIndex = 12
        Me.colRDTypeDesc.Width = 47
        '
        'colAmount
        '
        Me.colAmount.Caption = "مقدار"
        Me.colAmount.DisplayFormat.FormatString = "n0"
        Me.colAmount.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colAmount.FieldName = "Amount"
        Me.colAmount.Name = "colAmount"
        Me.colAmount.OptionsColumn.AllowEdit = False
        Me.colAmount.Visible = True
        Me.colAmount.VisibleIndex = 18
        Me.colAmount.Width = 38
        '
        'colFee
        '
        Me.colFee.Caption = "فی"
        Me.colFee.DisplayFormat.FormatString = "n3"
        Me.colFee.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colFee.FieldName = "Fee"
        Me.colFee.Name = "colFee"
        Me.colFee.OptionsColumn.AllowEdit = False
        Me.colFee.Visible = True
        Me.colFee.VisibleIndex = 19
        Me.colFee.Width = 38
        '
        'colPrice
        '
        Me.colPrice.Caption = "مبلغ"
        Me.colPrice.DisplayFormat.FormatString = "n0"
        Me.colPrice.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colPrice.FieldName = "Price"
        Me.colPrice.Name = "colPrice"
        Me.colPrice.OptionsColumn.AllowEdit = False
        Me.colPrice.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Price", "جمع مبلغ={0:n0}")})
        Me.colPrice.Visible = True
        Me.colPrice.VisibleIndex = 20
        Me.colPrice.Width = 41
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
        Me.SplitContainer1.Panel1.Controls.Add(Me.ChkSelAll)
        Me.SplitContainer1.Panel1.Controls.Add(Me.PrgInsDelDoc)
        Me.SplitContainer1.Panel1.Controls.Add(Me.cmdRemGrp)
        Me.SplitContainer1.Panel1.Controls.Add(Me.fggrid)
        Me.SplitContainer1.Panel1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.chkMerge)
        Me.SplitContainer1.Panel2.Controls.Add(Me.chkSelExtra)
        Me.SplitContainer1.Panel2.Controls.Add(Me.CmdPrint)
        Me.SplitContainer1.Panel2.Controls.Add(Me.CmdCancel)
        Me.SplitContainer1.Panel2.Controls.Add(Me.cmdExit)
        Me.SplitContainer1.Panel2.Controls.Add(Me.lblDesc)
        Me.SplitContainer1.Panel2.Controls.Add(Me.CmdExportExcel)
        Me.SplitContainer1.Panel2.Controls.Add(Me.cmdDelete)
        Me.SplitContainer1.Panel2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.SplitContainer1.Size = New System.Drawing.Size(1159, 419)
        Me.SplitContainer1.SplitterDistance = 356
        Me.SplitContainer1.TabIndex = 25
        '
        'chkMerge
        '
        Me.chkMerge.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkMerge.BackColor = System.Drawing.Color.Transparent
        Me.chkMerge.Location = New System.Drawing.Point(414, 21)
        Me.chkMerge.Name = "chkMerge"
        Me.chkMerge.Size = New System.Drawing.Size(176, 17)
        Me.chkMerge.TabIndex = 27
        Me.chkMerge.Text = "ادغام ستون ها"
        Me.ToolTip1.SetToolTip(Me.chkMerge, "تغییر این امکان نیاز به دسترسی راهبر سیستم دارد")
        Me.chkMerge.UseVisualStyleBackColor = False
        '
        'chkSelExtra
        '
        Me.chkSelExtra.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkSelExtra.BackColor = System.Drawing.Color.Transparent
        Me.chkSelExtra.Location = New System.Drawing.Point(568, 21)
        Me.chkSelExtra.Name = "chkSelExtra"
        Me.chkSelExtra.Size = New System.Drawing.Size(176, 17)
        Me.chkSelExtra.TabIndex = 26
        Me.chkSelExtra.Text = "نمایش اطلاعات تکمیلی"
        Me.ToolTip1.SetToolTip(Me.chkSelExtra, "تغییر این امکان نیاز به دسترسی راهبر سیستم دارد")
        Me.chkSelExtra.UseVisualStyleBackColor = False
        '
        'frmDocDeleteDev
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(1159, 419)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Location = New System.Drawing.Point(3, 22)
        Me.Name = "frmDocDeleteDev"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowInTaskbar = False
        Me.ShowMdiChildCaptionInParentTitle = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "حذف اسناد انبار"
        CType(Me.fggrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fglist, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents PrgInsDelDoc As System.Windows.Forms.ProgressBar
    Public WithEvents lblDesc As System.Windows.Forms.Label
    Public WithEvents CmdExportExcel As System.Windows.Forms.Button
    Friend WithEvents fggrid As DevExpress.XtraGrid.GridControl
    Friend WithEvents fglist As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colRowId As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colRD_UID As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIdRD As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colSel As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colFinancYear As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colStrDate As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colInvCode As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTypeNo As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colRecDlvTypeDsc As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colRDNo As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTempDocNo As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colGoodCode As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colGoodName As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCountUnit As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colInvName As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colRDTypeDesc As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colAmount As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colFee As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colPrice As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIdAutoDoc As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents colDocOpCode As DevExpress.XtraGrid.Columns.GridColumn
    Public WithEvents cmdRemGrp As System.Windows.Forms.Button
    Public WithEvents CmdCancel As System.Windows.Forms.Button
    Public WithEvents CmdPrint As System.Windows.Forms.Button
    Private WithEvents chkMerge As System.Windows.Forms.CheckBox
    Private WithEvents chkSelExtra As System.Windows.Forms.CheckBox
End Class
