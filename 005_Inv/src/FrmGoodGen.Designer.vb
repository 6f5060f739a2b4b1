<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmGoodGen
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmGoodGen))
        Me.SplitMain = New System.Windows.Forms.SplitContainer()
        Me.SplitSecound = New System.Windows.Forms.SplitContainer()
        Me.GridGood = New DevExpress.XtraGrid.GridControl()
        Me.VGood = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.CmdListSave = New System.Windows.Forms.Button()
        Me.CmdLoadExcel = New System.Windows.Forms.Button()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.ChkGoodCodeSys = New System.Windows.Forms.CheckBox()
        Me.ChkHeader = New System.Windows.Forms.CheckBox()
        Me.CmdAnalyze = New System.Windows.Forms.Button()
        Me.ExpExcel = New System.Windows.Forms.Button()
        Me.cmdExit = New System.Windows.Forms.Button()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.CmdNewGoodCode = New System.Windows.Forms.Button()
        Me.Frame3 = New DevExpress.XtraEditors.GroupControl()
        Me.txtBarCode = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.chkMaliat = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.BatchFlg = New System.Windows.Forms.CheckBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me._dcmCountunit_2 = New System.Windows.Forms.ComboBox()
        Me._dcmCountunit_1 = New System.Windows.Forms.ComboBox()
        Me.Ratio = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.GoodName = New System.Windows.Forms.TextBox()
        Me.cmbCatCode = New System.Windows.Forms.ComboBox()
        Me.GoodCode = New Telerik.WinControls.UI.RadAutoCompleteBox()
        Me.CatCode = New System.Windows.Forms.TextBox()
        Me.GrpName = New System.Windows.Forms.TextBox()
        Me.GrpCode = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me._SpecDesc_1 = New System.Windows.Forms.Label()
        Me._SpecDesc_2 = New System.Windows.Forms.Label()
        Me._SpecDesc_3 = New System.Windows.Forms.Label()
        Me._SpecDesc_4 = New System.Windows.Forms.Label()
        Me._SpecDesc_5 = New System.Windows.Forms.Label()
        Me._SpecDesc_7 = New System.Windows.Forms.Label()
        Me._SpecDesc_9 = New System.Windows.Forms.Label()
        Me._SpecDesc_11 = New System.Windows.Forms.Label()
        Me._SpecDesc_13 = New System.Windows.Forms.Label()
        Me._SpecDesc_15 = New System.Windows.Forms.Label()
        Me._dcmSpec_15 = New DevExpress.XtraEditors.CheckedComboBoxEdit()
        Me._dcmSpec_14 = New DevExpress.XtraEditors.CheckedComboBoxEdit()
        Me._dcmSpec_13 = New DevExpress.XtraEditors.CheckedComboBoxEdit()
        Me._dcmSpec_12 = New DevExpress.XtraEditors.CheckedComboBoxEdit()
        Me._dcmSpec_11 = New DevExpress.XtraEditors.CheckedComboBoxEdit()
        Me._dcmSpec_10 = New DevExpress.XtraEditors.CheckedComboBoxEdit()
        Me._dcmSpec_9 = New DevExpress.XtraEditors.CheckedComboBoxEdit()
        Me._dcmSpec_8 = New DevExpress.XtraEditors.CheckedComboBoxEdit()
        Me._dcmSpec_7 = New DevExpress.XtraEditors.CheckedComboBoxEdit()
        Me._dcmSpec_6 = New DevExpress.XtraEditors.CheckedComboBoxEdit()
        Me._dcmSpec_5 = New DevExpress.XtraEditors.CheckedComboBoxEdit()
        Me._dcmSpec_4 = New DevExpress.XtraEditors.CheckedComboBoxEdit()
        Me._dcmSpec_3 = New DevExpress.XtraEditors.CheckedComboBoxEdit()
        Me._dcmSpec_2 = New DevExpress.XtraEditors.CheckedComboBoxEdit()
        Me._dcmSpec_1 = New DevExpress.XtraEditors.CheckedComboBoxEdit()
        Me._SpecDesc_6 = New System.Windows.Forms.Label()
        Me._SpecDesc_8 = New System.Windows.Forms.Label()
        Me._SpecDesc_10 = New System.Windows.Forms.Label()
        Me._SpecDesc_12 = New System.Windows.Forms.Label()
        Me._SpecDesc_14 = New System.Windows.Forms.Label()
        Me.SpecDesc = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.adcGoodCat = New System.Windows.Forms.BindingSource(Me.components)
        Me.OpenFileDialogExcel = New System.Windows.Forms.OpenFileDialog()
        CType(Me.SplitMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitMain.Panel1.SuspendLayout()
        Me.SplitMain.Panel2.SuspendLayout()
        Me.SplitMain.SuspendLayout()
        CType(Me.SplitSecound, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitSecound.Panel1.SuspendLayout()
        Me.SplitSecound.Panel2.SuspendLayout()
        Me.SplitSecound.SuspendLayout()
        CType(Me.GridGood, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.VGood, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        CType(Me.Frame3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame3.SuspendLayout()
        CType(Me.GoodCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._dcmSpec_15.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._dcmSpec_14.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._dcmSpec_13.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._dcmSpec_12.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._dcmSpec_11.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._dcmSpec_10.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._dcmSpec_9.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._dcmSpec_8.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._dcmSpec_7.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._dcmSpec_6.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._dcmSpec_5.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._dcmSpec_4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._dcmSpec_3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._dcmSpec_2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._dcmSpec_1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpecDesc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.adcGoodCat, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SplitMain
        '
        Me.SplitMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitMain.Location = New System.Drawing.Point(0, 0)
        Me.SplitMain.Name = "SplitMain"
        '
        'SplitMain.Panel1
        '
        Me.SplitMain.Panel1.Controls.Add(Me.SplitSecound)
        Me.SplitMain.Panel1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        '
        'SplitMain.Panel2
        '
        Me.SplitMain.Panel2.Controls.Add(Me.CmdNewGoodCode)
        Me.SplitMain.Panel2.Controls.Add(Me.Frame3)
        Me.SplitMain.Panel2.Controls.Add(Me._SpecDesc_1)
        Me.SplitMain.Panel2.Controls.Add(Me._SpecDesc_2)
        Me.SplitMain.Panel2.Controls.Add(Me._SpecDesc_3)
        Me.SplitMain.Panel2.Controls.Add(Me._SpecDesc_4)
        Me.SplitMain.Panel2.Controls.Add(Me._SpecDesc_5)
        Me.SplitMain.Panel2.Controls.Add(Me._SpecDesc_7)
        Me.SplitMain.Panel2.Controls.Add(Me._SpecDesc_9)
        Me.SplitMain.Panel2.Controls.Add(Me._SpecDesc_11)
        Me.SplitMain.Panel2.Controls.Add(Me._SpecDesc_13)
        Me.SplitMain.Panel2.Controls.Add(Me._SpecDesc_15)
        Me.SplitMain.Panel2.Controls.Add(Me._dcmSpec_15)
        Me.SplitMain.Panel2.Controls.Add(Me._dcmSpec_14)
        Me.SplitMain.Panel2.Controls.Add(Me._dcmSpec_13)
        Me.SplitMain.Panel2.Controls.Add(Me._dcmSpec_12)
        Me.SplitMain.Panel2.Controls.Add(Me._dcmSpec_11)
        Me.SplitMain.Panel2.Controls.Add(Me._dcmSpec_10)
        Me.SplitMain.Panel2.Controls.Add(Me._dcmSpec_9)
        Me.SplitMain.Panel2.Controls.Add(Me._dcmSpec_8)
        Me.SplitMain.Panel2.Controls.Add(Me._dcmSpec_7)
        Me.SplitMain.Panel2.Controls.Add(Me._dcmSpec_6)
        Me.SplitMain.Panel2.Controls.Add(Me._dcmSpec_5)
        Me.SplitMain.Panel2.Controls.Add(Me._dcmSpec_4)
        Me.SplitMain.Panel2.Controls.Add(Me._dcmSpec_3)
        Me.SplitMain.Panel2.Controls.Add(Me._dcmSpec_2)
        Me.SplitMain.Panel2.Controls.Add(Me._dcmSpec_1)
        Me.SplitMain.Panel2.Controls.Add(Me._SpecDesc_6)
        Me.SplitMain.Panel2.Controls.Add(Me._SpecDesc_8)
        Me.SplitMain.Panel2.Controls.Add(Me._SpecDesc_10)
        Me.SplitMain.Panel2.Controls.Add(Me._SpecDesc_12)
        Me.SplitMain.Panel2.Controls.Add(Me._SpecDesc_14)
        Me.SplitMain.Panel2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.SplitMain.Size = New System.Drawing.Size(1297, 596)
        Me.SplitMain.SplitterDistance = 609
        Me.SplitMain.TabIndex = 0
        '
        'SplitSecound
        '
        Me.SplitSecound.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitSecound.Location = New System.Drawing.Point(0, 0)
        Me.SplitSecound.Name = "SplitSecound"
        Me.SplitSecound.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitSecound.Panel1
        '
        Me.SplitSecound.Panel1.Controls.Add(Me.GridGood)
        Me.SplitSecound.Panel1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        '
        'SplitSecound.Panel2
        '
        Me.SplitSecound.Panel2.Controls.Add(Me.GroupBox3)
        Me.SplitSecound.Panel2.Controls.Add(Me.CmdAnalyze)
        Me.SplitSecound.Panel2.Controls.Add(Me.ExpExcel)
        Me.SplitSecound.Panel2.Controls.Add(Me.cmdExit)
        Me.SplitSecound.Panel2.Controls.Add(Me.cmdSave)
        Me.SplitSecound.Panel2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.SplitSecound.Size = New System.Drawing.Size(609, 596)
        Me.SplitSecound.SplitterDistance = 484
        Me.SplitSecound.TabIndex = 0
        '
        'GridGood
        '
        Me.GridGood.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridGood.EmbeddedNavigator.Buttons.Append.Enabled = False
        Me.GridGood.EmbeddedNavigator.Buttons.Append.Visible = False
        Me.GridGood.EmbeddedNavigator.Buttons.CancelEdit.Enabled = False
        Me.GridGood.EmbeddedNavigator.Buttons.CancelEdit.Visible = False
        Me.GridGood.EmbeddedNavigator.Buttons.Edit.Enabled = False
        Me.GridGood.EmbeddedNavigator.Buttons.Edit.Visible = False
        Me.GridGood.EmbeddedNavigator.Buttons.EndEdit.Enabled = False
        Me.GridGood.EmbeddedNavigator.Buttons.EndEdit.Visible = False
        Me.GridGood.EmbeddedNavigator.Buttons.Remove.Visible = False
        Me.GridGood.EmbeddedNavigator.Margin = New System.Windows.Forms.Padding(6, 7, 6, 7)
        Me.GridGood.EmbeddedNavigator.TextStringFormat = "رکورد {0} از {1}"
        Me.GridGood.Location = New System.Drawing.Point(0, 0)
        Me.GridGood.MainView = Me.VGood
        Me.GridGood.Margin = New System.Windows.Forms.Padding(6, 7, 6, 7)
        Me.GridGood.Name = "GridGood"
        Me.GridGood.Size = New System.Drawing.Size(609, 484)
        Me.GridGood.TabIndex = 2
        Me.GridGood.UseEmbeddedNavigator = True
        Me.GridGood.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.VGood})
        '
        'VGood
        '
        Me.VGood.GridControl = Me.GridGood
        Me.VGood.Name = "VGood"
        Me.VGood.OptionsFind.AlwaysVisible = True
        Me.VGood.OptionsView.ShowGroupPanel = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label47)
        Me.GroupBox3.Controls.Add(Me.CmdListSave)
        Me.GroupBox3.Controls.Add(Me.CmdLoadExcel)
        Me.GroupBox3.Controls.Add(Me.Label40)
        Me.GroupBox3.Controls.Add(Me.ChkGoodCodeSys)
        Me.GroupBox3.Controls.Add(Me.ChkHeader)
        Me.GroupBox3.Location = New System.Drawing.Point(144, 45)
        Me.GroupBox3.Margin = New System.Windows.Forms.Padding(2, 1, 2, 1)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Padding = New System.Windows.Forms.Padding(2, 1, 2, 1)
        Me.GroupBox3.Size = New System.Drawing.Size(465, 52)
        Me.GroupBox3.TabIndex = 137
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "تنظیمات بارگذاری"
        '
        'Label47
        '
        Me.Label47.BackColor = System.Drawing.Color.Transparent
        Me.Label47.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label47.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label47.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label47.Location = New System.Drawing.Point(249, 31)
        Me.Label47.Name = "Label47"
        Me.Label47.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label47.Size = New System.Drawing.Size(99, 16)
        Me.Label47.TabIndex = 134
        Me.Label47.Text = "اختصاص کد سیستمی"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CmdListSave
        '
        Me.CmdListSave.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.CmdListSave.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdListSave.Enabled = False
        Me.CmdListSave.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CmdListSave.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdListSave.Image = CType(resources.GetObject("CmdListSave.Image"), System.Drawing.Image)
        Me.CmdListSave.Location = New System.Drawing.Point(34, 18)
        Me.CmdListSave.Name = "CmdListSave"
        Me.CmdListSave.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdListSave.Size = New System.Drawing.Size(70, 29)
        Me.CmdListSave.TabIndex = 23
        Me.CmdListSave.Text = "ثبت "
        Me.CmdListSave.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.CmdListSave.UseVisualStyleBackColor = False
        '
        'CmdLoadExcel
        '
        Me.CmdLoadExcel.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.CmdLoadExcel.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdLoadExcel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdLoadExcel.Image = CType(resources.GetObject("CmdLoadExcel.Image"), System.Drawing.Image)
        Me.CmdLoadExcel.Location = New System.Drawing.Point(111, 17)
        Me.CmdLoadExcel.Name = "CmdLoadExcel"
        Me.CmdLoadExcel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdLoadExcel.Size = New System.Drawing.Size(70, 29)
        Me.CmdLoadExcel.TabIndex = 24
        Me.CmdLoadExcel.Text = "بارگذاری"
        Me.CmdLoadExcel.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.CmdLoadExcel.UseVisualStyleBackColor = False
        '
        'Label40
        '
        Me.Label40.BackColor = System.Drawing.Color.Transparent
        Me.Label40.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label40.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label40.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label40.Location = New System.Drawing.Point(193, 8)
        Me.Label40.Name = "Label40"
        Me.Label40.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label40.Size = New System.Drawing.Size(156, 20)
        Me.Label40.TabIndex = 132
        Me.Label40.Text = "سطر اول اکسل نام ستون ها"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ChkGoodCodeSys
        '
        Me.ChkGoodCodeSys.BackColor = System.Drawing.SystemColors.Control
        Me.ChkGoodCodeSys.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkGoodCodeSys.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChkGoodCodeSys.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkGoodCodeSys.Location = New System.Drawing.Point(355, 32)
        Me.ChkGoodCodeSys.Name = "ChkGoodCodeSys"
        Me.ChkGoodCodeSys.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkGoodCodeSys.Size = New System.Drawing.Size(17, 17)
        Me.ChkGoodCodeSys.TabIndex = 135
        Me.ChkGoodCodeSys.UseVisualStyleBackColor = False
        '
        'ChkHeader
        '
        Me.ChkHeader.BackColor = System.Drawing.SystemColors.Control
        Me.ChkHeader.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkHeader.Checked = True
        Me.ChkHeader.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkHeader.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChkHeader.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkHeader.Location = New System.Drawing.Point(355, 11)
        Me.ChkHeader.Name = "ChkHeader"
        Me.ChkHeader.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkHeader.Size = New System.Drawing.Size(17, 17)
        Me.ChkHeader.TabIndex = 133
        Me.ChkHeader.UseVisualStyleBackColor = False
        '
        'CmdAnalyze
        '
        Me.CmdAnalyze.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.CmdAnalyze.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdAnalyze.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CmdAnalyze.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdAnalyze.Image = CType(resources.GetObject("CmdAnalyze.Image"), System.Drawing.Image)
        Me.CmdAnalyze.Location = New System.Drawing.Point(117, 6)
        Me.CmdAnalyze.Name = "CmdAnalyze"
        Me.CmdAnalyze.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdAnalyze.Size = New System.Drawing.Size(96, 35)
        Me.CmdAnalyze.TabIndex = 29
        Me.CmdAnalyze.Text = "آنالیز"
        Me.CmdAnalyze.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.CmdAnalyze.UseVisualStyleBackColor = False
        '
        'ExpExcel
        '
        Me.ExpExcel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ExpExcel.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.ExpExcel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ExpExcel.Image = CType(resources.GetObject("ExpExcel.Image"), System.Drawing.Image)
        Me.ExpExcel.Location = New System.Drawing.Point(399, 6)
        Me.ExpExcel.Name = "ExpExcel"
        Me.ExpExcel.Size = New System.Drawing.Size(96, 35)
        Me.ExpExcel.TabIndex = 28
        Me.ExpExcel.Text = "اکسل"
        Me.ExpExcel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ExpExcel.UseVisualStyleBackColor = False
        '
        'cmdExit
        '
        Me.cmdExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdExit.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.cmdExit.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdExit.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdExit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdExit.Image = CType(resources.GetObject("cmdExit.Image"), System.Drawing.Image)
        Me.cmdExit.Location = New System.Drawing.Point(501, 6)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdExit.Size = New System.Drawing.Size(96, 35)
        Me.cmdExit.TabIndex = 27
        Me.cmdExit.Text = "خروج"
        Me.cmdExit.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.cmdExit.UseVisualStyleBackColor = False
        '
        'cmdSave
        '
        Me.cmdSave.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.cmdSave.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSave.Enabled = False
        Me.cmdSave.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdSave.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSave.Image = CType(resources.GetObject("cmdSave.Image"), System.Drawing.Image)
        Me.cmdSave.Location = New System.Drawing.Point(15, 6)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSave.Size = New System.Drawing.Size(96, 35)
        Me.cmdSave.TabIndex = 23
        Me.cmdSave.Text = "ثبت "
        Me.cmdSave.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.cmdSave.UseVisualStyleBackColor = False
        Me.cmdSave.Visible = False
        '
        'CmdNewGoodCode
        '
        Me.CmdNewGoodCode.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.CmdNewGoodCode.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdNewGoodCode.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CmdNewGoodCode.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdNewGoodCode.Image = CType(resources.GetObject("CmdNewGoodCode.Image"), System.Drawing.Image)
        Me.CmdNewGoodCode.Location = New System.Drawing.Point(560, 543)
        Me.CmdNewGoodCode.Name = "CmdNewGoodCode"
        Me.CmdNewGoodCode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdNewGoodCode.Size = New System.Drawing.Size(96, 35)
        Me.CmdNewGoodCode.TabIndex = 155
        Me.CmdNewGoodCode.Text = "تولید کدها"
        Me.CmdNewGoodCode.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.CmdNewGoodCode.UseVisualStyleBackColor = False
        '
        'Frame3
        '
        Me.Frame3.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.Frame3.Appearance.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.Appearance.Options.UseBackColor = True
        Me.Frame3.Appearance.Options.UseForeColor = True
        Me.Frame3.Controls.Add(Me.txtBarCode)
        Me.Frame3.Controls.Add(Me.Label5)
        Me.Frame3.Controls.Add(Me.chkMaliat)
        Me.Frame3.Controls.Add(Me.Label3)
        Me.Frame3.Controls.Add(Me.BatchFlg)
        Me.Frame3.Controls.Add(Me.Label30)
        Me.Frame3.Controls.Add(Me._dcmCountunit_2)
        Me.Frame3.Controls.Add(Me._dcmCountunit_1)
        Me.Frame3.Controls.Add(Me.Ratio)
        Me.Frame3.Controls.Add(Me.Label4)
        Me.Frame3.Controls.Add(Me.Label7)
        Me.Frame3.Controls.Add(Me.Label13)
        Me.Frame3.Controls.Add(Me.GoodName)
        Me.Frame3.Controls.Add(Me.cmbCatCode)
        Me.Frame3.Controls.Add(Me.GoodCode)
        Me.Frame3.Controls.Add(Me.CatCode)
        Me.Frame3.Controls.Add(Me.GrpName)
        Me.Frame3.Controls.Add(Me.GrpCode)
        Me.Frame3.Controls.Add(Me.Label6)
        Me.Frame3.Controls.Add(Me.Label1)
        Me.Frame3.Controls.Add(Me.Label2)
        Me.Frame3.Controls.Add(Me.Label23)
        Me.Frame3.Location = New System.Drawing.Point(23, 7)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Frame3.ShowCaption = False
        Me.Frame3.Size = New System.Drawing.Size(638, 170)
        Me.Frame3.TabIndex = 154
        '
        'txtBarCode
        '
        Me.txtBarCode.AcceptsReturn = True
        Me.txtBarCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBarCode.Location = New System.Drawing.Point(22, 123)
        Me.txtBarCode.Name = "txtBarCode"
        Me.txtBarCode.Size = New System.Drawing.Size(479, 21)
        Me.txtBarCode.TabIndex = 138
        Me.txtBarCode.Text = "11111111111111"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(513, 128)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(28, 13)
        Me.Label5.TabIndex = 137
        Me.Label5.Text = "بارکد"
        '
        'chkMaliat
        '
        Me.chkMaliat.BackColor = System.Drawing.SystemColors.Control
        Me.chkMaliat.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkMaliat.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkMaliat.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMaliat.Location = New System.Drawing.Point(94, 93)
        Me.chkMaliat.Name = "chkMaliat"
        Me.chkMaliat.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkMaliat.Size = New System.Drawing.Size(23, 17)
        Me.chkMaliat.TabIndex = 135
        Me.chkMaliat.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(123, 92)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(99, 17)
        Me.Label3.TabIndex = 134
        Me.Label3.Text = "مالیات ارزش افزوده"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BatchFlg
        '
        Me.BatchFlg.BackColor = System.Drawing.SystemColors.Control
        Me.BatchFlg.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BatchFlg.Cursor = System.Windows.Forms.Cursors.Default
        Me.BatchFlg.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BatchFlg.Location = New System.Drawing.Point(21, 92)
        Me.BatchFlg.Name = "BatchFlg"
        Me.BatchFlg.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.BatchFlg.Size = New System.Drawing.Size(23, 17)
        Me.BatchFlg.TabIndex = 133
        Me.BatchFlg.UseVisualStyleBackColor = False
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.Color.Transparent
        Me.Label30.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label30.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label30.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label30.Location = New System.Drawing.Point(0, 91)
        Me.Label30.Name = "Label30"
        Me.Label30.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label30.Size = New System.Drawing.Size(77, 17)
        Me.Label30.TabIndex = 132
        Me.Label30.Text = "فعال"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        '_dcmCountunit_2
        '
        Me._dcmCountunit_2.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me._dcmCountunit_2.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me._dcmCountunit_2.FormattingEnabled = True
        Me._dcmCountunit_2.Location = New System.Drawing.Point(228, 90)
        Me._dcmCountunit_2.Name = "_dcmCountunit_2"
        Me._dcmCountunit_2.Size = New System.Drawing.Size(273, 21)
        Me._dcmCountunit_2.TabIndex = 128
        '
        '_dcmCountunit_1
        '
        Me._dcmCountunit_1.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me._dcmCountunit_1.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me._dcmCountunit_1.FormattingEnabled = True
        Me._dcmCountunit_1.Location = New System.Drawing.Point(228, 62)
        Me._dcmCountunit_1.Name = "_dcmCountunit_1"
        Me._dcmCountunit_1.Size = New System.Drawing.Size(273, 21)
        Me._dcmCountunit_1.TabIndex = 126
        '
        'Ratio
        '
        Me.Ratio.AcceptsReturn = True
        Me.Ratio.BackColor = System.Drawing.SystemColors.Window
        Me.Ratio.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Ratio.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ratio.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Ratio.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ratio.Location = New System.Drawing.Point(21, 63)
        Me.Ratio.MaxLength = 13
        Me.Ratio.Name = "Ratio"
        Me.Ratio.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ratio.Size = New System.Drawing.Size(85, 20)
        Me.Ratio.TabIndex = 127
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(513, 65)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(87, 13)
        Me.Label4.TabIndex = 131
        Me.Label4.Text = "واحد شمارش اول"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(513, 90)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(89, 13)
        Me.Label7.TabIndex = 130
        Me.Label7.Text = "واحد شمارش دوم"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(112, 65)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(110, 13)
        Me.Label13.TabIndex = 129
        Me.Label13.Text = "نسبت واحد دوم به اول"
        '
        'GoodName
        '
        Me.GoodName.AcceptsReturn = True
        Me.GoodName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.GoodName.Location = New System.Drawing.Point(22, 35)
        Me.GoodName.Name = "GoodName"
        Me.GoodName.Size = New System.Drawing.Size(298, 21)
        Me.GoodName.TabIndex = 4
        '
        'cmbCatCode
        '
        Me.cmbCatCode.DisplayMember = "CatName"
        Me.cmbCatCode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCatCode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmbCatCode.FormattingEnabled = True
        Me.cmbCatCode.Location = New System.Drawing.Point(384, 10)
        Me.cmbCatCode.Name = "cmbCatCode"
        Me.cmbCatCode.Size = New System.Drawing.Size(147, 21)
        Me.cmbCatCode.TabIndex = 125
        Me.cmbCatCode.ValueMember = "CatCode"
        '
        'GoodCode
        '
        Me.GoodCode.AcceptsReturn = True
        Me.GoodCode.AcceptsTab = True
        Me.GoodCode.AutoCompleteDisplayMember = "GoodCode"
        Me.GoodCode.AutoCompleteValueMember = "GoodCode"
        Me.GoodCode.AutoScroll = True
        Me.GoodCode.BackColor = System.Drawing.SystemColors.Window
        Me.GoodCode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.GoodCode.Delimiter = Global.Microsoft.VisualBasic.ChrW(0)
        Me.GoodCode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.GoodCode.ForeColor = System.Drawing.Color.Black
        Me.GoodCode.Location = New System.Drawing.Point(384, 35)
        Me.GoodCode.MaxLength = 20
        Me.GoodCode.Name = "GoodCode"
        Me.GoodCode.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GoodCode.Size = New System.Drawing.Size(190, 21)
        Me.GoodCode.TabIndex = 3
        '
        'CatCode
        '
        Me.CatCode.AcceptsReturn = True
        Me.CatCode.BackColor = System.Drawing.SystemColors.Window
        Me.CatCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CatCode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.CatCode.Enabled = False
        Me.CatCode.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CatCode.ForeColor = System.Drawing.Color.Black
        Me.CatCode.Location = New System.Drawing.Point(537, 11)
        Me.CatCode.MaxLength = 4
        Me.CatCode.Name = "CatCode"
        Me.CatCode.ReadOnly = True
        Me.CatCode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CatCode.Size = New System.Drawing.Size(41, 20)
        Me.CatCode.TabIndex = 1
        '
        'GrpName
        '
        Me.GrpName.AcceptsReturn = True
        Me.GrpName.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GrpName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.GrpName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.GrpName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.GrpName.ForeColor = System.Drawing.Color.Black
        Me.GrpName.Location = New System.Drawing.Point(22, 9)
        Me.GrpName.MaxLength = 30
        Me.GrpName.Name = "GrpName"
        Me.GrpName.ReadOnly = True
        Me.GrpName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GrpName.Size = New System.Drawing.Size(243, 21)
        Me.GrpName.TabIndex = 4
        Me.GrpName.TabStop = False
        Me.GrpName.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GrpCode
        '
        Me.GrpCode.AcceptsReturn = True
        Me.GrpCode.BackColor = System.Drawing.SystemColors.Window
        Me.GrpCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.GrpCode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.GrpCode.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.GrpCode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.GrpCode.Location = New System.Drawing.Point(271, 10)
        Me.GrpCode.MaxLength = 13
        Me.GrpCode.Name = "GrpCode"
        Me.GrpCode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GrpCode.Size = New System.Drawing.Size(49, 20)
        Me.GrpCode.TabIndex = 2
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(584, 14)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(33, 13)
        Me.Label6.TabIndex = 124
        Me.Label6.Text = "طبقه "
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(580, 38)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(36, 13)
        Me.Label1.TabIndex = 123
        Me.Label1.Text = "كد كالا"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(330, 39)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(48, 17)
        Me.Label2.TabIndex = 122
        Me.Label2.Text = "شرح كالا "
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label23.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label23.Location = New System.Drawing.Point(323, 14)
        Me.Label23.Name = "Label23"
        Me.Label23.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label23.Size = New System.Drawing.Size(30, 13)
        Me.Label23.TabIndex = 121
        Me.Label23.Text = "گروه "
        '
        '_SpecDesc_1
        '
        Me._SpecDesc_1.BackColor = System.Drawing.Color.Transparent
        Me._SpecDesc_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._SpecDesc_1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._SpecDesc_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SpecDesc.SetIndex(Me._SpecDesc_1, CType(1, Short))
        Me._SpecDesc_1.Location = New System.Drawing.Point(504, 219)
        Me._SpecDesc_1.Name = "_SpecDesc_1"
        Me._SpecDesc_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._SpecDesc_1.Size = New System.Drawing.Size(97, 25)
        Me._SpecDesc_1.TabIndex = 144
        Me._SpecDesc_1.Text = "SpecDesc1"
        '
        '_SpecDesc_2
        '
        Me._SpecDesc_2.BackColor = System.Drawing.Color.Transparent
        Me._SpecDesc_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._SpecDesc_2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._SpecDesc_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SpecDesc.SetIndex(Me._SpecDesc_2, CType(2, Short))
        Me._SpecDesc_2.Location = New System.Drawing.Point(504, 246)
        Me._SpecDesc_2.Name = "_SpecDesc_2"
        Me._SpecDesc_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._SpecDesc_2.Size = New System.Drawing.Size(97, 25)
        Me._SpecDesc_2.TabIndex = 145
        Me._SpecDesc_2.Text = "SpecDesc2"
        '
        '_SpecDesc_3
        '
        Me._SpecDesc_3.BackColor = System.Drawing.Color.Transparent
        Me._SpecDesc_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._SpecDesc_3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._SpecDesc_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SpecDesc.SetIndex(Me._SpecDesc_3, CType(3, Short))
        Me._SpecDesc_3.Location = New System.Drawing.Point(504, 435)
        Me._SpecDesc_3.Name = "_SpecDesc_3"
        Me._SpecDesc_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._SpecDesc_3.Size = New System.Drawing.Size(97, 25)
        Me._SpecDesc_3.TabIndex = 146
        Me._SpecDesc_3.Text = "SpecDesc3"
        '
        '_SpecDesc_4
        '
        Me._SpecDesc_4.BackColor = System.Drawing.Color.Transparent
        Me._SpecDesc_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._SpecDesc_4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._SpecDesc_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SpecDesc.SetIndex(Me._SpecDesc_4, CType(4, Short))
        Me._SpecDesc_4.Location = New System.Drawing.Point(504, 462)
        Me._SpecDesc_4.Name = "_SpecDesc_4"
        Me._SpecDesc_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._SpecDesc_4.Size = New System.Drawing.Size(97, 25)
        Me._SpecDesc_4.TabIndex = 147
        Me._SpecDesc_4.Text = "SpecDesc4"
        '
        '_SpecDesc_5
        '
        Me._SpecDesc_5.BackColor = System.Drawing.Color.Transparent
        Me._SpecDesc_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._SpecDesc_5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._SpecDesc_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SpecDesc.SetIndex(Me._SpecDesc_5, CType(5, Short))
        Me._SpecDesc_5.Location = New System.Drawing.Point(504, 273)
        Me._SpecDesc_5.Name = "_SpecDesc_5"
        Me._SpecDesc_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._SpecDesc_5.Size = New System.Drawing.Size(97, 25)
        Me._SpecDesc_5.TabIndex = 148
        Me._SpecDesc_5.Text = "SpecDesc5"
        '
        '_SpecDesc_7
        '
        Me._SpecDesc_7.BackColor = System.Drawing.Color.Transparent
        Me._SpecDesc_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._SpecDesc_7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._SpecDesc_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SpecDesc.SetIndex(Me._SpecDesc_7, CType(7, Short))
        Me._SpecDesc_7.Location = New System.Drawing.Point(504, 300)
        Me._SpecDesc_7.Name = "_SpecDesc_7"
        Me._SpecDesc_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._SpecDesc_7.Size = New System.Drawing.Size(97, 25)
        Me._SpecDesc_7.TabIndex = 149
        Me._SpecDesc_7.Text = "SpecDesc7"
        '
        '_SpecDesc_9
        '
        Me._SpecDesc_9.BackColor = System.Drawing.Color.Transparent
        Me._SpecDesc_9.Cursor = System.Windows.Forms.Cursors.Default
        Me._SpecDesc_9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._SpecDesc_9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SpecDesc.SetIndex(Me._SpecDesc_9, CType(9, Short))
        Me._SpecDesc_9.Location = New System.Drawing.Point(504, 327)
        Me._SpecDesc_9.Name = "_SpecDesc_9"
        Me._SpecDesc_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._SpecDesc_9.Size = New System.Drawing.Size(97, 25)
        Me._SpecDesc_9.TabIndex = 150
        Me._SpecDesc_9.Text = "SpecDesc9"
        '
        '_SpecDesc_11
        '
        Me._SpecDesc_11.BackColor = System.Drawing.Color.Transparent
        Me._SpecDesc_11.Cursor = System.Windows.Forms.Cursors.Default
        Me._SpecDesc_11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._SpecDesc_11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SpecDesc.SetIndex(Me._SpecDesc_11, CType(11, Short))
        Me._SpecDesc_11.Location = New System.Drawing.Point(504, 354)
        Me._SpecDesc_11.Name = "_SpecDesc_11"
        Me._SpecDesc_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._SpecDesc_11.Size = New System.Drawing.Size(97, 21)
        Me._SpecDesc_11.TabIndex = 151
        Me._SpecDesc_11.Text = "SpecDesc11"
        '
        '_SpecDesc_13
        '
        Me._SpecDesc_13.BackColor = System.Drawing.Color.Transparent
        Me._SpecDesc_13.Cursor = System.Windows.Forms.Cursors.Default
        Me._SpecDesc_13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._SpecDesc_13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SpecDesc.SetIndex(Me._SpecDesc_13, CType(13, Short))
        Me._SpecDesc_13.Location = New System.Drawing.Point(504, 381)
        Me._SpecDesc_13.Name = "_SpecDesc_13"
        Me._SpecDesc_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._SpecDesc_13.Size = New System.Drawing.Size(97, 25)
        Me._SpecDesc_13.TabIndex = 152
        Me._SpecDesc_13.Text = "SpecDesc13"
        '
        '_SpecDesc_15
        '
        Me._SpecDesc_15.BackColor = System.Drawing.Color.Transparent
        Me._SpecDesc_15.Cursor = System.Windows.Forms.Cursors.Default
        Me._SpecDesc_15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._SpecDesc_15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SpecDesc.SetIndex(Me._SpecDesc_15, CType(15, Short))
        Me._SpecDesc_15.Location = New System.Drawing.Point(504, 408)
        Me._SpecDesc_15.Name = "_SpecDesc_15"
        Me._SpecDesc_15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._SpecDesc_15.Size = New System.Drawing.Size(97, 25)
        Me._SpecDesc_15.TabIndex = 153
        Me._SpecDesc_15.Text = "SpecDesc15"
        '
        '_dcmSpec_15
        '
        Me._dcmSpec_15.Location = New System.Drawing.Point(357, 408)
        Me._dcmSpec_15.Name = "_dcmSpec_15"
        Me._dcmSpec_15.Size = New System.Drawing.Size(141, 20)
        Me._dcmSpec_15.TabIndex = 140
        '
        '_dcmSpec_14
        '
        Me._dcmSpec_14.Location = New System.Drawing.Point(62, 381)
        Me._dcmSpec_14.Name = "_dcmSpec_14"
        Me._dcmSpec_14.Size = New System.Drawing.Size(168, 20)
        Me._dcmSpec_14.TabIndex = 139
        '
        '_dcmSpec_13
        '
        Me._dcmSpec_13.Location = New System.Drawing.Point(357, 381)
        Me._dcmSpec_13.Name = "_dcmSpec_13"
        Me._dcmSpec_13.Size = New System.Drawing.Size(141, 20)
        Me._dcmSpec_13.TabIndex = 138
        '
        '_dcmSpec_12
        '
        Me._dcmSpec_12.Location = New System.Drawing.Point(62, 354)
        Me._dcmSpec_12.Name = "_dcmSpec_12"
        Me._dcmSpec_12.Size = New System.Drawing.Size(168, 20)
        Me._dcmSpec_12.TabIndex = 137
        '
        '_dcmSpec_11
        '
        Me._dcmSpec_11.Location = New System.Drawing.Point(357, 354)
        Me._dcmSpec_11.Name = "_dcmSpec_11"
        Me._dcmSpec_11.Size = New System.Drawing.Size(141, 20)
        Me._dcmSpec_11.TabIndex = 136
        '
        '_dcmSpec_10
        '
        Me._dcmSpec_10.Location = New System.Drawing.Point(62, 327)
        Me._dcmSpec_10.Name = "_dcmSpec_10"
        Me._dcmSpec_10.Size = New System.Drawing.Size(168, 20)
        Me._dcmSpec_10.TabIndex = 135
        '
        '_dcmSpec_9
        '
        Me._dcmSpec_9.Location = New System.Drawing.Point(357, 327)
        Me._dcmSpec_9.Name = "_dcmSpec_9"
        Me._dcmSpec_9.Size = New System.Drawing.Size(141, 20)
        Me._dcmSpec_9.TabIndex = 134
        '
        '_dcmSpec_8
        '
        Me._dcmSpec_8.Location = New System.Drawing.Point(62, 300)
        Me._dcmSpec_8.Name = "_dcmSpec_8"
        Me._dcmSpec_8.Size = New System.Drawing.Size(168, 20)
        Me._dcmSpec_8.TabIndex = 133
        '
        '_dcmSpec_7
        '
        Me._dcmSpec_7.Location = New System.Drawing.Point(357, 300)
        Me._dcmSpec_7.Name = "_dcmSpec_7"
        Me._dcmSpec_7.Size = New System.Drawing.Size(141, 20)
        Me._dcmSpec_7.TabIndex = 132
        '
        '_dcmSpec_6
        '
        Me._dcmSpec_6.Location = New System.Drawing.Point(62, 273)
        Me._dcmSpec_6.Name = "_dcmSpec_6"
        Me._dcmSpec_6.Size = New System.Drawing.Size(168, 20)
        Me._dcmSpec_6.TabIndex = 131
        '
        '_dcmSpec_5
        '
        Me._dcmSpec_5.Location = New System.Drawing.Point(357, 273)
        Me._dcmSpec_5.Name = "_dcmSpec_5"
        Me._dcmSpec_5.Size = New System.Drawing.Size(141, 20)
        Me._dcmSpec_5.TabIndex = 130
        '
        '_dcmSpec_4
        '
        Me._dcmSpec_4.Location = New System.Drawing.Point(357, 462)
        Me._dcmSpec_4.Name = "_dcmSpec_4"
        Me._dcmSpec_4.Size = New System.Drawing.Size(141, 20)
        Me._dcmSpec_4.TabIndex = 129
        '
        '_dcmSpec_3
        '
        Me._dcmSpec_3.Location = New System.Drawing.Point(357, 435)
        Me._dcmSpec_3.Name = "_dcmSpec_3"
        Me._dcmSpec_3.Size = New System.Drawing.Size(141, 20)
        Me._dcmSpec_3.TabIndex = 128
        '
        '_dcmSpec_2
        '
        Me._dcmSpec_2.Location = New System.Drawing.Point(62, 246)
        Me._dcmSpec_2.Name = "_dcmSpec_2"
        Me._dcmSpec_2.Size = New System.Drawing.Size(436, 20)
        Me._dcmSpec_2.TabIndex = 112
        '
        '_dcmSpec_1
        '
        Me._dcmSpec_1.Location = New System.Drawing.Point(62, 219)
        Me._dcmSpec_1.Name = "_dcmSpec_1"
        Me._dcmSpec_1.Size = New System.Drawing.Size(436, 20)
        Me._dcmSpec_1.TabIndex = 111
        '
        '_SpecDesc_6
        '
        Me._SpecDesc_6.BackColor = System.Drawing.Color.Transparent
        Me._SpecDesc_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._SpecDesc_6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._SpecDesc_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SpecDesc.SetIndex(Me._SpecDesc_6, CType(6, Short))
        Me._SpecDesc_6.Location = New System.Drawing.Point(247, 276)
        Me._SpecDesc_6.Name = "_SpecDesc_6"
        Me._SpecDesc_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._SpecDesc_6.Size = New System.Drawing.Size(97, 25)
        Me._SpecDesc_6.TabIndex = 118
        Me._SpecDesc_6.Text = "SpecDesc6"
        '
        '_SpecDesc_8
        '
        Me._SpecDesc_8.BackColor = System.Drawing.Color.Transparent
        Me._SpecDesc_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._SpecDesc_8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._SpecDesc_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SpecDesc.SetIndex(Me._SpecDesc_8, CType(8, Short))
        Me._SpecDesc_8.Location = New System.Drawing.Point(246, 303)
        Me._SpecDesc_8.Name = "_SpecDesc_8"
        Me._SpecDesc_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._SpecDesc_8.Size = New System.Drawing.Size(97, 25)
        Me._SpecDesc_8.TabIndex = 120
        Me._SpecDesc_8.Text = "SpecDesc8"
        '
        '_SpecDesc_10
        '
        Me._SpecDesc_10.BackColor = System.Drawing.Color.Transparent
        Me._SpecDesc_10.Cursor = System.Windows.Forms.Cursors.Default
        Me._SpecDesc_10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._SpecDesc_10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SpecDesc.SetIndex(Me._SpecDesc_10, CType(10, Short))
        Me._SpecDesc_10.Location = New System.Drawing.Point(245, 330)
        Me._SpecDesc_10.Name = "_SpecDesc_10"
        Me._SpecDesc_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._SpecDesc_10.Size = New System.Drawing.Size(97, 25)
        Me._SpecDesc_10.TabIndex = 122
        Me._SpecDesc_10.Text = "SpecDesc10"
        '
        '_SpecDesc_12
        '
        Me._SpecDesc_12.BackColor = System.Drawing.Color.Transparent
        Me._SpecDesc_12.Cursor = System.Windows.Forms.Cursors.Default
        Me._SpecDesc_12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._SpecDesc_12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SpecDesc.SetIndex(Me._SpecDesc_12, CType(12, Short))
        Me._SpecDesc_12.Location = New System.Drawing.Point(245, 357)
        Me._SpecDesc_12.Name = "_SpecDesc_12"
        Me._SpecDesc_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._SpecDesc_12.Size = New System.Drawing.Size(97, 25)
        Me._SpecDesc_12.TabIndex = 124
        Me._SpecDesc_12.Text = "SpecDesc12"
        '
        '_SpecDesc_14
        '
        Me._SpecDesc_14.BackColor = System.Drawing.Color.Transparent
        Me._SpecDesc_14.Cursor = System.Windows.Forms.Cursors.Default
        Me._SpecDesc_14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._SpecDesc_14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SpecDesc.SetIndex(Me._SpecDesc_14, CType(14, Short))
        Me._SpecDesc_14.Location = New System.Drawing.Point(246, 384)
        Me._SpecDesc_14.Name = "_SpecDesc_14"
        Me._SpecDesc_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._SpecDesc_14.Size = New System.Drawing.Size(97, 25)
        Me._SpecDesc_14.TabIndex = 126
        Me._SpecDesc_14.Text = "SpecDesc14"
        '
        'OpenFileDialogExcel
        '
        Me.OpenFileDialogExcel.FileName = "OpenFileDialog1"
        '
        'FrmGoodGen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1297, 596)
        Me.Controls.Add(Me.SplitMain)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(223, 163)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmGoodGen"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "تولید کد کالا براساس ویژگی ها"
        Me.SplitMain.Panel1.ResumeLayout(False)
        Me.SplitMain.Panel2.ResumeLayout(False)
        CType(Me.SplitMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitMain.ResumeLayout(False)
        Me.SplitSecound.Panel1.ResumeLayout(False)
        Me.SplitSecound.Panel2.ResumeLayout(False)
        CType(Me.SplitSecound, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitSecound.ResumeLayout(False)
        CType(Me.GridGood, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.VGood, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        CType(Me.Frame3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame3.ResumeLayout(False)
        Me.Frame3.PerformLayout()
        CType(Me.GoodCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._dcmSpec_15.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._dcmSpec_14.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._dcmSpec_13.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._dcmSpec_12.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._dcmSpec_11.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._dcmSpec_10.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._dcmSpec_9.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._dcmSpec_8.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._dcmSpec_7.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._dcmSpec_6.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._dcmSpec_5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._dcmSpec_4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._dcmSpec_3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._dcmSpec_2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._dcmSpec_1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpecDesc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.adcGoodCat, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SplitMain As System.Windows.Forms.SplitContainer
    Friend WithEvents SplitSecound As System.Windows.Forms.SplitContainer
    Friend WithEvents GridGood As DevExpress.XtraGrid.GridControl
    Friend WithEvents VGood As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents _dcmSpec_15 As DevExpress.XtraEditors.CheckedComboBoxEdit
    Friend WithEvents _dcmSpec_14 As DevExpress.XtraEditors.CheckedComboBoxEdit
    Friend WithEvents _dcmSpec_13 As DevExpress.XtraEditors.CheckedComboBoxEdit
    Friend WithEvents _dcmSpec_12 As DevExpress.XtraEditors.CheckedComboBoxEdit
    Friend WithEvents _dcmSpec_11 As DevExpress.XtraEditors.CheckedComboBoxEdit
    Friend WithEvents _dcmSpec_10 As DevExpress.XtraEditors.CheckedComboBoxEdit
    Friend WithEvents _dcmSpec_9 As DevExpress.XtraEditors.CheckedComboBoxEdit
    Friend WithEvents _dcmSpec_8 As DevExpress.XtraEditors.CheckedComboBoxEdit
    Friend WithEvents _dcmSpec_7 As DevExpress.XtraEditors.CheckedComboBoxEdit
    Friend WithEvents _dcmSpec_6 As DevExpress.XtraEditors.CheckedComboBoxEdit
    Friend WithEvents _dcmSpec_5 As DevExpress.XtraEditors.CheckedComboBoxEdit
    Friend WithEvents _dcmSpec_4 As DevExpress.XtraEditors.CheckedComboBoxEdit
    Friend WithEvents _dcmSpec_3 As DevExpress.XtraEditors.CheckedComboBoxEdit
    Friend WithEvents _dcmSpec_2 As DevExpress.XtraEditors.CheckedComboBoxEdit
    Friend WithEvents _dcmSpec_1 As DevExpress.XtraEditors.CheckedComboBoxEdit
    Public WithEvents _SpecDesc_6 As System.Windows.Forms.Label
    Public WithEvents _SpecDesc_8 As System.Windows.Forms.Label
    Public WithEvents _SpecDesc_10 As System.Windows.Forms.Label
    Public WithEvents _SpecDesc_12 As System.Windows.Forms.Label
    Public WithEvents _SpecDesc_14 As System.Windows.Forms.Label
    Public WithEvents SpecDesc As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents _SpecDesc_1 As System.Windows.Forms.Label
    Public WithEvents _SpecDesc_2 As System.Windows.Forms.Label
    Public WithEvents _SpecDesc_3 As System.Windows.Forms.Label
    Public WithEvents _SpecDesc_4 As System.Windows.Forms.Label
    Public WithEvents _SpecDesc_5 As System.Windows.Forms.Label
    Public WithEvents _SpecDesc_7 As System.Windows.Forms.Label
    Public WithEvents _SpecDesc_9 As System.Windows.Forms.Label
    Public WithEvents _SpecDesc_11 As System.Windows.Forms.Label
    Public WithEvents _SpecDesc_13 As System.Windows.Forms.Label
    Public WithEvents _SpecDesc_15 As System.Windows.Forms.Label
    Public WithEvents Frame3 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GoodName As System.Windows.Forms.TextBox
    Friend WithEvents cmbCatCode As System.Windows.Forms.ComboBox
    Public WithEvents GoodCode As Telerik.WinControls.UI.RadAutoCompleteBox
    Public WithEvents CatCode As System.Windows.Forms.TextBox
    Public WithEvents GrpName As System.Windows.Forms.TextBox
    Public WithEvents GrpCode As System.Windows.Forms.TextBox
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents _dcmCountunit_2 As System.Windows.Forms.ComboBox
    Friend WithEvents _dcmCountunit_1 As System.Windows.Forms.ComboBox
    Public WithEvents Ratio As System.Windows.Forms.TextBox
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents Label13 As System.Windows.Forms.Label
    Public WithEvents Label30 As System.Windows.Forms.Label
    Public WithEvents BatchFlg As System.Windows.Forms.CheckBox
    Public WithEvents CmdNewGoodCode As System.Windows.Forms.Button
    Friend WithEvents adcGoodCat As System.Windows.Forms.BindingSource
    Public WithEvents cmdSave As System.Windows.Forms.Button
    Public WithEvents cmdExit As System.Windows.Forms.Button
    Friend WithEvents ExpExcel As System.Windows.Forms.Button
    Public WithEvents CmdAnalyze As System.Windows.Forms.Button
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents chkMaliat As System.Windows.Forms.CheckBox
    Friend WithEvents txtBarCode As System.Windows.Forms.TextBox
    Public WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents OpenFileDialogExcel As System.Windows.Forms.OpenFileDialog
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Public WithEvents Label47 As System.Windows.Forms.Label
    Public WithEvents CmdListSave As System.Windows.Forms.Button
    Public WithEvents CmdLoadExcel As System.Windows.Forms.Button
    Public WithEvents Label40 As System.Windows.Forms.Label
    Public WithEvents ChkGoodCodeSys As System.Windows.Forms.CheckBox
    Public WithEvents ChkHeader As System.Windows.Forms.CheckBox
End Class
