<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmreportview
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

    Public WithEvents txtQuery As System.Windows.Forms.TextBox
    Public WithEvents txtMessageShow As System.Windows.Forms.TextBox
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmreportview))
        Dim SideBySideBarSeriesLabel3 As DevExpress.XtraCharts.SideBySideBarSeriesLabel = New DevExpress.XtraCharts.SideBySideBarSeriesLabel()
        Me.printingSystem1 = New DevExpress.XtraPrinting.PrintingSystem(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtQuery = New System.Windows.Forms.TextBox()
        Me.txtMessageShow = New System.Windows.Forms.TextBox()
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl()
        Me.SplitContainerControl2 = New DevExpress.XtraEditors.SplitContainerControl()
        Me.MenuStrip = New System.Windows.Forms.MenuStrip()
        Me.PrintMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintPreviewMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InsertMain = New System.Windows.Forms.ToolStripMenuItem()
        Me.InsertCol = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExpPDFMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExpEXCEL2003MenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExpEXCEL2007MenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExpMHTMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExpRTFMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExpTXTMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExpHTMLMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.chartMain = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnucharttype = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuchartchap = New System.Windows.Forms.ToolStripMenuItem()
        Me.StateMain = New System.Windows.Forms.ToolStripMenuItem()
        Me.StateSave = New System.Windows.Forms.ToolStripMenuItem()
        Me.TlspFileSave = New System.Windows.Forms.ToolStripMenuItem()
        Me.TlspDataSave = New System.Windows.Forms.ToolStripMenuItem()
        Me.StateLoad = New System.Windows.Forms.ToolStripMenuItem()
        Me.TlspLoadFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.TlspLoadData = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuSave = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuLoad = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ViewreportTitle = New System.Windows.Forms.TextBox()
        Me.viewGrid = New DevExpress.XtraPivotGrid.PivotGridControl()
        Me.ChartControl1 = New DevExpress.XtraCharts.ChartControl()
        Me.DefaultLookAndFeel1 = New DevExpress.LookAndFeel.DefaultLookAndFeel(Me.components)
        CType(Me.printingSystem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.SuspendLayout()
        CType(Me.SplitContainerControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl2.SuspendLayout()
        Me.MenuStrip.SuspendLayout()
        CType(Me.viewGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChartControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBarSeriesLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtQuery
        '
        Me.txtQuery.AcceptsReturn = True
        Me.txtQuery.BackColor = System.Drawing.SystemColors.Window
        Me.txtQuery.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtQuery.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtQuery.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtQuery.HideSelection = False
        Me.txtQuery.Location = New System.Drawing.Point(8, 376)
        Me.txtQuery.MaxLength = 0
        Me.txtQuery.Multiline = True
        Me.txtQuery.Name = "txtQuery"
        Me.txtQuery.ReadOnly = True
        Me.txtQuery.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtQuery.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtQuery.Size = New System.Drawing.Size(633, 35)
        Me.txtQuery.TabIndex = 5
        '
        'txtMessageShow
        '
        Me.txtMessageShow.AcceptsReturn = True
        Me.txtMessageShow.BackColor = System.Drawing.Color.White
        Me.txtMessageShow.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtMessageShow.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtMessageShow.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtMessageShow.ForeColor = System.Drawing.Color.RoyalBlue
        Me.txtMessageShow.Location = New System.Drawing.Point(372, 128)
        Me.txtMessageShow.MaxLength = 0
        Me.txtMessageShow.Name = "txtMessageShow"
        Me.txtMessageShow.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtMessageShow.Size = New System.Drawing.Size(169, 14)
        Me.txtMessageShow.TabIndex = 6
        Me.txtMessageShow.Text = "در حال بازيابي اطلاعات ......"
        Me.txtMessageShow.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtMessageShow.Visible = False
        '
        'SplitContainerControl1
        '
        Me.SplitContainerControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl1.Horizontal = False
        Me.SplitContainerControl1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerControl1.Name = "SplitContainerControl1"
        '
        'SplitContainerControl1.Panel1
        '
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.SplitContainerControl2)
        Me.SplitContainerControl1.Panel1.Text = "Panel1"
        '
        'SplitContainerControl1.Panel2
        '
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.ChartControl1)
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.Size = New System.Drawing.Size(838, 396)
        Me.SplitContainerControl1.SplitterPosition = 300
        Me.SplitContainerControl1.TabIndex = 12
        Me.SplitContainerControl1.Text = "SplitContainerControl1"
        '
        'SplitContainerControl2
        '
        Me.SplitContainerControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl2.Horizontal = False
        Me.SplitContainerControl2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerControl2.Name = "SplitContainerControl2"
        '
        'SplitContainerControl2.Panel1
        '
        Me.SplitContainerControl2.Panel1.Controls.Add(Me.MenuStrip)
        Me.SplitContainerControl2.Panel1.Controls.Add(Me.Label1)
        Me.SplitContainerControl2.Panel1.Text = "Panel1"
        '
        'SplitContainerControl2.Panel2
        '
        Me.SplitContainerControl2.Panel2.Controls.Add(Me.ViewreportTitle)
        Me.SplitContainerControl2.Panel2.Controls.Add(Me.viewGrid)
        Me.SplitContainerControl2.Panel2.Controls.Add(Me.txtMessageShow)
        Me.SplitContainerControl2.Panel2.Text = "Panel2"
        Me.SplitContainerControl2.Size = New System.Drawing.Size(838, 300)
        Me.SplitContainerControl2.SplitterPosition = 30
        Me.SplitContainerControl2.TabIndex = 0
        Me.SplitContainerControl2.Text = "SplitContainerControl2"
        '
        'MenuStrip
        '
        Me.MenuStrip.BackColor = System.Drawing.Color.Tan
        Me.MenuStrip.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PrintMenu, Me.InsertMain, Me.ExportMenu, Me.HelpMenu, Me.chartMain, Me.StateMain, Me.MnuSave, Me.MnuLoad})
        Me.MenuStrip.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip.MdiWindowListItem = Me.ExportMenu
        Me.MenuStrip.Name = "MenuStrip"
        Me.MenuStrip.Size = New System.Drawing.Size(838, 24)
        Me.MenuStrip.TabIndex = 8
        Me.MenuStrip.Text = "MenuStrip"
        '
        'PrintMenu
        '
        Me.PrintMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PrintPreviewMenuItem, Me.PrintMenuItem})
        Me.PrintMenu.Image = CType(resources.GetObject("PrintMenu.Image"), System.Drawing.Image)
        Me.PrintMenu.Name = "PrintMenu"
        Me.PrintMenu.Size = New System.Drawing.Size(54, 20)
        Me.PrintMenu.Text = "چاپ"
        '
        'PrintPreviewMenuItem
        '
        Me.PrintPreviewMenuItem.CheckOnClick = True
        Me.PrintPreviewMenuItem.Image = CType(resources.GetObject("PrintPreviewMenuItem.Image"), System.Drawing.Image)
        Me.PrintPreviewMenuItem.Name = "PrintPreviewMenuItem"
        Me.PrintPreviewMenuItem.Size = New System.Drawing.Size(128, 22)
        Me.PrintPreviewMenuItem.Text = "پیش نمایش"
        '
        'PrintMenuItem
        '
        Me.PrintMenuItem.CheckOnClick = True
        Me.PrintMenuItem.Image = CType(resources.GetObject("PrintMenuItem.Image"), System.Drawing.Image)
        Me.PrintMenuItem.Name = "PrintMenuItem"
        Me.PrintMenuItem.Size = New System.Drawing.Size(128, 22)
        Me.PrintMenuItem.Text = "چاپ"
        '
        'InsertMain
        '
        Me.InsertMain.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.InsertCol})
        Me.InsertMain.Image = CType(resources.GetObject("InsertMain.Image"), System.Drawing.Image)
        Me.InsertMain.Name = "InsertMain"
        Me.InsertMain.Size = New System.Drawing.Size(62, 20)
        Me.InsertMain.Text = "ستون"
        '
        'InsertCol
        '
        Me.InsertCol.Name = "InsertCol"
        Me.InsertCol.Size = New System.Drawing.Size(101, 22)
        Me.InsertCol.Text = "ستون"
        '
        'ExportMenu
        '
        Me.ExportMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExpPDFMenuItem, Me.ExpEXCEL2003MenuItem, Me.ExpEXCEL2007MenuItem, Me.ExpMHTMenuItem, Me.ExpRTFMenuItem, Me.ExpTXTMenuItem, Me.ExpHTMLMenuItem})
        Me.ExportMenu.Image = CType(resources.GetObject("ExportMenu.Image"), System.Drawing.Image)
        Me.ExportMenu.Name = "ExportMenu"
        Me.ExportMenu.Size = New System.Drawing.Size(61, 20)
        Me.ExportMenu.Text = "ذخیره"
        '
        'ExpPDFMenuItem
        '
        Me.ExpPDFMenuItem.Name = "ExpPDFMenuItem"
        Me.ExpPDFMenuItem.Size = New System.Drawing.Size(131, 22)
        Me.ExpPDFMenuItem.Text = "PDF"
        '
        'ExpEXCEL2003MenuItem
        '
        Me.ExpEXCEL2003MenuItem.Name = "ExpEXCEL2003MenuItem"
        Me.ExpEXCEL2003MenuItem.Size = New System.Drawing.Size(131, 22)
        Me.ExpEXCEL2003MenuItem.Text = "EXCEL 2003"
        '
        'ExpEXCEL2007MenuItem
        '
        Me.ExpEXCEL2007MenuItem.Name = "ExpEXCEL2007MenuItem"
        Me.ExpEXCEL2007MenuItem.Size = New System.Drawing.Size(131, 22)
        Me.ExpEXCEL2007MenuItem.Text = "EXCEL 2007"
        '
        'ExpMHTMenuItem
        '
        Me.ExpMHTMenuItem.Name = "ExpMHTMenuItem"
        Me.ExpMHTMenuItem.Size = New System.Drawing.Size(131, 22)
        Me.ExpMHTMenuItem.Text = "MHT"
        '
        'ExpRTFMenuItem
        '
        Me.ExpRTFMenuItem.Name = "ExpRTFMenuItem"
        Me.ExpRTFMenuItem.Size = New System.Drawing.Size(131, 22)
        Me.ExpRTFMenuItem.Text = "RTF"
        '
        'ExpTXTMenuItem
        '
        Me.ExpTXTMenuItem.Name = "ExpTXTMenuItem"
        Me.ExpTXTMenuItem.Size = New System.Drawing.Size(131, 22)
        Me.ExpTXTMenuItem.Text = "TXT"
        '
        'ExpHTMLMenuItem
        '
        Me.ExpHTMLMenuItem.Image = CType(resources.GetObject("ExpHTMLMenuItem.Image"), System.Drawing.Image)
        Me.ExpHTMLMenuItem.Name = "ExpHTMLMenuItem"
        Me.ExpHTMLMenuItem.Size = New System.Drawing.Size(131, 22)
        Me.ExpHTMLMenuItem.Text = "HTML"
        '
        'HelpMenu
        '
        Me.HelpMenu.Image = CType(resources.GetObject("HelpMenu.Image"), System.Drawing.Image)
        Me.HelpMenu.Name = "HelpMenu"
        Me.HelpMenu.Size = New System.Drawing.Size(58, 20)
        Me.HelpMenu.Text = "کمک"
        Me.HelpMenu.ToolTipText = "کمک"
        '
        'chartMain
        '
        Me.chartMain.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnucharttype, Me.mnuchartchap})
        Me.chartMain.Image = CType(resources.GetObject("chartMain.Image"), System.Drawing.Image)
        Me.chartMain.Name = "chartMain"
        Me.chartMain.Size = New System.Drawing.Size(58, 20)
        Me.chartMain.Text = "چارت"
        '
        'mnucharttype
        '
        Me.mnucharttype.Name = "mnucharttype"
        Me.mnucharttype.Size = New System.Drawing.Size(142, 22)
        Me.mnucharttype.Text = "تنظیمات نمودار"
        '
        'mnuchartchap
        '
        Me.mnuchartchap.Name = "mnuchartchap"
        Me.mnuchartchap.Size = New System.Drawing.Size(142, 22)
        Me.mnuchartchap.Text = "چاپ نمودار"
        '
        'StateMain
        '
        Me.StateMain.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StateSave, Me.StateLoad})
        Me.StateMain.Image = CType(resources.GetObject("StateMain.Image"), System.Drawing.Image)
        Me.StateMain.Name = "StateMain"
        Me.StateMain.Size = New System.Drawing.Size(69, 20)
        Me.StateMain.Text = "وضعیت"
        '
        'StateSave
        '
        Me.StateSave.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TlspFileSave, Me.TlspDataSave})
        Me.StateSave.Name = "StateSave"
        Me.StateSave.Size = New System.Drawing.Size(180, 22)
        Me.StateSave.Text = "ذخیره"
        '
        'TlspFileSave
        '
        Me.TlspFileSave.Name = "TlspFileSave"
        Me.TlspFileSave.Size = New System.Drawing.Size(151, 22)
        Me.TlspFileSave.Text = "در فایل"
        '
        'TlspDataSave
        '
        Me.TlspDataSave.Name = "TlspDataSave"
        Me.TlspDataSave.Size = New System.Drawing.Size(151, 22)
        Me.TlspDataSave.Text = "در بانک اطلاعاتی"
        '
        'StateLoad
        '
        Me.StateLoad.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TlspLoadFile, Me.TlspLoadData})
        Me.StateLoad.Name = "StateLoad"
        Me.StateLoad.Size = New System.Drawing.Size(180, 22)
        Me.StateLoad.Text = "خواندن"
        '
        'TlspLoadFile
        '
        Me.TlspLoadFile.Name = "TlspLoadFile"
        Me.TlspLoadFile.Size = New System.Drawing.Size(149, 22)
        Me.TlspLoadFile.Text = "از فایل"
        '
        'TlspLoadData
        '
        Me.TlspLoadData.Name = "TlspLoadData"
        Me.TlspLoadData.Size = New System.Drawing.Size(149, 22)
        Me.TlspLoadData.Text = "از بانک اطلاعاتی"
        '
        'MnuSave
        '
        Me.MnuSave.Image = CType(resources.GetObject("MnuSave.Image"), System.Drawing.Image)
        Me.MnuSave.Name = "MnuSave"
        Me.MnuSave.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.MnuSave.Size = New System.Drawing.Size(98, 20)
        Me.MnuSave.Text = "ذخیره وضعیت"
        Me.MnuSave.ToolTipText = "CTRL + S"
        '
        'MnuLoad
        '
        Me.MnuLoad.Image = CType(resources.GetObject("MnuLoad.Image"), System.Drawing.Image)
        Me.MnuLoad.Name = "MnuLoad"
        Me.MnuLoad.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.B), System.Windows.Forms.Keys)
        Me.MnuLoad.Size = New System.Drawing.Size(102, 20)
        Me.MnuLoad.Text = "بازیابی وضعیت"
        Me.MnuLoad.ToolTipText = "CTRL + B"
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(727, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label1.Size = New System.Drawing.Size(85, 13)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "عنوان گزارش : "
        Me.Label1.Visible = False
        '
        'ViewreportTitle
        '
        Me.ViewreportTitle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ViewreportTitle.Location = New System.Drawing.Point(90, 183)
        Me.ViewreportTitle.Name = "ViewreportTitle"
        Me.ViewreportTitle.Size = New System.Drawing.Size(616, 21)
        Me.ViewreportTitle.TabIndex = 6
        Me.ViewreportTitle.Visible = False
        '
        'viewGrid
        '
        Me.viewGrid.ActiveFilterString = ""
        Me.viewGrid.Appearance.Cell.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.viewGrid.Appearance.ColumnHeaderArea.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.viewGrid.Appearance.CustomTotalCell.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.viewGrid.Appearance.DataHeaderArea.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.viewGrid.Appearance.FilterHeaderArea.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.viewGrid.Appearance.HeaderArea.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.viewGrid.Appearance.HeaderGroupLine.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.viewGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.viewGrid.Location = New System.Drawing.Point(0, 0)
        Me.viewGrid.LookAndFeel.SkinName = "Office 2010 Blue"
        Me.viewGrid.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.viewGrid.LookAndFeel.UseWindowsXPTheme = True
        Me.viewGrid.Name = "viewGrid"
        Me.viewGrid.OptionsBehavior.ApplyBestFitOnFieldDragging = True
        Me.viewGrid.OptionsBehavior.LoadingPanelDelay = 5
        Me.viewGrid.OptionsBehavior.UseAsyncMode = True
        Me.viewGrid.OptionsCustomization.AllowEdit = False
        Me.viewGrid.OptionsCustomization.CustomizationFormStyle = DevExpress.XtraPivotGrid.Customization.CustomizationFormStyle.Excel2007
        Me.viewGrid.OptionsCustomization.DeferredUpdates = True
        Me.viewGrid.OptionsData.CaseSensitive = False
        Me.viewGrid.OptionsDataField.Caption = "داده"
        Me.viewGrid.OptionsFilterPopup.ToolbarButtons = CType(63, DevExpress.XtraPivotGrid.FilterPopupToolbarButtons)
        Me.viewGrid.OptionsPrint.PrintFilterHeaders = DevExpress.Utils.DefaultBoolean.False
        Me.viewGrid.Size = New System.Drawing.Size(838, 264)
        Me.viewGrid.TabIndex = 7
        '
        'ChartControl1
        '
        Me.ChartControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ChartControl1.Legend.MaxHorizontalPercentage = 30.0R
        Me.ChartControl1.Legend.Name = "Default Legend"
        Me.ChartControl1.Location = New System.Drawing.Point(0, 0)
        Me.ChartControl1.Name = "ChartControl1"
        Me.ChartControl1.SeriesSerializable = New DevExpress.XtraCharts.Series(-1) {}
        Me.ChartControl1.SeriesTemplate.ArgumentScaleType = DevExpress.XtraCharts.ScaleType.Qualitative
        SideBySideBarSeriesLabel3.LineVisibility = DevExpress.Utils.DefaultBoolean.True
        SideBySideBarSeriesLabel3.ResolveOverlappingMode = DevExpress.XtraCharts.ResolveOverlappingMode.Default
        SideBySideBarSeriesLabel3.TextPattern = "{V:N0}"
        Me.ChartControl1.SeriesTemplate.Label = SideBySideBarSeriesLabel3
        Me.ChartControl1.Size = New System.Drawing.Size(838, 90)
        Me.ChartControl1.TabIndex = 0
        '
        'DefaultLookAndFeel1
        '
        Me.DefaultLookAndFeel1.LookAndFeel.SkinName = "Caramel"
        '
        'frmreportview
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(838, 396)
        Me.Controls.Add(Me.SplitContainerControl1)
        Me.Controls.Add(Me.txtQuery)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(193, 218)
        Me.Name = "frmreportview"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "آنالیز OLAP Pivot"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.printingSystem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        CType(Me.SplitContainerControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl2.ResumeLayout(False)
        Me.MenuStrip.ResumeLayout(False)
        Me.MenuStrip.PerformLayout()
        CType(Me.viewGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBarSeriesLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChartControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents SplitContainerControl1 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents SplitContainerControl2 As DevExpress.XtraEditors.SplitContainerControl
    Public WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ViewreportTitle As System.Windows.Forms.TextBox
    Friend WithEvents ChartControl1 As DevExpress.XtraCharts.ChartControl
    Friend WithEvents DefaultLookAndFeel1 As DevExpress.LookAndFeel.DefaultLookAndFeel
    Friend WithEvents MenuStrip As System.Windows.Forms.MenuStrip
    Friend WithEvents PrintMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintPreviewMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExportMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExpHTMLMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExpEXCEL2003MenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExpEXCEL2007MenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExpRTFMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExpTXTMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExpPDFMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExpMHTMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents chartMain As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnucharttype As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuchartchap As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StateMain As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StateSave As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StateLoad As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InsertMain As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InsertCol As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents printingSystem1 As DevExpress.XtraPrinting.PrintingSystem
    Friend WithEvents viewGrid As DevExpress.XtraPivotGrid.PivotGridControl
    Friend WithEvents TlspFileSave As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TlspDataSave As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TlspLoadFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TlspLoadData As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuSave As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuLoad As System.Windows.Forms.ToolStripMenuItem
End Class
