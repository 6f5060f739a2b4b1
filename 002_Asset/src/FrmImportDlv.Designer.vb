<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmImportDlv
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmImportDlv))
        Me.C1Ribbon1 = New C1.Win.C1Ribbon.C1Ribbon()
        Me.RibbonApplicationMenu1 = New C1.Win.C1Ribbon.RibbonApplicationMenu()
        Me.RibbonConfigToolBar1 = New C1.Win.C1Ribbon.RibbonConfigToolBar()
        Me.RibbonQat1 = New C1.Win.C1Ribbon.RibbonQat()
        Me.RibbonTab1 = New C1.Win.C1Ribbon.RibbonTab()
        Me.RibbonGroup111 = New C1.Win.C1Ribbon.RibbonGroup()
        Me.TlbOpen = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonGroup11 = New C1.Win.C1Ribbon.RibbonGroup()
        Me.TlbInvImport = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonLabel1 = New C1.Win.C1Ribbon.RibbonLabel()
        Me.RibbonLabel11 = New C1.Win.C1Ribbon.RibbonLabel()
        Me.RibbonSeparator1 = New C1.Win.C1Ribbon.RibbonSeparator()
        Me.InvFromDate = New Global.Asset.ControlHostDemo.userControlHost()
        Me.InvToDate = New Global.Asset.ControlHostDemo.userControlHost()
        Me.RibbonGroup112 = New C1.Win.C1Ribbon.RibbonGroup()
        Me.TlbValid = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonGroup12 = New C1.Win.C1Ribbon.RibbonGroup()
        Me.TlbImport = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonGroup1 = New C1.Win.C1Ribbon.RibbonGroup()
        Me.TlbErrorCheck = New C1.Win.C1Ribbon.RibbonCheckBox()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.FlxScr = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.FlxDst = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.OpenFileDialogExcel = New System.Windows.Forms.OpenFileDialog()
        Me._errorProvider = New System.Windows.Forms.ErrorProvider(Me.components)
        CType(Me.C1Ribbon1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.FlxScr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FlxDst, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._errorProvider, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'C1Ribbon1
        '
        Me.C1Ribbon1.ApplicationMenuHolder = Me.RibbonApplicationMenu1
        Me.C1Ribbon1.ConfigToolBarHolder = Me.RibbonConfigToolBar1
        Me.C1Ribbon1.Location = New System.Drawing.Point(0, 0)
        Me.C1Ribbon1.Name = "C1Ribbon1"
        Me.C1Ribbon1.QatHolder = Me.RibbonQat1
        Me.C1Ribbon1.Size = New System.Drawing.Size(784, 153)
        Me.C1Ribbon1.Tabs.Add(Me.RibbonTab1)
        Me.C1Ribbon1.VisualStyle = C1.Win.C1Ribbon.VisualStyle.Office2010Silver
        '
        'RibbonApplicationMenu1
        '
        Me.RibbonApplicationMenu1.Name = "RibbonApplicationMenu1"
        '
        'RibbonConfigToolBar1
        '
        Me.RibbonConfigToolBar1.Name = "RibbonConfigToolBar1"
        '
        'RibbonQat1
        '
        Me.RibbonQat1.Name = "RibbonQat1"
        '
        'RibbonTab1
        '
        Me.RibbonTab1.Groups.Add(Me.RibbonGroup111)
        Me.RibbonTab1.Groups.Add(Me.RibbonGroup11)
        Me.RibbonTab1.Groups.Add(Me.RibbonGroup112)
        Me.RibbonTab1.Groups.Add(Me.RibbonGroup12)
        Me.RibbonTab1.Groups.Add(Me.RibbonGroup1)
        Me.RibbonTab1.Name = "RibbonTab1"
        Me.RibbonTab1.Text = "اصلی"
        '
        'RibbonGroup111
        '
        Me.RibbonGroup111.Items.Add(Me.TlbOpen)
        Me.RibbonGroup111.Name = "RibbonGroup111"
        Me.RibbonGroup111.Text = "خواندن"
        '
        'TlbOpen
        '
        Me.TlbOpen.LargeImage = CType(resources.GetObject("TlbOpen.LargeImage"), System.Drawing.Image)
        Me.TlbOpen.Name = "TlbOpen"
        Me.TlbOpen.SmallImage = CType(resources.GetObject("TlbOpen.SmallImage"), System.Drawing.Image)
        Me.TlbOpen.Text = "بارگذاری اولیه"
        '
        'RibbonGroup11
        '
        Me.RibbonGroup11.Items.Add(Me.TlbInvImport)
        Me.RibbonGroup11.Items.Add(Me.RibbonLabel1)
        Me.RibbonGroup11.Items.Add(Me.RibbonLabel11)
        Me.RibbonGroup11.Items.Add(Me.RibbonSeparator1)
        Me.RibbonGroup11.Items.Add(Me.InvFromDate)
        Me.RibbonGroup11.Items.Add(Me.InvToDate)
        Me.RibbonGroup11.Name = "RibbonGroup11"
        Me.RibbonGroup11.Text = "انبار"
        '
        'TlbInvImport
        '
        Me.TlbInvImport.LargeImage = CType(resources.GetObject("TlbInvImport.LargeImage"), System.Drawing.Image)
        Me.TlbInvImport.Name = "TlbInvImport"
        Me.TlbInvImport.SmallImage = CType(resources.GetObject("TlbInvImport.SmallImage"), System.Drawing.Image)
        Me.TlbInvImport.Text = "دریافت از انبار"
        '
        'RibbonLabel1
        '
        Me.RibbonLabel1.Name = "RibbonLabel1"
        Me.RibbonLabel1.Text = "از تاریخ:"
        '
        'RibbonLabel11
        '
        Me.RibbonLabel11.Name = "RibbonLabel11"
        Me.RibbonLabel11.Text = "تا تاریخ:"
        '
        'RibbonSeparator1
        '
        Me.RibbonSeparator1.Name = "RibbonSeparator1"
        '
        'InvFromDate
        '
        Me.InvFromDate.BackColor = System.Drawing.SystemColors.Window
        Me.InvFromDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.InvFromDate.ForeColor = System.Drawing.SystemColors.WindowText
        Me.InvFromDate.Name = "InvFromDate"
        '
        'InvToDate
        '
        Me.InvToDate.BackColor = System.Drawing.SystemColors.Window
        Me.InvToDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.InvToDate.ForeColor = System.Drawing.SystemColors.WindowText
        Me.InvToDate.Name = "InvToDate"
        '
        'RibbonGroup112
        '
        Me.RibbonGroup112.Items.Add(Me.TlbValid)
        Me.RibbonGroup112.Name = "RibbonGroup112"
        Me.RibbonGroup112.Text = "خواندن"
        '
        'TlbValid
        '
        Me.TlbValid.LargeImage = CType(resources.GetObject("TlbValid.LargeImage"), System.Drawing.Image)
        Me.TlbValid.Name = "TlbValid"
        Me.TlbValid.SmallImage = CType(resources.GetObject("TlbValid.SmallImage"), System.Drawing.Image)
        Me.TlbValid.Text = "انتقال به مقصد"
        '
        'RibbonGroup12
        '
        Me.RibbonGroup12.Items.Add(Me.TlbImport)
        Me.RibbonGroup12.Name = "RibbonGroup12"
        Me.RibbonGroup12.Text = "انتفال"
        '
        'TlbImport
        '
        Me.TlbImport.LargeImage = CType(resources.GetObject("TlbImport.LargeImage"), System.Drawing.Image)
        Me.TlbImport.Name = "TlbImport"
        Me.TlbImport.SmallImage = CType(resources.GetObject("TlbImport.SmallImage"), System.Drawing.Image)
        Me.TlbImport.Text = "ایرادیابی و انتقال به بانک اطلاعاتی"
        '
        'RibbonGroup1
        '
        Me.RibbonGroup1.Items.Add(Me.TlbErrorCheck)
        Me.RibbonGroup1.Name = "RibbonGroup1"
        Me.RibbonGroup1.Text = "انتفال"
        '
        'TlbErrorCheck
        '
        Me.TlbErrorCheck.Name = "TlbErrorCheck"
        Me.TlbErrorCheck.Text = "نمایش خطا اطلاعات"
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 153)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.FlxScr)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.FlxDst)
        Me.SplitContainer1.Size = New System.Drawing.Size(784, 400)
        Me.SplitContainer1.SplitterDistance = 378
        Me.SplitContainer1.TabIndex = 1
        '
        'FlxScr
        '
        Me.FlxScr.AllowAddNew = True
        Me.FlxScr.AllowDelete = True
        Me.FlxScr.AllowFiltering = True
        Me.FlxScr.AutoResize = True
        Me.FlxScr.AutoSearch = C1.Win.C1FlexGrid.AutoSearchEnum.FromTop
        Me.FlxScr.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.XpThemes
        Me.FlxScr.ClipboardCopyMode = C1.Win.C1FlexGrid.ClipboardCopyModeEnum.DataAndRowHeaders
        Me.FlxScr.Cols = 11
        Me.FlxScr.ColumnInfo = "11,1,0,0,0,100,Columns:0{Name:""RowId"";}" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.FlxScr.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlxScr.FixedRows = 0
        Me.FlxScr.GridColorFixed = System.Drawing.SystemColors.ControlDark
        Me.FlxScr.Location = New System.Drawing.Point(0, 0)
        Me.FlxScr.Name = "FlxScr"
        Me.FlxScr.NodeClosedPicture = Nothing
        Me.FlxScr.NodeOpenPicture = Nothing
        Me.FlxScr.OutlineCol = -1
        Me.FlxScr.RowHeightMax = 20
        Me.FlxScr.RowHeightMin = 20
        Me.FlxScr.Rows = 1
        Me.FlxScr.SelectionMode = C1.Win.C1FlexGrid.Classic.SelModeSettings.flexSelectionListBox
        Me.FlxScr.ShowSortPosition = C1.Win.C1FlexGrid.ShowSortPositionEnum.None
        Me.FlxScr.Size = New System.Drawing.Size(378, 400)
        Me.FlxScr.StyleInfo = resources.GetString("FlxScr.StyleInfo")
        Me.FlxScr.TabIndex = 41
        Me.FlxScr.TreeColor = System.Drawing.Color.DarkGray
        Me.FlxScr.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2010Silver
        '
        'FlxDst
        '
        Me.FlxDst.AllowDelete = True
        Me.FlxDst.AllowFiltering = True
        Me.FlxDst.AutoResize = True
        Me.FlxDst.AutoSearch = C1.Win.C1FlexGrid.AutoSearchEnum.FromTop
        Me.FlxDst.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.XpThemes
        Me.FlxDst.CausesValidation = False
        Me.FlxDst.ClipboardCopyMode = C1.Win.C1FlexGrid.ClipboardCopyModeEnum.DataAndRowHeaders
        Me.FlxDst.ColumnInfo = resources.GetString("FlxDst.ColumnInfo")
        Me.FlxDst.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlxDst.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._errorProvider.SetIconAlignment(Me.FlxDst, System.Windows.Forms.ErrorIconAlignment.TopLeft)
        Me.FlxDst.Location = New System.Drawing.Point(0, 0)
        Me.FlxDst.Name = "FlxDst"
        Me.FlxDst.Rows.Count = 1
        Me.FlxDst.Rows.DefaultSize = 20
        Me.FlxDst.ShowSortPosition = C1.Win.C1FlexGrid.ShowSortPositionEnum.None
        Me.FlxDst.Size = New System.Drawing.Size(402, 400)
        Me.FlxDst.StyleInfo = resources.GetString("FlxDst.StyleInfo")
        Me.FlxDst.TabIndex = 41
        Me.FlxDst.UseCompatibleTextRendering = False
        Me.FlxDst.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2010Silver
        '
        'OpenFileDialogExcel
        '
        Me.OpenFileDialogExcel.DefaultExt = "xlsx"
        Me.OpenFileDialogExcel.Filter = "Excel|*.Xls|Excel 2007|*.Xlsx"
        Me.OpenFileDialogExcel.Title = "تعیین مسیر فایل اکسل"
        '
        '_errorProvider
        '
        Me._errorProvider.ContainerControl = Me
        '
        'FrmImportDlv
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 553)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.C1Ribbon1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Name = "FrmImportDlv"
        Me.Text = "مصرف از انبار"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.C1Ribbon1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.FlxScr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FlxDst, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._errorProvider, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents C1Ribbon1 As C1.Win.C1Ribbon.C1Ribbon
    Friend WithEvents RibbonApplicationMenu1 As C1.Win.C1Ribbon.RibbonApplicationMenu
    Friend WithEvents RibbonConfigToolBar1 As C1.Win.C1Ribbon.RibbonConfigToolBar
    Friend WithEvents RibbonQat1 As C1.Win.C1Ribbon.RibbonQat
    Friend WithEvents RibbonTab1 As C1.Win.C1Ribbon.RibbonTab
    Friend WithEvents RibbonGroup11 As C1.Win.C1Ribbon.RibbonGroup
    Friend WithEvents TlbValid As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents RibbonGroup1 As C1.Win.C1Ribbon.RibbonGroup
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents FlxScr As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
    Friend WithEvents FlxDst As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents RibbonGroup111 As C1.Win.C1Ribbon.RibbonGroup
    Friend WithEvents TlbOpen As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents OpenFileDialogExcel As System.Windows.Forms.OpenFileDialog
    Friend WithEvents RibbonGroup12 As C1.Win.C1Ribbon.RibbonGroup
    Friend WithEvents TlbImport As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents TlbErrorCheck As C1.Win.C1Ribbon.RibbonCheckBox
    Private WithEvents _errorProvider As ErrorProvider
    Friend WithEvents RibbonGroup112 As C1.Win.C1Ribbon.RibbonGroup
    Friend WithEvents TlbInvImport As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents RibbonLabel1 As C1.Win.C1Ribbon.RibbonLabel
    Friend WithEvents RibbonLabel11 As C1.Win.C1Ribbon.RibbonLabel
    Friend InvFromDate As Global.Asset.ControlHostDemo.userControlHost
    Friend InvToDate As Global.Asset.ControlHostDemo.userControlHost
    Friend WithEvents RibbonSeparator1 As C1.Win.C1Ribbon.RibbonSeparator
End Class
