<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBarCodeGoodList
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
    Public WithEvents cmdClose As System.Windows.Forms.Button
    Public WithEvents cmdRefresh As System.Windows.Forms.Button
    Public WithEvents cmdDelete As System.Windows.Forms.Button
    Public WithEvents cmdUpdate As System.Windows.Forms.Button
    Public WithEvents cmdAdd As System.Windows.Forms.Button
    Public WithEvents picButtons As System.Windows.Forms.Panel
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBarCodeGoodList))
        Dim Code93ExtendedGenerator1 As DevExpress.XtraPrinting.BarCode.Code93ExtendedGenerator = New DevExpress.XtraPrinting.BarCode.Code93ExtendedGenerator()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.picButtons = New System.Windows.Forms.Panel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.chkProvider = New DevExpress.XtraEditors.CheckedComboBoxEdit()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.cmdRefresh = New System.Windows.Forms.Button()
        Me.cmdDelete = New System.Windows.Forms.Button()
        Me.cmdUpdate = New System.Windows.Forms.Button()
        Me.cmdAdd = New System.Windows.Forms.Button()
        Me.datPrimaryRSSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.datPrimaryRS = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.BindingNavigatorMoveFirstItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMovePreviousItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorPositionItem = New System.Windows.Forms.ToolStripTextBox()
        Me.BindingNavigatorSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorMoveNextItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMoveLastItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.MGrid = New DevExpress.XtraGrid.GridControl()
        Me.GV = New DevExpress.XtraGrid.Views.BandedGrid.AdvBandedGridView()
        Me.TileViewColumn0 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.TileViewColumn1 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.TileViewColumn2 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.TileViewColumn6 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.TileViewColumn7 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.TileViewColumn3 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.TileViewColumn5 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.TileViewColumn4 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.TileViewColumn8 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.TileViewColumn9 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.TileViewColumn10 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.TileViewColumn11 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.RepositoryItemPictureEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemPictureEdit()
        Me.BrCodeControl = New DevExpress.XtraEditors.BarCodeControl()
        Me.picButtons.SuspendLayout()
        CType(Me.chkProvider.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.datPrimaryRSSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.datPrimaryRS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.datPrimaryRS.SuspendLayout()
        CType(Me.MGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'picButtons
        '
        Me.picButtons.BackColor = System.Drawing.SystemColors.Control
        Me.picButtons.Controls.Add(Me.Label8)
        Me.picButtons.Controls.Add(Me.chkProvider)
        Me.picButtons.Controls.Add(Me.cmdClose)
        Me.picButtons.Controls.Add(Me.cmdRefresh)
        Me.picButtons.Controls.Add(Me.cmdDelete)
        Me.picButtons.Controls.Add(Me.cmdUpdate)
        Me.picButtons.Controls.Add(Me.cmdAdd)
        Me.picButtons.Cursor = System.Windows.Forms.Cursors.Default
        Me.picButtons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.picButtons.ForeColor = System.Drawing.SystemColors.WindowText
        Me.picButtons.Location = New System.Drawing.Point(0, 587)
        Me.picButtons.Name = "picButtons"
        Me.picButtons.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.picButtons.Size = New System.Drawing.Size(1188, 46)
        Me.picButtons.TabIndex = 1
        Me.picButtons.TabStop = True
        '
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label8.Location = New System.Drawing.Point(1096, 16)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(70, 13)
        Me.Label8.TabIndex = 18
        Me.Label8.Text = " :تامین کننده"
        '
        'chkProvider
        '
        Me.chkProvider.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkProvider.Location = New System.Drawing.Point(937, 13)
        Me.chkProvider.Name = "chkProvider"
        Me.chkProvider.Properties.Appearance.BackColor = System.Drawing.SystemColors.Info
        Me.chkProvider.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.chkProvider.Properties.Appearance.Options.UseBackColor = True
        Me.chkProvider.Properties.Appearance.Options.UseFont = True
        Me.chkProvider.Properties.Appearance.Options.UseTextOptions = True
        Me.chkProvider.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.chkProvider.Properties.AppearanceDropDown.Options.UseTextOptions = True
        Me.chkProvider.Properties.AppearanceDropDown.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.chkProvider.Properties.AppearanceFocused.Options.UseTextOptions = True
        Me.chkProvider.Properties.AppearanceFocused.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.chkProvider.Properties.AppearanceReadOnly.Options.UseTextOptions = True
        Me.chkProvider.Properties.AppearanceReadOnly.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.chkProvider.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.chkProvider.Properties.ButtonsStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.chkProvider.Properties.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Flat
        Me.chkProvider.Properties.LookAndFeel.UseWindowsXPTheme = True
        Me.chkProvider.Properties.SelectAllItemCaption = "(انتخاب همه)"
        Me.chkProvider.Size = New System.Drawing.Size(153, 20)
        Me.chkProvider.TabIndex = 17
        '
        'cmdClose
        '
        Me.cmdClose.BackColor = System.Drawing.SystemColors.Control
        Me.cmdClose.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdClose.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdClose.Image = CType(resources.GetObject("cmdClose.Image"), System.Drawing.Image)
        Me.cmdClose.Location = New System.Drawing.Point(4, 7)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdClose.Size = New System.Drawing.Size(68, 30)
        Me.cmdClose.TabIndex = 6
        Me.cmdClose.Text = "خروج"
        Me.cmdClose.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.cmdClose.UseVisualStyleBackColor = False
        '
        'cmdRefresh
        '
        Me.cmdRefresh.BackColor = System.Drawing.SystemColors.Control
        Me.cmdRefresh.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdRefresh.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdRefresh.Image = CType(resources.GetObject("cmdRefresh.Image"), System.Drawing.Image)
        Me.cmdRefresh.Location = New System.Drawing.Point(235, 7)
        Me.cmdRefresh.Name = "cmdRefresh"
        Me.cmdRefresh.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdRefresh.Size = New System.Drawing.Size(68, 30)
        Me.cmdRefresh.TabIndex = 5
        Me.cmdRefresh.Text = "بازيابي"
        Me.cmdRefresh.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.cmdRefresh.UseVisualStyleBackColor = False
        '
        'cmdDelete
        '
        Me.cmdDelete.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDelete.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDelete.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDelete.Image = CType(resources.GetObject("cmdDelete.Image"), System.Drawing.Image)
        Me.cmdDelete.Location = New System.Drawing.Point(158, 7)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDelete.Size = New System.Drawing.Size(68, 30)
        Me.cmdDelete.TabIndex = 4
        Me.cmdDelete.Text = "حذف"
        Me.cmdDelete.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.cmdDelete.UseVisualStyleBackColor = False
        '
        'cmdUpdate
        '
        Me.cmdUpdate.BackColor = System.Drawing.SystemColors.Control
        Me.cmdUpdate.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdUpdate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdUpdate.Image = CType(resources.GetObject("cmdUpdate.Image"), System.Drawing.Image)
        Me.cmdUpdate.Location = New System.Drawing.Point(81, 7)
        Me.cmdUpdate.Name = "cmdUpdate"
        Me.cmdUpdate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdUpdate.Size = New System.Drawing.Size(68, 30)
        Me.cmdUpdate.TabIndex = 3
        Me.cmdUpdate.Text = "ويرايش"
        Me.cmdUpdate.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.cmdUpdate.UseVisualStyleBackColor = False
        '
        'cmdAdd
        '
        Me.cmdAdd.BackColor = System.Drawing.SystemColors.Control
        Me.cmdAdd.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdAdd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdAdd.Image = CType(resources.GetObject("cmdAdd.Image"), System.Drawing.Image)
        Me.cmdAdd.Location = New System.Drawing.Point(312, 7)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdAdd.Size = New System.Drawing.Size(68, 30)
        Me.cmdAdd.TabIndex = 2
        Me.cmdAdd.Text = "اضافه"
        Me.cmdAdd.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.cmdAdd.UseVisualStyleBackColor = False
        '
        'datPrimaryRS
        '
        Me.datPrimaryRS.AddNewItem = Nothing
        Me.datPrimaryRS.AutoSize = False
        Me.datPrimaryRS.BindingSource = Me.datPrimaryRSSource
        Me.datPrimaryRS.CountItem = Me.BindingNavigatorCountItem
        Me.datPrimaryRS.DeleteItem = Nothing
        Me.datPrimaryRS.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.datPrimaryRS.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorMoveFirstItem, Me.BindingNavigatorMovePreviousItem, Me.BindingNavigatorSeparator, Me.BindingNavigatorPositionItem, Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator1, Me.BindingNavigatorMoveNextItem, Me.BindingNavigatorMoveLastItem, Me.BindingNavigatorSeparator2})
        Me.datPrimaryRS.Location = New System.Drawing.Point(0, 561)
        Me.datPrimaryRS.MoveFirstItem = Me.BindingNavigatorMoveFirstItem
        Me.datPrimaryRS.MoveLastItem = Me.BindingNavigatorMoveLastItem
        Me.datPrimaryRS.MoveNextItem = Me.BindingNavigatorMoveNextItem
        Me.datPrimaryRS.MovePreviousItem = Me.BindingNavigatorMovePreviousItem
        Me.datPrimaryRS.Name = "datPrimaryRS"
        Me.datPrimaryRS.PositionItem = Me.BindingNavigatorPositionItem
        Me.datPrimaryRS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.datPrimaryRS.Size = New System.Drawing.Size(1188, 26)
        Me.datPrimaryRS.Stretch = True
        Me.datPrimaryRS.TabIndex = 3
        Me.datPrimaryRS.Text = "BindingNavigator1"
        '
        'BindingNavigatorCountItem
        '
        Me.BindingNavigatorCountItem.Name = "BindingNavigatorCountItem"
        Me.BindingNavigatorCountItem.Size = New System.Drawing.Size(35, 23)
        Me.BindingNavigatorCountItem.Text = "of {0}"
        Me.BindingNavigatorCountItem.ToolTipText = "Total number of items"
        '
        'BindingNavigatorMoveFirstItem
        '
        Me.BindingNavigatorMoveFirstItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveFirstItem.Image = CType(resources.GetObject("BindingNavigatorMoveFirstItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMoveFirstItem.Name = "BindingNavigatorMoveFirstItem"
        Me.BindingNavigatorMoveFirstItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveFirstItem.Size = New System.Drawing.Size(23, 23)
        Me.BindingNavigatorMoveFirstItem.Text = "Move first"
        '
        'BindingNavigatorMovePreviousItem
        '
        Me.BindingNavigatorMovePreviousItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMovePreviousItem.Image = CType(resources.GetObject("BindingNavigatorMovePreviousItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMovePreviousItem.Name = "BindingNavigatorMovePreviousItem"
        Me.BindingNavigatorMovePreviousItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMovePreviousItem.Size = New System.Drawing.Size(23, 23)
        Me.BindingNavigatorMovePreviousItem.Text = "Move previous"
        '
        'BindingNavigatorSeparator
        '
        Me.BindingNavigatorSeparator.Name = "BindingNavigatorSeparator"
        Me.BindingNavigatorSeparator.Size = New System.Drawing.Size(6, 26)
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
        Me.BindingNavigatorSeparator1.Size = New System.Drawing.Size(6, 26)
        '
        'BindingNavigatorMoveNextItem
        '
        Me.BindingNavigatorMoveNextItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveNextItem.Image = CType(resources.GetObject("BindingNavigatorMoveNextItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMoveNextItem.Name = "BindingNavigatorMoveNextItem"
        Me.BindingNavigatorMoveNextItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveNextItem.Size = New System.Drawing.Size(23, 23)
        Me.BindingNavigatorMoveNextItem.Text = "Move next"
        '
        'BindingNavigatorMoveLastItem
        '
        Me.BindingNavigatorMoveLastItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveLastItem.Image = CType(resources.GetObject("BindingNavigatorMoveLastItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMoveLastItem.Name = "BindingNavigatorMoveLastItem"
        Me.BindingNavigatorMoveLastItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveLastItem.Size = New System.Drawing.Size(23, 23)
        Me.BindingNavigatorMoveLastItem.Text = "Move last"
        '
        'BindingNavigatorSeparator2
        '
        Me.BindingNavigatorSeparator2.Name = "BindingNavigatorSeparator2"
        Me.BindingNavigatorSeparator2.Size = New System.Drawing.Size(6, 26)
        '
        'MGrid
        '
        Me.MGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MGrid.EmbeddedNavigator.Buttons.CancelEdit.Visible = False
        Me.MGrid.EmbeddedNavigator.Buttons.Edit.Visible = False
        Me.MGrid.EmbeddedNavigator.Buttons.EndEdit.Visible = False
        Me.MGrid.EmbeddedNavigator.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.MGrid.EmbeddedNavigator.Margin = New System.Windows.Forms.Padding(2)
        Me.MGrid.EmbeddedNavigator.TextStringFormat = "رکورد {0} از {1}"
        Me.MGrid.Location = New System.Drawing.Point(0, 0)
        Me.MGrid.MainView = Me.GV
        Me.MGrid.Margin = New System.Windows.Forms.Padding(2)
        Me.MGrid.Name = "MGrid"
        Me.MGrid.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemPictureEdit1})
        Me.MGrid.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.MGrid.Size = New System.Drawing.Size(1188, 561)
        Me.MGrid.TabIndex = 194
        Me.MGrid.UseEmbeddedNavigator = True
        Me.MGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GV})
        '
        'GV
        '
        Me.GV.Columns.AddRange(New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn() {Me.TileViewColumn0, Me.TileViewColumn10, Me.TileViewColumn2, Me.TileViewColumn1, Me.TileViewColumn11, Me.TileViewColumn3, Me.TileViewColumn4, Me.TileViewColumn5, Me.TileViewColumn6, Me.TileViewColumn7, Me.TileViewColumn8, Me.TileViewColumn9})
        Me.GV.GridControl = Me.MGrid
        Me.GV.Name = "GV"
        Me.GV.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.GV.OptionsBehavior.AllowDeleteRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.GV.OptionsBehavior.AllowSortAnimation = DevExpress.Utils.DefaultBoolean.[True]
        Me.GV.OptionsClipboard.AllowCopy = DevExpress.Utils.DefaultBoolean.[False]
        Me.GV.OptionsClipboard.CopyColumnHeaders = DevExpress.Utils.DefaultBoolean.[True]
        Me.GV.OptionsClipboard.PasteMode = DevExpress.Export.PasteMode.Text
        Me.GV.OptionsView.ColumnAutoWidth = True
        Me.GV.OptionsView.ShowFooter = True
        Me.GV.OptionsView.ShowGroupPanel = False
        Me.GV.RowHeight = 30
        '
        'TileViewColumn0
        '
        Me.TileViewColumn0.AppearanceCell.BackColor = System.Drawing.Color.OldLace
        Me.TileViewColumn0.AppearanceCell.Options.UseBackColor = True
        Me.TileViewColumn0.Caption = "انتخاب"
        Me.TileViewColumn0.FieldName = "Sel"
        Me.TileViewColumn0.Name = "TileViewColumn0"
        Me.TileViewColumn0.OptionsColumn.TabStop = False
        Me.TileViewColumn0.Visible = True
        Me.TileViewColumn0.Width = 44
        '
        'TileViewColumn1
        '
        Me.TileViewColumn1.AppearanceCell.BackColor = System.Drawing.Color.OldLace
        Me.TileViewColumn1.AppearanceCell.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TileViewColumn1.AppearanceCell.ForeColor = System.Drawing.Color.Black
        Me.TileViewColumn1.AppearanceCell.Options.UseBackColor = True
        Me.TileViewColumn1.AppearanceCell.Options.UseFont = True
        Me.TileViewColumn1.AppearanceCell.Options.UseForeColor = True
        Me.TileViewColumn1.Caption = "کدکالا"
        Me.TileViewColumn1.FieldName = "GoodCode"
        Me.TileViewColumn1.Name = "TileViewColumn1"
        Me.TileViewColumn1.OptionsColumn.AllowEdit = False
        Me.TileViewColumn1.Visible = True
        Me.TileViewColumn1.Width = 153
        '
        'TileViewColumn2
        '
        Me.TileViewColumn2.AppearanceCell.BackColor = System.Drawing.Color.OldLace
        Me.TileViewColumn2.AppearanceCell.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.TileViewColumn2.AppearanceCell.ForeColor = System.Drawing.Color.Black
        Me.TileViewColumn2.AppearanceCell.Options.UseBackColor = True
        Me.TileViewColumn2.AppearanceCell.Options.UseFont = True
        Me.TileViewColumn2.AppearanceCell.Options.UseForeColor = True
        Me.TileViewColumn2.Caption = "شرح"
        Me.TileViewColumn2.FieldName = "GoodName"
        Me.TileViewColumn2.Name = "TileViewColumn2"
        Me.TileViewColumn2.OptionsColumn.AllowEdit = False
        Me.TileViewColumn2.OptionsColumn.TabStop = False
        Me.TileViewColumn2.OptionsEditForm.Caption = "فروش کالاها"
        Me.TileViewColumn2.Visible = True
        Me.TileViewColumn2.Width = 162
        '
        'TileViewColumn6
        '
        Me.TileViewColumn6.AppearanceCell.BackColor = System.Drawing.Color.OldLace
        Me.TileViewColumn6.AppearanceCell.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TileViewColumn6.AppearanceCell.Options.UseBackColor = True
        Me.TileViewColumn6.AppearanceCell.Options.UseFont = True
        Me.TileViewColumn6.Caption = "ویژگی 1"
        Me.TileViewColumn6.FieldName = "Spec9"
        Me.TileViewColumn6.Name = "TileViewColumn6"
        Me.TileViewColumn6.OptionsColumn.AllowEdit = False
        Me.TileViewColumn6.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[True]
        Me.TileViewColumn6.OptionsColumn.TabStop = False
        Me.TileViewColumn6.OptionsEditForm.Caption = "مارژین"
        Me.TileViewColumn6.ShowUnboundExpressionMenu = True
        Me.TileViewColumn6.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "SaleAmount", "{0:N0}")})
        Me.TileViewColumn6.Visible = True
        Me.TileViewColumn6.Width = 85
        '
        'TileViewColumn7
        '
        Me.TileViewColumn7.AppearanceCell.BackColor = System.Drawing.Color.OldLace
        Me.TileViewColumn7.AppearanceCell.Options.UseBackColor = True
        Me.TileViewColumn7.AppearanceCell.Options.UseFont = True
        Me.TileViewColumn7.AppearanceCell.Options.UseForeColor = True
        Me.TileViewColumn7.Caption = "ویژگی 2 "
        Me.TileViewColumn7.FieldName = "spec10"
        Me.TileViewColumn7.Name = "TileViewColumn7"
        Me.TileViewColumn7.OptionsColumn.AllowEdit = False
        Me.TileViewColumn7.OptionsColumn.TabStop = False
        Me.TileViewColumn7.Visible = True
        Me.TileViewColumn7.Width = 100
        '
        'TileViewColumn3
        '
        Me.TileViewColumn3.AppearanceCell.BackColor = System.Drawing.Color.OldLace
        Me.TileViewColumn3.AppearanceCell.ForeColor = System.Drawing.Color.Black
        Me.TileViewColumn3.AppearanceCell.Options.UseBackColor = True
        Me.TileViewColumn3.AppearanceCell.Options.UseForeColor = True
        Me.TileViewColumn3.Caption = "واحد"
        Me.TileViewColumn3.DisplayFormat.FormatString = "N0"
        Me.TileViewColumn3.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TileViewColumn3.FieldName = "CountUnit"
        Me.TileViewColumn3.Name = "TileViewColumn3"
        Me.TileViewColumn3.OptionsColumn.AllowEdit = False
        Me.TileViewColumn3.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[True]
        Me.TileViewColumn3.OptionsEditForm.Caption = "فروش کالاها"
        Me.TileViewColumn3.Visible = True
        Me.TileViewColumn3.Width = 78
        '
        'TileViewColumn5
        '
        Me.TileViewColumn5.AppearanceCell.BackColor = System.Drawing.Color.OldLace
        Me.TileViewColumn5.AppearanceCell.Options.UseBackColor = True
        Me.TileViewColumn5.AppearanceCell.Options.UseFont = True
        Me.TileViewColumn5.AppearanceCell.Options.UseForeColor = True
        Me.TileViewColumn5.Caption = "ضریب"
        Me.TileViewColumn5.Name = "TileViewColumn5"
        Me.TileViewColumn5.OptionsColumn.AllowEdit = False
        Me.TileViewColumn5.OptionsColumn.TabStop = False
        Me.TileViewColumn5.Visible = True
        Me.TileViewColumn5.Width = 50
        '
        'TileViewColumn4
        '
        Me.TileViewColumn4.AppearanceCell.BackColor = System.Drawing.Color.OldLace
        Me.TileViewColumn4.AppearanceCell.ForeColor = System.Drawing.Color.Black
        Me.TileViewColumn4.AppearanceCell.Options.UseBackColor = True
        Me.TileViewColumn4.AppearanceCell.Options.UseFont = True
        Me.TileViewColumn4.AppearanceCell.Options.UseForeColor = True
        Me.TileViewColumn4.Caption = "واحددوم"
        Me.TileViewColumn4.Name = "TileViewColumn4"
        Me.TileViewColumn4.OptionsColumn.AllowEdit = False
        Me.TileViewColumn4.OptionsColumn.TabStop = False
        Me.TileViewColumn4.Visible = True
        Me.TileViewColumn4.Width = 59
        '
        'TileViewColumn8
        '
        Me.TileViewColumn8.AppearanceCell.BackColor = System.Drawing.Color.Azure
        Me.TileViewColumn8.AppearanceCell.Options.UseBackColor = True
        Me.TileViewColumn8.Caption = "مقدار"
        Me.TileViewColumn8.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TileViewColumn8.FieldName = "Amount"
        Me.TileViewColumn8.Name = "TileViewColumn8"
        Me.TileViewColumn8.Visible = True
        Me.TileViewColumn8.Width = 73
        '
        'TileViewColumn9
        '
        Me.TileViewColumn9.AppearanceCell.BackColor = System.Drawing.Color.Azure
        Me.TileViewColumn9.AppearanceCell.Options.UseBackColor = True
        Me.TileViewColumn9.Caption = "مقداردوم"
        Me.TileViewColumn9.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TileViewColumn9.FieldName = "SecondAmount"
        Me.TileViewColumn9.Name = "TileViewColumn9"
        Me.TileViewColumn9.Visible = True
        Me.TileViewColumn9.Width = 73
        '
        'TileViewColumn10
        '
        Me.TileViewColumn10.AppearanceCell.Options.UseTextOptions = True
        Me.TileViewColumn10.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.TileViewColumn10.Caption = "بارکد"
        Me.TileViewColumn10.ColumnEdit = Me.RepositoryItemPictureEdit1
        Me.TileViewColumn10.FieldName = "BarcodeImage"
        Me.TileViewColumn10.Name = "TileViewColumn10"
        Me.TileViewColumn10.OptionsColumn.AllowEdit = False
        Me.TileViewColumn10.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[True]
        Me.TileViewColumn10.OptionsColumn.ReadOnly = True
        Me.TileViewColumn10.OptionsColumn.TabStop = False
        Me.TileViewColumn10.OptionsEditForm.Caption = "چکها"
        Me.TileViewColumn10.OptionsEditForm.Visible = DevExpress.Utils.DefaultBoolean.[False]
        Me.TileViewColumn10.UnboundType = DevExpress.Data.UnboundColumnType.[Object]
        Me.TileViewColumn10.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "SalePrice", "{0:N0}")})
        Me.TileViewColumn10.Visible = True
        Me.TileViewColumn10.Width = 193
        '
        'TileViewColumn11
        '
        Me.TileViewColumn11.Caption = "تصویر"
        Me.TileViewColumn11.FieldName = "Pictures"
        Me.TileViewColumn11.ImageOptions.SvgImageSize = New System.Drawing.Size(8, 8)
        Me.TileViewColumn11.Name = "TileViewColumn11"
        Me.TileViewColumn11.OptionsColumn.AllowEdit = False
        Me.TileViewColumn11.OptionsColumn.AllowFocus = False
        Me.TileViewColumn11.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[True]
        Me.TileViewColumn11.OptionsColumn.TabStop = False
        Me.TileViewColumn11.Visible = True
        Me.TileViewColumn11.Width = 538
        '
        'BrCodeControl
        '
        Me.BrCodeControl.AutoModule = True
        Me.BrCodeControl.BackColor = System.Drawing.Color.Ivory
        Me.BrCodeControl.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.BrCodeControl.ForeColor = System.Drawing.Color.Black
        Me.BrCodeControl.Location = New System.Drawing.Point(643, 287)
        Me.BrCodeControl.Module = 0R
        Me.BrCodeControl.Name = "BrCodeControl"
        Me.BrCodeControl.Padding = New System.Windows.Forms.Padding(10, 2, 10, 0)
        Me.BrCodeControl.ShowText = False
        Me.BrCodeControl.Size = New System.Drawing.Size(242, 28)
        Me.BrCodeControl.Symbology = Code93ExtendedGenerator1
        Me.BrCodeControl.TabIndex = 195
        Me.BrCodeControl.Text = "1234aa"
        Me.BrCodeControl.VerticalAlignment = DevExpress.Utils.VertAlignment.Center
        Me.BrCodeControl.VerticalTextAlignment = DevExpress.Utils.VertAlignment.Center
        Me.BrCodeControl.Visible = False
        '
        'frmBarCodeGoodList
        '
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1188, 633)
        Me.Controls.Add(Me.BrCodeControl)
        Me.Controls.Add(Me.MGrid)
        Me.Controls.Add(Me.datPrimaryRS)
        Me.Controls.Add(Me.picButtons)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(73, 19)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmBarCodeGoodList"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "تعريف ارز"
        Me.picButtons.ResumeLayout(False)
        Me.picButtons.PerformLayout()
        CType(Me.chkProvider.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.datPrimaryRSSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.datPrimaryRS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.datPrimaryRS.ResumeLayout(False)
        Me.datPrimaryRS.PerformLayout()
        CType(Me.MGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents datPrimaryRSSource As BindingSource
    Friend WithEvents BindingNavigatorCountItem As ToolStripLabel
    Friend WithEvents BindingNavigatorMoveFirstItem As ToolStripButton
    Friend WithEvents BindingNavigatorMovePreviousItem As ToolStripButton
    Friend WithEvents BindingNavigatorSeparator As ToolStripSeparator
    Friend WithEvents BindingNavigatorPositionItem As ToolStripTextBox
    Friend WithEvents BindingNavigatorSeparator1 As ToolStripSeparator
    Friend WithEvents BindingNavigatorMoveNextItem As ToolStripButton
    Friend WithEvents BindingNavigatorMoveLastItem As ToolStripButton
    Friend WithEvents BindingNavigatorSeparator2 As ToolStripSeparator
    Friend WithEvents datPrimaryRS As BindingNavigator
    Friend WithEvents MGrid As DevExpress.XtraGrid.GridControl
    Friend WithEvents GV As DevExpress.XtraGrid.Views.BandedGrid.AdvBandedGridView
    Friend WithEvents TileViewColumn0 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents TileViewColumn1 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents TileViewColumn2 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents TileViewColumn6 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents TileViewColumn7 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents TileViewColumn3 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents TileViewColumn5 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents TileViewColumn4 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents TileViewColumn8 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents TileViewColumn9 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents TileViewColumn10 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents TileViewColumn11 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents RepositoryItemPictureEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemPictureEdit
    Friend WithEvents Label8 As Label
    Private WithEvents chkProvider As DevExpress.XtraEditors.CheckedComboBoxEdit
    Private WithEvents BrCodeControl As DevExpress.XtraEditors.BarCodeControl
End Class
