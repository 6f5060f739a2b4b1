<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmShiftManage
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
    Friend WithEvents Grid As DevExpress.XtraGrid.GridControl
    Friend WithEvents GV As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Public WithEvents CmdExit As System.Windows.Forms.Button
    Public WithEvents CmdSave As System.Windows.Forms.Button
    Public WithEvents CmdRet As System.Windows.Forms.Button
    Friend WithEvents WindowsUIButtonPanel1 As DevExpress.XtraBars.Docking2010.WindowsUIButtonPanel
    Friend WithEvents ExpExcel As System.Windows.Forms.Button
    Friend WithEvents cmdPdf As System.Windows.Forms.Button
    Private WithEvents ChkComboInv As DevExpress.XtraEditors.CheckedComboBoxEdit
    Public WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents GridColumn1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn3 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn4 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn5 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn6 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn7 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepGridShifts As DevExpress.XtraEditors.Repository.RepositoryItemGridLookUpEdit
    Friend WithEvents RepShiftsView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridColumn8 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn9 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn10 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn11 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn12 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GrpDateVosol As System.Windows.Forms.GroupBox
    Public WithEvents TxtFdate As System.Windows.Forms.MaskedTextBox
    Public WithEvents TxtTdate As System.Windows.Forms.MaskedTextBox
    Friend WithEvents LbtDocDateF As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LbtDocDateTo As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GridColumn18 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn17 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn20 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn19 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn21 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn23 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn22 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn24 As DevExpress.XtraGrid.Columns.GridColumn

    'NOTE: The following procedure is required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim WindowsUIButtonImageOptions1 As DevExpress.XtraBars.Docking2010.WindowsUIButtonImageOptions = New DevExpress.XtraBars.Docking2010.WindowsUIButtonImageOptions()
        Dim WindowsUIButtonImageOptions2 As DevExpress.XtraBars.Docking2010.WindowsUIButtonImageOptions = New DevExpress.XtraBars.Docking2010.WindowsUIButtonImageOptions()
        Dim WindowsUIButtonImageOptions3 As DevExpress.XtraBars.Docking2010.WindowsUIButtonImageOptions = New DevExpress.XtraBars.Docking2010.WindowsUIButtonImageOptions()
        Dim WindowsUIButtonImageOptions4 As DevExpress.XtraBars.Docking2010.WindowsUIButtonImageOptions = New DevExpress.XtraBars.Docking2010.WindowsUIButtonImageOptions()
        Dim SuperToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem1 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem1 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmShiftManage))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Grid = New DevExpress.XtraGrid.GridControl()
        Me.GV = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn21 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn3 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn18 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn4 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn5 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn23 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn6 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn7 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn17 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn20 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn19 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn22 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn24 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepGridShifts = New DevExpress.XtraEditors.Repository.RepositoryItemGridLookUpEdit()
        Me.RepShiftsView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn8 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn10 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn11 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn12 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn9 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.WindowsUIButtonPanel1 = New DevExpress.XtraBars.Docking2010.WindowsUIButtonPanel()
        Me.GrpDateVosol = New System.Windows.Forms.GroupBox()
        Me.TxtFdate = New System.Windows.Forms.MaskedTextBox()
        Me.TxtTdate = New System.Windows.Forms.MaskedTextBox()
        Me.LbtDocDateF = New DevExpress.XtraEditors.LabelControl()
        Me.LbtDocDateTo = New DevExpress.XtraEditors.LabelControl()
        Me.ChkComboInv = New DevExpress.XtraEditors.CheckedComboBoxEdit()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cmdPdf = New System.Windows.Forms.Button()
        Me.ExpExcel = New System.Windows.Forms.Button()
        Me.CmdExit = New System.Windows.Forms.Button()
        Me.CmdRet = New System.Windows.Forms.Button()
        Me.CmdSave = New System.Windows.Forms.Button()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GV, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepGridShifts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepShiftsView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.WindowsUIButtonPanel1.SuspendLayout()
        Me.GrpDateVosol.SuspendLayout()
        CType(Me.ChkComboInv.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Grid
        '
        Me.Grid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid.Location = New System.Drawing.Point(0, 0)
        Me.Grid.MainView = Me.GV
        Me.Grid.Name = "Grid"
        Me.Grid.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepGridShifts})
        Me.Grid.Size = New System.Drawing.Size(1012, 481)
        Me.Grid.TabIndex = 0
        Me.Grid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GV})
        '
        'GV
        '
        Me.GV.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn21, Me.GridColumn1, Me.GridColumn2, Me.GridColumn3, Me.GridColumn18, Me.GridColumn4, Me.GridColumn5, Me.GridColumn23, Me.GridColumn6, Me.GridColumn7, Me.GridColumn17, Me.GridColumn20, Me.GridColumn19, Me.GridColumn22, Me.GridColumn24})
        Me.GV.GridControl = Me.Grid
        Me.GV.Name = "GV"
        Me.GV.OptionsFind.AlwaysVisible = True
        '
        'GridColumn21
        '
        Me.GridColumn21.Caption = "تاریخ"
        Me.GridColumn21.FieldName = "ActionDateStr"
        Me.GridColumn21.Name = "GridColumn21"
        Me.GridColumn21.Visible = True
        Me.GridColumn21.VisibleIndex = 0
        Me.GridColumn21.Width = 91
        '
        'GridColumn1
        '
        Me.GridColumn1.Caption = "کد"
        Me.GridColumn1.FieldName = "PCode"
        Me.GridColumn1.Name = "GridColumn1"
        Me.GridColumn1.Visible = True
        Me.GridColumn1.VisibleIndex = 2
        Me.GridColumn1.Width = 83
        '
        'GridColumn2
        '
        Me.GridColumn2.Caption = "نام پرسنل"
        Me.GridColumn2.FieldName = "Family"
        Me.GridColumn2.Name = "GridColumn2"
        Me.GridColumn2.Visible = True
        Me.GridColumn2.VisibleIndex = 3
        Me.GridColumn2.Width = 205
        '
        'GridColumn3
        '
        Me.GridColumn3.Caption = "کدشعبه"
        Me.GridColumn3.FieldName = "InvCode"
        Me.GridColumn3.Name = "GridColumn3"
        Me.GridColumn3.Width = 136
        '
        'GridColumn18
        '
        Me.GridColumn18.Caption = "نام شعبه"
        Me.GridColumn18.FieldName = "InvName"
        Me.GridColumn18.Name = "GridColumn18"
        Me.GridColumn18.Visible = True
        Me.GridColumn18.VisibleIndex = 1
        Me.GridColumn18.Width = 85
        '
        'GridColumn4
        '
        Me.GridColumn4.Caption = "سمت"
        Me.GridColumn4.FieldName = "DepName"
        Me.GridColumn4.Name = "GridColumn4"
        Me.GridColumn4.Visible = True
        Me.GridColumn4.VisibleIndex = 4
        Me.GridColumn4.Width = 135
        '
        'GridColumn5
        '
        Me.GridColumn5.Caption = "شیفت"
        Me.GridColumn5.FieldName = "ShiftTemp"
        Me.GridColumn5.Name = "GridColumn5"
        Me.GridColumn5.Visible = True
        Me.GridColumn5.VisibleIndex = 5
        Me.GridColumn5.Width = 73
        '
        'GridColumn23
        '
        Me.GridColumn23.Caption = "نام شیفت"
        Me.GridColumn23.FieldName = "ShiftDesc"
        Me.GridColumn23.Name = "GridColumn23"
        Me.GridColumn23.Visible = True
        Me.GridColumn23.VisibleIndex = 6
        Me.GridColumn23.Width = 312
        '
        'GridColumn6
        '
        Me.GridColumn6.Caption = "ساعت شروع"
        Me.GridColumn6.FieldName = "MinVal"
        Me.GridColumn6.Name = "GridColumn6"
        Me.GridColumn6.Visible = True
        Me.GridColumn6.VisibleIndex = 7
        Me.GridColumn6.Width = 137
        '
        'GridColumn7
        '
        Me.GridColumn7.Caption = "ساعت پایان"
        Me.GridColumn7.FieldName = "MaxVal"
        Me.GridColumn7.Name = "GridColumn7"
        Me.GridColumn7.Visible = True
        Me.GridColumn7.VisibleIndex = 8
        Me.GridColumn7.Width = 113
        '
        'GridColumn17
        '
        Me.GridColumn17.Caption = "کد سمت"
        Me.GridColumn17.FieldName = "DepId"
        Me.GridColumn17.Name = "GridColumn17"
        '
        'GridColumn20
        '
        Me.GridColumn20.Caption = "ثبت کننده"
        Me.GridColumn20.FieldName = "UserName"
        Me.GridColumn20.Name = "GridColumn20"
        Me.GridColumn20.Visible = True
        Me.GridColumn20.VisibleIndex = 9
        Me.GridColumn20.Width = 372
        '
        'GridColumn19
        '
        Me.GridColumn19.Caption = "کد ثبت کننده"
        Me.GridColumn19.FieldName = "UserCode"
        Me.GridColumn19.Name = "GridColumn19"
        '
        'GridColumn22
        '
        Me.GridColumn22.Caption = "تاریخ عددی"
        Me.GridColumn22.FieldName = "ActionDate"
        Me.GridColumn22.Name = "GridColumn22"
        '
        'GridColumn24
        '
        Me.GridColumn24.Caption = "کد ردیف"
        Me.GridColumn24.FieldName = "idBase"
        Me.GridColumn24.Name = "GridColumn24"
        '
        'RepGridShifts
        '
        Me.RepGridShifts.AutoHeight = False
        Me.RepGridShifts.BestFitMode = DevExpress.XtraEditors.Controls.BestFitMode.BestFit
        Me.RepGridShifts.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepGridShifts.Name = "RepGridShifts"
        Me.RepGridShifts.PopupView = Me.RepShiftsView
        Me.RepGridShifts.PopupWidthMode = DevExpress.XtraEditors.PopupWidthMode.UseEditorWidth
        Me.RepGridShifts.ValueMember = "ShiftTemp"
        '
        'RepShiftsView
        '
        Me.RepShiftsView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn8, Me.GridColumn10, Me.GridColumn11, Me.GridColumn12, Me.GridColumn9})
        Me.RepShiftsView.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.RepShiftsView.Name = "RepShiftsView"
        Me.RepShiftsView.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.RepShiftsView.OptionsView.ColumnHeaderAutoHeight = DevExpress.Utils.DefaultBoolean.[True]
        Me.RepShiftsView.OptionsView.ShowGroupPanel = False
        Me.RepShiftsView.ViewCaption = "انتخاب شیف ها"
        '
        'GridColumn8
        '
        Me.GridColumn8.Caption = "کد شیفت"
        Me.GridColumn8.FieldName = "ShiftTemp"
        Me.GridColumn8.Name = "GridColumn8"
        Me.GridColumn8.Visible = True
        Me.GridColumn8.VisibleIndex = 0
        Me.GridColumn8.Width = 110
        '
        'GridColumn10
        '
        Me.GridColumn10.Caption = "شرح شیفت"
        Me.GridColumn10.FieldName = "BaseDesc"
        Me.GridColumn10.Name = "GridColumn10"
        Me.GridColumn10.Visible = True
        Me.GridColumn10.VisibleIndex = 1
        Me.GridColumn10.Width = 533
        '
        'GridColumn11
        '
        Me.GridColumn11.Caption = "شروع"
        Me.GridColumn11.FieldName = "MinVal"
        Me.GridColumn11.Name = "GridColumn11"
        Me.GridColumn11.Visible = True
        Me.GridColumn11.VisibleIndex = 2
        Me.GridColumn11.Width = 434
        '
        'GridColumn12
        '
        Me.GridColumn12.Caption = "پایان"
        Me.GridColumn12.FieldName = "Maxval"
        Me.GridColumn12.Name = "GridColumn12"
        Me.GridColumn12.Visible = True
        Me.GridColumn12.VisibleIndex = 3
        Me.GridColumn12.Width = 447
        '
        'GridColumn9
        '
        Me.GridColumn9.Caption = "نوع"
        Me.GridColumn9.FieldName = "BaseType"
        Me.GridColumn9.Name = "GridColumn9"
        Me.GridColumn9.Width = 82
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
        Me.SplitContainer1.Panel1.Controls.Add(Me.Grid)
        Me.SplitContainer1.Panel1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.WindowsUIButtonPanel1)
        Me.SplitContainer1.Panel2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.SplitContainer1.Size = New System.Drawing.Size(1012, 585)
        Me.SplitContainer1.SplitterDistance = 481
        Me.SplitContainer1.TabIndex = 1
        '
        'WindowsUIButtonPanel1
        '
        Me.WindowsUIButtonPanel1.Buttons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.XtraBars.Docking2010.WindowsUIButton("جدید", True, WindowsUIButtonImageOptions1, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, CType(Nothing, DevExpress.Utils.SuperToolTip), True, False, True, CType(Nothing, Object), -1, False), New DevExpress.XtraBars.Docking2010.WindowsUIButton("حذف", True, WindowsUIButtonImageOptions2, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, CType(Nothing, DevExpress.Utils.SuperToolTip), True, False, True, CType(Nothing, Object), -1, False), New DevExpress.XtraBars.Docking2010.WindowsUISeparator(), New DevExpress.XtraBars.Docking2010.WindowsUIButton("چسباندن", True, WindowsUIButtonImageOptions3, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, CType(Nothing, DevExpress.Utils.SuperToolTip), True, False, True, CType(Nothing, Object), -1, False), New DevExpress.XtraBars.Docking2010.WindowsUIButton("کپی", True, WindowsUIButtonImageOptions4, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, CType(Nothing, DevExpress.Utils.SuperToolTip), True, False, True, CType(Nothing, Object), -1, False)})
        Me.WindowsUIButtonPanel1.ContentAlignment = System.Drawing.ContentAlignment.TopRight
        Me.WindowsUIButtonPanel1.Controls.Add(Me.GrpDateVosol)
        Me.WindowsUIButtonPanel1.Controls.Add(Me.ChkComboInv)
        Me.WindowsUIButtonPanel1.Controls.Add(Me.Label6)
        Me.WindowsUIButtonPanel1.Controls.Add(Me.cmdPdf)
        Me.WindowsUIButtonPanel1.Controls.Add(Me.ExpExcel)
        Me.WindowsUIButtonPanel1.Controls.Add(Me.CmdExit)
        Me.WindowsUIButtonPanel1.Controls.Add(Me.CmdRet)
        Me.WindowsUIButtonPanel1.Controls.Add(Me.CmdSave)
        Me.WindowsUIButtonPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WindowsUIButtonPanel1.Location = New System.Drawing.Point(0, 0)
        Me.WindowsUIButtonPanel1.Name = "WindowsUIButtonPanel1"
        Me.WindowsUIButtonPanel1.Size = New System.Drawing.Size(1012, 100)
        Me.WindowsUIButtonPanel1.TabIndex = 11
        Me.WindowsUIButtonPanel1.Text = "windowsUIButtonPanel1"
        '
        'GrpDateVosol
        '
        Me.GrpDateVosol.Controls.Add(Me.TxtFdate)
        Me.GrpDateVosol.Controls.Add(Me.TxtTdate)
        Me.GrpDateVosol.Controls.Add(Me.LbtDocDateF)
        Me.GrpDateVosol.Controls.Add(Me.LbtDocDateTo)
        Me.GrpDateVosol.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.GrpDateVosol.Location = New System.Drawing.Point(428, 38)
        Me.GrpDateVosol.Name = "GrpDateVosol"
        Me.GrpDateVosol.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GrpDateVosol.Size = New System.Drawing.Size(323, 42)
        Me.GrpDateVosol.TabIndex = 100
        Me.GrpDateVosol.TabStop = False
        Me.GrpDateVosol.Text = "تاریخ شیفت"
        '
        'TxtFdate
        '
        Me.TxtFdate.AllowPromptAsInput = False
        Me.TxtFdate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtFdate.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtFdate.Location = New System.Drawing.Point(187, 20)
        Me.TxtFdate.Mask = "####/##/##"
        Me.TxtFdate.Name = "TxtFdate"
        Me.TxtFdate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtFdate.Size = New System.Drawing.Size(74, 22)
        Me.TxtFdate.TabIndex = 59
        Me.TxtFdate.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'TxtTdate
        '
        Me.TxtTdate.AllowPromptAsInput = False
        Me.TxtTdate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtTdate.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtTdate.Location = New System.Drawing.Point(11, 21)
        Me.TxtTdate.Mask = "####/##/##"
        Me.TxtTdate.Name = "TxtTdate"
        Me.TxtTdate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtTdate.Size = New System.Drawing.Size(74, 22)
        Me.TxtTdate.TabIndex = 61
        Me.TxtTdate.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'LbtDocDateF
        '
        Me.LbtDocDateF.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LbtDocDateF.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.LbtDocDateF.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LbtDocDateF.Appearance.Options.UseBackColor = True
        Me.LbtDocDateF.Appearance.Options.UseFont = True
        Me.LbtDocDateF.Location = New System.Drawing.Point(276, 24)
        Me.LbtDocDateF.Name = "LbtDocDateF"
        Me.LbtDocDateF.Size = New System.Drawing.Size(41, 13)
        Me.LbtDocDateF.TabIndex = 58
        Me.LbtDocDateF.Text = "از تاریخ "
        '
        'LbtDocDateTo
        '
        Me.LbtDocDateTo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LbtDocDateTo.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.LbtDocDateTo.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LbtDocDateTo.Appearance.Options.UseBackColor = True
        Me.LbtDocDateTo.Appearance.Options.UseFont = True
        Me.LbtDocDateTo.Location = New System.Drawing.Point(103, 25)
        Me.LbtDocDateTo.Name = "LbtDocDateTo"
        Me.LbtDocDateTo.Size = New System.Drawing.Size(37, 13)
        Me.LbtDocDateTo.TabIndex = 60
        Me.LbtDocDateTo.Text = "تا تاریخ"
        '
        'ChkComboInv
        '
        Me.ChkComboInv.AllowHtmlTextInToolTip = DevExpress.Utils.DefaultBoolean.[True]
        Me.ChkComboInv.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkComboInv.EditValue = "نمایش مراکز"
        Me.ChkComboInv.Location = New System.Drawing.Point(390, 9)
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
        Me.ChkComboInv.Size = New System.Drawing.Size(310, 22)
        ToolTipTitleItem1.Text = "توجه!!!"
        ToolTipItem1.LeftIndent = 6
        ToolTipItem1.Text = "لیست شعب بر اساس دسترسی طبقات تفصیل توسط مدیر سیستم  در سیستم پیکربندی تعیین میگردد در صورت مشکل با مدیر سیستم هماهنگ شود"
        SuperToolTip1.Items.Add(ToolTipTitleItem1)
        SuperToolTip1.Items.Add(ToolTipItem1)
        Me.ChkComboInv.SuperTip = SuperToolTip1
        Me.ChkComboInv.TabIndex = 99
        Me.ChkComboInv.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        Me.ChkComboInv.ToolTipTitle = "انبار یا مراکز"
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(706, 13)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(45, 13)
        Me.Label6.TabIndex = 98
        Me.Label6.Text = ":  شعبه"
        '
        'cmdPdf
        '
        Me.cmdPdf.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPdf.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.cmdPdf.Image = CType(resources.GetObject("cmdPdf.Image"), System.Drawing.Image)
        Me.cmdPdf.Location = New System.Drawing.Point(282, 13)
        Me.cmdPdf.Name = "cmdPdf"
        Me.cmdPdf.Size = New System.Drawing.Size(63, 33)
        Me.cmdPdf.TabIndex = 97
        Me.cmdPdf.Text = "PDF"
        Me.cmdPdf.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdPdf.UseVisualStyleBackColor = False
        '
        'ExpExcel
        '
        Me.ExpExcel.BackColor = System.Drawing.SystemColors.Control
        Me.ExpExcel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ExpExcel.Image = CType(resources.GetObject("ExpExcel.Image"), System.Drawing.Image)
        Me.ExpExcel.Location = New System.Drawing.Point(213, 12)
        Me.ExpExcel.Name = "ExpExcel"
        Me.ExpExcel.Size = New System.Drawing.Size(63, 33)
        Me.ExpExcel.TabIndex = 68
        Me.ExpExcel.Text = "اکسل"
        Me.ExpExcel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ExpExcel.UseVisualStyleBackColor = False
        '
        'CmdExit
        '
        Me.CmdExit.BackColor = System.Drawing.SystemColors.Control
        Me.CmdExit.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdExit.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CmdExit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdExit.Image = CType(resources.GetObject("CmdExit.Image"), System.Drawing.Image)
        Me.CmdExit.Location = New System.Drawing.Point(12, 12)
        Me.CmdExit.Name = "CmdExit"
        Me.CmdExit.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CmdExit.Size = New System.Drawing.Size(63, 33)
        Me.CmdExit.TabIndex = 10
        Me.CmdExit.Text = "خروج"
        Me.CmdExit.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.CmdExit.UseVisualStyleBackColor = False
        '
        'CmdRet
        '
        Me.CmdRet.BackColor = System.Drawing.SystemColors.Control
        Me.CmdRet.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdRet.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CmdRet.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdRet.Image = CType(resources.GetObject("CmdRet.Image"), System.Drawing.Image)
        Me.CmdRet.Location = New System.Drawing.Point(144, 12)
        Me.CmdRet.Name = "CmdRet"
        Me.CmdRet.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CmdRet.Size = New System.Drawing.Size(63, 33)
        Me.CmdRet.TabIndex = 8
        Me.CmdRet.Text = "بازيابي"
        Me.CmdRet.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.CmdRet.UseVisualStyleBackColor = False
        '
        'CmdSave
        '
        Me.CmdSave.BackColor = System.Drawing.SystemColors.Control
        Me.CmdSave.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdSave.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CmdSave.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdSave.Image = CType(resources.GetObject("CmdSave.Image"), System.Drawing.Image)
        Me.CmdSave.Location = New System.Drawing.Point(78, 12)
        Me.CmdSave.Name = "CmdSave"
        Me.CmdSave.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CmdSave.Size = New System.Drawing.Size(63, 33)
        Me.CmdSave.TabIndex = 9
        Me.CmdSave.Text = "ثبت"
        Me.CmdSave.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.CmdSave.UseVisualStyleBackColor = False
        '
        'frmShiftManage
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1012, 585)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(149, 111)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmShiftManage"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "مدیریت شیفت پرسنل"
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GV, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepGridShifts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepShiftsView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.WindowsUIButtonPanel1.ResumeLayout(False)
        Me.WindowsUIButtonPanel1.PerformLayout()
        Me.GrpDateVosol.ResumeLayout(False)
        Me.GrpDateVosol.PerformLayout()
        CType(Me.ChkComboInv.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
