<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBaseEdit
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Public ToolTip1 As System.Windows.Forms.ToolTip
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBaseEdit))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.CmdCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.CmdOk = New DevExpress.XtraEditors.SimpleButton()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl()
        Me.cmbCategory = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl()
        Me.TxtModAstDesc = New DevExpress.XtraEditors.LabelControl()
        Me.TxtSaleAstDesc = New DevExpress.XtraEditors.LabelControl()
        Me.TxtClrAstDesc = New DevExpress.XtraEditors.LabelControl()
        Me.TxtDepAstDesc = New DevExpress.XtraEditors.LabelControl()
        Me.TxtCalcAstDesc = New DevExpress.XtraEditors.LabelControl()
        Me.TxtAstDesc = New DevExpress.XtraEditors.LabelControl()
        Me.TxtModAstCode = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl()
        Me.TxtSaleAstCode = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl()
        Me.TxtClrAstCode = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl()
        Me.TxtDepAstCode = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl()
        Me.TxtCalcAstCode = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.TxtAstCode = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl()
        Me.TxtJczl = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.TxtNx = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.CmbZjfs = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.TxtZclb = New DevExpress.XtraEditors.TextEdit()
        Me.TxtSecondId = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.cmbCategory.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl3.SuspendLayout()
        CType(Me.TxtModAstCode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtSaleAstCode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtClrAstCode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtDepAstCode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtCalcAstCode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtAstCode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.TxtJczl.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtNx.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CmbZjfs.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtZclb.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtSecondId.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CmdCancel
        '
        Me.CmdCancel.ImageOptions.Image = CType(resources.GetObject("CmdCancel.ImageOptions.Image"), System.Drawing.Image)
        Me.CmdCancel.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.CmdCancel.Location = New System.Drawing.Point(14, 386)
        Me.CmdCancel.Name = "CmdCancel"
        Me.CmdCancel.Size = New System.Drawing.Size(55, 23)
        Me.CmdCancel.TabIndex = 21
        Me.CmdCancel.Text = "خروج"
        '
        'CmdOk
        '
        Me.CmdOk.ImageOptions.Image = CType(resources.GetObject("CmdOk.ImageOptions.Image"), System.Drawing.Image)
        Me.CmdOk.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.CmdOk.Location = New System.Drawing.Point(75, 386)
        Me.CmdOk.Name = "CmdOk"
        Me.CmdOk.Size = New System.Drawing.Size(55, 23)
        Me.CmdOk.TabIndex = 20
        Me.CmdOk.Text = "ذخیره"
        '
        'GroupControl1
        '
        Me.GroupControl1.Controls.Add(Me.LabelControl12)
        Me.GroupControl1.Controls.Add(Me.cmbCategory)
        Me.GroupControl1.Controls.Add(Me.GroupControl3)
        Me.GroupControl1.Controls.Add(Me.CmdOk)
        Me.GroupControl1.Controls.Add(Me.CmdCancel)
        Me.GroupControl1.Controls.Add(Me.GroupControl2)
        Me.GroupControl1.Controls.Add(Me.TxtZclb)
        Me.GroupControl1.Controls.Add(Me.TxtSecondId)
        Me.GroupControl1.Controls.Add(Me.LabelControl2)
        Me.GroupControl1.Controls.Add(Me.LabelControl1)
        Me.GroupControl1.Location = New System.Drawing.Point(1, 1)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(456, 417)
        Me.GroupControl1.TabIndex = 22
        Me.GroupControl1.Text = "تعریف طبقه دارایی"
        '
        'LabelControl12
        '
        Me.LabelControl12.Location = New System.Drawing.Point(341, 83)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(103, 13)
        Me.LabelControl12.TabIndex = 23
        Me.LabelControl12.Text = "سرفصل طبقه دارایی :"
        '
        'cmbCategory
        '
        Me.cmbCategory.Location = New System.Drawing.Point(14, 80)
        Me.cmbCategory.Name = "cmbCategory"
        Me.cmbCategory.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbCategory.Properties.Items.AddRange(New Object() {"زمین", "ساختمان", "وسائط نقلیه", "ابزارآلات،تجهیزات و تاسیسات", "اثاثیه و منصوبات", "ماشین های اداری", "دارائی های نامشهود", "دارایی های زیستی"})
        Me.cmbCategory.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbCategory.Size = New System.Drawing.Size(321, 20)
        Me.cmbCategory.TabIndex = 22
        '
        'GroupControl3
        '
        Me.GroupControl3.Controls.Add(Me.TxtModAstDesc)
        Me.GroupControl3.Controls.Add(Me.TxtSaleAstDesc)
        Me.GroupControl3.Controls.Add(Me.TxtClrAstDesc)
        Me.GroupControl3.Controls.Add(Me.TxtDepAstDesc)
        Me.GroupControl3.Controls.Add(Me.TxtCalcAstDesc)
        Me.GroupControl3.Controls.Add(Me.TxtAstDesc)
        Me.GroupControl3.Controls.Add(Me.TxtModAstCode)
        Me.GroupControl3.Controls.Add(Me.LabelControl9)
        Me.GroupControl3.Controls.Add(Me.TxtSaleAstCode)
        Me.GroupControl3.Controls.Add(Me.LabelControl10)
        Me.GroupControl3.Controls.Add(Me.TxtClrAstCode)
        Me.GroupControl3.Controls.Add(Me.LabelControl11)
        Me.GroupControl3.Controls.Add(Me.TxtDepAstCode)
        Me.GroupControl3.Controls.Add(Me.LabelControl8)
        Me.GroupControl3.Controls.Add(Me.TxtCalcAstCode)
        Me.GroupControl3.Controls.Add(Me.LabelControl7)
        Me.GroupControl3.Controls.Add(Me.TxtAstCode)
        Me.GroupControl3.Controls.Add(Me.LabelControl6)
        Me.GroupControl3.Location = New System.Drawing.Point(14, 200)
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.Size = New System.Drawing.Size(429, 177)
        Me.GroupControl3.TabIndex = 7
        Me.GroupControl3.Text = "تعریف حسابهای معین مرتبط"
        '
        'TxtModAstDesc
        '
        Me.TxtModAstDesc.Appearance.ForeColor = System.Drawing.Color.Purple
        Me.TxtModAstDesc.Appearance.Options.UseForeColor = True
        Me.TxtModAstDesc.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.TxtModAstDesc.Location = New System.Drawing.Point(5, 152)
        Me.TxtModAstDesc.Name = "TxtModAstDesc"
        Me.TxtModAstDesc.Size = New System.Drawing.Size(236, 13)
        Me.TxtModAstDesc.TabIndex = 20
        Me.TxtModAstDesc.Visible = False
        '
        'TxtSaleAstDesc
        '
        Me.TxtSaleAstDesc.Appearance.ForeColor = System.Drawing.Color.Purple
        Me.TxtSaleAstDesc.Appearance.Options.UseForeColor = True
        Me.TxtSaleAstDesc.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.TxtSaleAstDesc.Location = New System.Drawing.Point(5, 127)
        Me.TxtSaleAstDesc.Name = "TxtSaleAstDesc"
        Me.TxtSaleAstDesc.Size = New System.Drawing.Size(236, 13)
        Me.TxtSaleAstDesc.TabIndex = 19
        Me.TxtSaleAstDesc.Visible = False
        '
        'TxtClrAstDesc
        '
        Me.TxtClrAstDesc.Appearance.ForeColor = System.Drawing.Color.Purple
        Me.TxtClrAstDesc.Appearance.Options.UseForeColor = True
        Me.TxtClrAstDesc.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.TxtClrAstDesc.Location = New System.Drawing.Point(5, 103)
        Me.TxtClrAstDesc.Name = "TxtClrAstDesc"
        Me.TxtClrAstDesc.Size = New System.Drawing.Size(236, 13)
        Me.TxtClrAstDesc.TabIndex = 18
        Me.TxtClrAstDesc.Visible = False
        '
        'TxtDepAstDesc
        '
        Me.TxtDepAstDesc.Appearance.ForeColor = System.Drawing.Color.Purple
        Me.TxtDepAstDesc.Appearance.Options.UseForeColor = True
        Me.TxtDepAstDesc.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.TxtDepAstDesc.Location = New System.Drawing.Point(5, 79)
        Me.TxtDepAstDesc.Name = "TxtDepAstDesc"
        Me.TxtDepAstDesc.Size = New System.Drawing.Size(236, 13)
        Me.TxtDepAstDesc.TabIndex = 17
        '
        'TxtCalcAstDesc
        '
        Me.TxtCalcAstDesc.Appearance.ForeColor = System.Drawing.Color.Purple
        Me.TxtCalcAstDesc.Appearance.Options.UseForeColor = True
        Me.TxtCalcAstDesc.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.TxtCalcAstDesc.Location = New System.Drawing.Point(5, 54)
        Me.TxtCalcAstDesc.Name = "TxtCalcAstDesc"
        Me.TxtCalcAstDesc.Size = New System.Drawing.Size(236, 13)
        Me.TxtCalcAstDesc.TabIndex = 16
        '
        'TxtAstDesc
        '
        Me.TxtAstDesc.Appearance.ForeColor = System.Drawing.Color.Purple
        Me.TxtAstDesc.Appearance.Options.UseForeColor = True
        Me.TxtAstDesc.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.TxtAstDesc.Location = New System.Drawing.Point(5, 30)
        Me.TxtAstDesc.Name = "TxtAstDesc"
        Me.TxtAstDesc.Size = New System.Drawing.Size(236, 13)
        Me.TxtAstDesc.TabIndex = 15
        '
        'TxtModAstCode
        '
        Me.TxtModAstCode.Location = New System.Drawing.Point(247, 149)
        Me.TxtModAstCode.Name = "TxtModAstCode"
        Me.TxtModAstCode.Properties.Mask.EditMask = "d"
        Me.TxtModAstCode.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TxtModAstCode.Size = New System.Drawing.Size(67, 20)
        Me.TxtModAstCode.TabIndex = 14
        Me.TxtModAstCode.Visible = False
        '
        'LabelControl9
        '
        Me.LabelControl9.Location = New System.Drawing.Point(320, 152)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(60, 13)
        Me.LabelControl9.TabIndex = 13
        Me.LabelControl9.Text = "انتقال اموال :"
        Me.LabelControl9.Visible = False
        '
        'TxtSaleAstCode
        '
        Me.TxtSaleAstCode.Location = New System.Drawing.Point(247, 124)
        Me.TxtSaleAstCode.Name = "TxtSaleAstCode"
        Me.TxtSaleAstCode.Properties.Mask.EditMask = "d"
        Me.TxtSaleAstCode.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TxtSaleAstCode.Size = New System.Drawing.Size(67, 20)
        Me.TxtSaleAstCode.TabIndex = 12
        Me.TxtSaleAstCode.Visible = False
        '
        'LabelControl10
        '
        Me.LabelControl10.Location = New System.Drawing.Point(320, 127)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(62, 13)
        Me.LabelControl10.TabIndex = 11
        Me.LabelControl10.Text = "فروش اموال :"
        Me.LabelControl10.Visible = False
        '
        'TxtClrAstCode
        '
        Me.TxtClrAstCode.Location = New System.Drawing.Point(247, 100)
        Me.TxtClrAstCode.Name = "TxtClrAstCode"
        Me.TxtClrAstCode.Properties.Mask.EditMask = "d"
        Me.TxtClrAstCode.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TxtClrAstCode.Size = New System.Drawing.Size(67, 20)
        Me.TxtClrAstCode.TabIndex = 10
        Me.TxtClrAstCode.Visible = False
        '
        'LabelControl11
        '
        Me.LabelControl11.Location = New System.Drawing.Point(320, 103)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(99, 13)
        Me.LabelControl11.TabIndex = 9
        Me.LabelControl11.Text = "اسقاط یا حذف اموال :"
        Me.LabelControl11.Visible = False
        '
        'TxtDepAstCode
        '
        Me.TxtDepAstCode.Location = New System.Drawing.Point(247, 76)
        Me.TxtDepAstCode.Name = "TxtDepAstCode"
        Me.TxtDepAstCode.Properties.Mask.EditMask = "d"
        Me.TxtDepAstCode.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TxtDepAstCode.Size = New System.Drawing.Size(67, 20)
        Me.TxtDepAstCode.TabIndex = 8
        '
        'LabelControl8
        '
        Me.LabelControl8.Location = New System.Drawing.Point(320, 54)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(78, 13)
        Me.LabelControl8.TabIndex = 7
        Me.LabelControl8.Text = "هزینه استهلاک :"
        '
        'TxtCalcAstCode
        '
        Me.TxtCalcAstCode.Location = New System.Drawing.Point(247, 51)
        Me.TxtCalcAstCode.Name = "TxtCalcAstCode"
        Me.TxtCalcAstCode.Properties.Mask.EditMask = "d"
        Me.TxtCalcAstCode.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TxtCalcAstCode.Size = New System.Drawing.Size(67, 20)
        Me.TxtCalcAstCode.TabIndex = 6
        '
        'LabelControl7
        '
        Me.LabelControl7.Location = New System.Drawing.Point(320, 79)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(86, 13)
        Me.LabelControl7.TabIndex = 5
        Me.LabelControl7.Text = "استهلاک انباشته :"
        '
        'TxtAstCode
        '
        Me.TxtAstCode.Location = New System.Drawing.Point(247, 27)
        Me.TxtAstCode.Name = "TxtAstCode"
        Me.TxtAstCode.Properties.Mask.EditMask = "d"
        Me.TxtAstCode.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TxtAstCode.Size = New System.Drawing.Size(67, 20)
        Me.TxtAstCode.TabIndex = 4
        '
        'LabelControl6
        '
        Me.LabelControl6.Location = New System.Drawing.Point(320, 30)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(65, 13)
        Me.LabelControl6.TabIndex = 3
        Me.LabelControl6.Text = "حساب اموال :"
        '
        'GroupControl2
        '
        Me.GroupControl2.Controls.Add(Me.TxtJczl)
        Me.GroupControl2.Controls.Add(Me.LabelControl5)
        Me.GroupControl2.Controls.Add(Me.TxtNx)
        Me.GroupControl2.Controls.Add(Me.LabelControl4)
        Me.GroupControl2.Controls.Add(Me.LabelControl3)
        Me.GroupControl2.Controls.Add(Me.CmbZjfs)
        Me.GroupControl2.Location = New System.Drawing.Point(14, 111)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(429, 83)
        Me.GroupControl2.TabIndex = 6
        Me.GroupControl2.Text = "روش محاسبه استهلاک"
        '
        'TxtJczl
        '
        Me.TxtJczl.Location = New System.Drawing.Point(101, 51)
        Me.TxtJczl.Name = "TxtJczl"
        Me.TxtJczl.Properties.EditFormat.FormatString = "###,#"
        Me.TxtJczl.Size = New System.Drawing.Size(67, 20)
        Me.TxtJczl.TabIndex = 9
        '
        'LabelControl5
        '
        Me.LabelControl5.Location = New System.Drawing.Point(174, 54)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(67, 13)
        Me.LabelControl5.TabIndex = 8
        Me.LabelControl5.Text = "نرخ استهلاک :"
        '
        'TxtNx
        '
        Me.TxtNx.Location = New System.Drawing.Point(261, 51)
        Me.TxtNx.Name = "TxtNx"
        Me.TxtNx.Properties.EditFormat.FormatString = "###,#"
        Me.TxtNx.Size = New System.Drawing.Size(67, 20)
        Me.TxtNx.TabIndex = 7
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(334, 54)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(90, 13)
        Me.LabelControl4.TabIndex = 6
        Me.LabelControl4.Text = "عمر مفید تخمینی :"
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(334, 28)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(74, 13)
        Me.LabelControl3.TabIndex = 4
        Me.LabelControl3.Text = "روش استهلاک :"
        '
        'CmbZjfs
        '
        Me.CmbZjfs.Location = New System.Drawing.Point(5, 25)
        Me.CmbZjfs.Name = "CmbZjfs"
        Me.CmbZjfs.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.CmbZjfs.Properties.Items.AddRange(New Object() {"بدون استهلاک", "روش خط مستقيم (خط مستقيم)", "روش استهلاک نزولي"})
        Me.CmbZjfs.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.CmbZjfs.Size = New System.Drawing.Size(323, 20)
        Me.CmbZjfs.TabIndex = 5
        '
        'TxtZclb
        '
        Me.TxtZclb.Location = New System.Drawing.Point(14, 54)
        Me.TxtZclb.Name = "TxtZclb"
        Me.TxtZclb.Size = New System.Drawing.Size(394, 20)
        Me.TxtZclb.TabIndex = 3
        '
        'TxtSecondId
        '
        Me.TxtSecondId.Enabled = False
        Me.TxtSecondId.Location = New System.Drawing.Point(341, 28)
        Me.TxtSecondId.Name = "TxtSecondId"
        Me.TxtSecondId.Size = New System.Drawing.Size(67, 20)
        Me.TxtSecondId.TabIndex = 2
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(414, 57)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(30, 13)
        Me.LabelControl2.TabIndex = 1
        Me.LabelControl2.Text = "شرح :"
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(414, 31)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(18, 13)
        Me.LabelControl1.TabIndex = 0
        Me.LabelControl1.Text = "کد :"
        '
        'frmBaseEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(458, 418)
        Me.Controls.Add(Me.GroupControl1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(170, 208)
        Me.MaximizeBox = False
        Me.Name = "frmBaseEdit"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = " اطلاعات گروها"
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.GroupControl1.PerformLayout()
        CType(Me.cmbCategory.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl3.ResumeLayout(False)
        Me.GroupControl3.PerformLayout()
        CType(Me.TxtModAstCode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtSaleAstCode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtClrAstCode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtDepAstCode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtCalcAstCode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtAstCode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        Me.GroupControl2.PerformLayout()
        CType(Me.TxtJczl.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtNx.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CmbZjfs.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtZclb.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtSecondId.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents CmdCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents CmdOk As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GroupControl3 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents TxtJczl As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TxtNx As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents CmbZjfs As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents TxtZclb As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TxtSecondId As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TxtModAstDesc As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TxtSaleAstDesc As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TxtClrAstDesc As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TxtDepAstDesc As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TxtCalcAstDesc As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TxtAstDesc As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TxtModAstCode As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TxtSaleAstCode As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TxtClrAstCode As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl11 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TxtDepAstCode As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TxtCalcAstCode As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TxtAstCode As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl12 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbCategory As DevExpress.XtraEditors.ComboBoxEdit
End Class
