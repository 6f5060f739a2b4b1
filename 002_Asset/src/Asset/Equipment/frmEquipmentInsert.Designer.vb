Namespace Asset.Equipment
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEquipmentInsert
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Private errText As System.Windows.Forms.ErrorProvider

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEquipmentInsert))
        Me.errText = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.CheckEditTax = New DevExpress.XtraEditors.CheckEdit()
        Me.TXTPersonDesc = New DevExpress.XtraEditors.TextEdit()
        Me.TXTPerson = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl23 = New DevExpress.XtraEditors.LabelControl()
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl()
        Me.CMBZJFF = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.TxtJczl = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl()
        Me.TxtNx = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl20 = New DevExpress.XtraEditors.LabelControl()
        Me.dtpRzrq = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl18 = New DevExpress.XtraEditors.LabelControl()
        Me.dtpCcrq = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl17 = New DevExpress.XtraEditors.LabelControl()
        Me.txtSccjDesc = New DevExpress.XtraEditors.TextEdit()
        Me.txtSccj = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl16 = New DevExpress.XtraEditors.LabelControl()
        Me.txtXH = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl15 = New DevExpress.XtraEditors.LabelControl()
        Me.txtXxpz = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl14 = New DevExpress.XtraEditors.LabelControl()
        Me.label24 = New System.Windows.Forms.Label()
        Me.BTNSave = New DevExpress.XtraEditors.SimpleButton()
        Me.dtpLogin = New System.Windows.Forms.MaskedTextBox()
        Me.BTNTag = New DevExpress.XtraEditors.SimpleButton()
        Me.txtLoginer = New System.Windows.Forms.TextBox()
        Me.BTNExit = New DevExpress.XtraEditors.SimpleButton()
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl()
        Me.txtValDispose = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl24 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl22 = New DevExpress.XtraEditors.LabelControl()
        Me.txtLjzj = New DevExpress.XtraEditors.TextEdit()
        Me.txtyz = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl21 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl19 = New DevExpress.XtraEditors.LabelControl()
        Me.Cmbdw = New DevExpress.XtraEditors.LookUpEdit()
        Me.txtSL = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl()
        Me.txtdj = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl()
        Me.txtJZ = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl()
        Me.label23 = New System.Windows.Forms.Label()
        Me.cmbBgry = New DevExpress.XtraEditors.LookUpEdit()
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl()
        Me.cmbCfdd = New DevExpress.XtraEditors.LookUpEdit()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.cmbSyqk = New DevExpress.XtraEditors.LookUpEdit()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.cmbSybm = New DevExpress.XtraEditors.LookUpEdit()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.cmbZjfs = New DevExpress.XtraEditors.LookUpEdit()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.cmbZclb = New DevExpress.XtraEditors.LookUpEdit()
        Me.AArzBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.txtBH = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.CmbMC = New DevExpress.XtraEditors.LookUpEdit()
        Me.txtGjbh = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        CType(Me.errText, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.CheckEditTax.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXTPersonDesc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXTPerson.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl3.SuspendLayout()
        CType(Me.CMBZJFF.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtJczl.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtNx.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpRzrq.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpCcrq.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSccjDesc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSccj.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtXH.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtXxpz.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.txtValDispose.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLjzj.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Cmbdw.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSL.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtdj.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbBgry.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbCfdd.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbSyqk.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbSybm.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbZjfs.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbZclb.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AArzBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBH.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CmbMC.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGjbh.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'errText
        '
        Me.errText.ContainerControl = Me
        '
        'GroupControl1
        '
        Me.GroupControl1.Controls.Add(Me.CheckEditTax)
        Me.GroupControl1.Controls.Add(Me.TXTPersonDesc)
        Me.GroupControl1.Controls.Add(Me.TXTPerson)
        Me.GroupControl1.Controls.Add(Me.LabelControl23)
        Me.GroupControl1.Controls.Add(Me.GroupControl3)
        Me.GroupControl1.Controls.Add(Me.dtpRzrq)
        Me.GroupControl1.Controls.Add(Me.LabelControl18)
        Me.GroupControl1.Controls.Add(Me.dtpCcrq)
        Me.GroupControl1.Controls.Add(Me.LabelControl17)
        Me.GroupControl1.Controls.Add(Me.txtSccjDesc)
        Me.GroupControl1.Controls.Add(Me.txtSccj)
        Me.GroupControl1.Controls.Add(Me.LabelControl16)
        Me.GroupControl1.Controls.Add(Me.txtXH)
        Me.GroupControl1.Controls.Add(Me.LabelControl15)
        Me.GroupControl1.Controls.Add(Me.txtXxpz)
        Me.GroupControl1.Controls.Add(Me.LabelControl14)
        Me.GroupControl1.Controls.Add(Me.label24)
        Me.GroupControl1.Controls.Add(Me.BTNSave)
        Me.GroupControl1.Controls.Add(Me.dtpLogin)
        Me.GroupControl1.Controls.Add(Me.BTNTag)
        Me.GroupControl1.Controls.Add(Me.txtLoginer)
        Me.GroupControl1.Controls.Add(Me.BTNExit)
        Me.GroupControl1.Controls.Add(Me.GroupControl2)
        Me.GroupControl1.Controls.Add(Me.label23)
        Me.GroupControl1.Controls.Add(Me.cmbBgry)
        Me.GroupControl1.Controls.Add(Me.LabelControl8)
        Me.GroupControl1.Controls.Add(Me.cmbCfdd)
        Me.GroupControl1.Controls.Add(Me.LabelControl7)
        Me.GroupControl1.Controls.Add(Me.cmbSyqk)
        Me.GroupControl1.Controls.Add(Me.LabelControl6)
        Me.GroupControl1.Controls.Add(Me.cmbSybm)
        Me.GroupControl1.Controls.Add(Me.LabelControl5)
        Me.GroupControl1.Controls.Add(Me.cmbZjfs)
        Me.GroupControl1.Controls.Add(Me.LabelControl4)
        Me.GroupControl1.Controls.Add(Me.cmbZclb)
        Me.GroupControl1.Controls.Add(Me.LabelControl3)
        Me.GroupControl1.Controls.Add(Me.txtBH)
        Me.GroupControl1.Controls.Add(Me.LabelControl2)
        Me.GroupControl1.Controls.Add(Me.CmbMC)
        Me.GroupControl1.Controls.Add(Me.txtGjbh)
        Me.GroupControl1.Controls.Add(Me.LabelControl1)
        Me.GroupControl1.Location = New System.Drawing.Point(1, 1)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(685, 433)
        Me.GroupControl1.TabIndex = 8
        Me.GroupControl1.Text = "اطلاعات دارایی"
        '
        'CheckEditTax
        '
        Me.CheckEditTax.Location = New System.Drawing.Point(0, 23)
        Me.CheckEditTax.Name = "CheckEditTax"
        Me.CheckEditTax.Properties.Caption = "ارزش افزوده"
        Me.CheckEditTax.Size = New System.Drawing.Size(98, 19)
        Me.CheckEditTax.TabIndex = 57
        '
        'TXTPersonDesc
        '
        Me.TXTPersonDesc.Enabled = False
        Me.TXTPersonDesc.Location = New System.Drawing.Point(5, 205)
        Me.TXTPersonDesc.Name = "TXTPersonDesc"
        Me.TXTPersonDesc.Size = New System.Drawing.Size(473, 20)
        Me.TXTPersonDesc.TabIndex = 14
        '
        'TXTPerson
        '
        Me.TXTPerson.Location = New System.Drawing.Point(479, 205)
        Me.TXTPerson.Name = "TXTPerson"
        Me.TXTPerson.Properties.Mask.EditMask = "f0"
        Me.TXTPerson.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TXTPerson.Size = New System.Drawing.Size(99, 20)
        Me.TXTPerson.TabIndex = 13
        '
        'LabelControl23
        '
        Me.LabelControl23.Location = New System.Drawing.Point(582, 208)
        Me.LabelControl23.Name = "LabelControl23"
        Me.LabelControl23.Size = New System.Drawing.Size(90, 13)
        Me.LabelControl23.TabIndex = 42
        Me.LabelControl23.Text = "تفصیل مرکز هزینه :"
        '
        'GroupControl3
        '
        Me.GroupControl3.Controls.Add(Me.CMBZJFF)
        Me.GroupControl3.Controls.Add(Me.TxtJczl)
        Me.GroupControl3.Controls.Add(Me.LabelControl10)
        Me.GroupControl3.Controls.Add(Me.TxtNx)
        Me.GroupControl3.Controls.Add(Me.LabelControl11)
        Me.GroupControl3.Controls.Add(Me.LabelControl20)
        Me.GroupControl3.Location = New System.Drawing.Point(5, 342)
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.Size = New System.Drawing.Size(675, 49)
        Me.GroupControl3.TabIndex = 41
        Me.GroupControl3.Text = "روش محاسبه استهلاک"
        '
        'CMBZJFF
        '
        Me.CMBZJFF.Location = New System.Drawing.Point(365, 23)
        Me.CMBZJFF.Name = "CMBZJFF"
        Me.CMBZJFF.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.CMBZJFF.Properties.Items.AddRange(New Object() {"بدون استهلاک", "روش خط مستقيم (خط مستقيم)", "روش استهلاک نزولي"})
        Me.CMBZJFF.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.CMBZJFF.Size = New System.Drawing.Size(207, 20)
        Me.CMBZJFF.TabIndex = 0
        '
        'TxtJczl
        '
        Me.TxtJczl.EditValue = 0.0R
        Me.TxtJczl.Location = New System.Drawing.Point(105, 23)
        Me.TxtJczl.Name = "TxtJczl"
        Me.TxtJczl.Properties.Mask.EditMask = "n0"
        Me.TxtJczl.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TxtJczl.Size = New System.Drawing.Size(44, 20)
        Me.TxtJczl.TabIndex = 2
        '
        'LabelControl10
        '
        Me.LabelControl10.Location = New System.Drawing.Point(152, 26)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(67, 13)
        Me.LabelControl10.TabIndex = 8
        Me.LabelControl10.Text = "نرخ استهلاک :"
        '
        'TxtNx
        '
        Me.TxtNx.EditValue = 0.0R
        Me.TxtNx.Location = New System.Drawing.Point(225, 23)
        Me.TxtNx.Name = "TxtNx"
        Me.TxtNx.Properties.Mask.EditMask = "n0"
        Me.TxtNx.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TxtNx.Size = New System.Drawing.Size(38, 20)
        Me.TxtNx.TabIndex = 1
        '
        'LabelControl11
        '
        Me.LabelControl11.Location = New System.Drawing.Point(269, 26)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(90, 13)
        Me.LabelControl11.TabIndex = 6
        Me.LabelControl11.Text = "عمر مفید تخمینی :"
        '
        'LabelControl20
        '
        Me.LabelControl20.Location = New System.Drawing.Point(579, 26)
        Me.LabelControl20.Name = "LabelControl20"
        Me.LabelControl20.Size = New System.Drawing.Size(74, 13)
        Me.LabelControl20.TabIndex = 4
        Me.LabelControl20.Text = "روش استهلاک :"
        '
        'dtpRzrq
        '
        Me.dtpRzrq.EditValue = "____/__/__"
        Me.dtpRzrq.Location = New System.Drawing.Point(311, 233)
        Me.dtpRzrq.Name = "dtpRzrq"
        Me.dtpRzrq.Properties.Mask.EditMask = "0000/00/00"
        Me.dtpRzrq.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Simple
        Me.dtpRzrq.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.dtpRzrq.Size = New System.Drawing.Size(81, 20)
        Me.dtpRzrq.TabIndex = 16
        '
        'LabelControl18
        '
        Me.LabelControl18.Location = New System.Drawing.Point(395, 236)
        Me.LabelControl18.Name = "LabelControl18"
        Me.LabelControl18.Size = New System.Drawing.Size(83, 13)
        Me.LabelControl18.TabIndex = 40
        Me.LabelControl18.Text = "تاریخ بهره برداری :"
        '
        'dtpCcrq
        '
        Me.dtpCcrq.EditValue = "____/__/__"
        Me.dtpCcrq.Location = New System.Drawing.Point(497, 233)
        Me.dtpCcrq.Name = "dtpCcrq"
        Me.dtpCcrq.Properties.Mask.EditMask = "0000/00/00"
        Me.dtpCcrq.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Simple
        Me.dtpCcrq.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.dtpCcrq.Size = New System.Drawing.Size(81, 20)
        Me.dtpCcrq.TabIndex = 15
        '
        'LabelControl17
        '
        Me.LabelControl17.Location = New System.Drawing.Point(581, 236)
        Me.LabelControl17.Name = "LabelControl17"
        Me.LabelControl17.Size = New System.Drawing.Size(77, 13)
        Me.LabelControl17.TabIndex = 38
        Me.LabelControl17.Text = "تاریخ خرید/تولید :"
        '
        'txtSccjDesc
        '
        Me.txtSccjDesc.Enabled = False
        Me.txtSccjDesc.Location = New System.Drawing.Point(5, 179)
        Me.txtSccjDesc.Name = "txtSccjDesc"
        Me.txtSccjDesc.Size = New System.Drawing.Size(473, 20)
        Me.txtSccjDesc.TabIndex = 12
        '
        'txtSccj
        '
        Me.txtSccj.Location = New System.Drawing.Point(479, 179)
        Me.txtSccj.Name = "txtSccj"
        Me.txtSccj.Properties.Mask.EditMask = "f0"
        Me.txtSccj.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtSccj.Size = New System.Drawing.Size(99, 20)
        Me.txtSccj.TabIndex = 11
        '
        'LabelControl16
        '
        Me.LabelControl16.Location = New System.Drawing.Point(582, 182)
        Me.LabelControl16.Name = "LabelControl16"
        Me.LabelControl16.Size = New System.Drawing.Size(52, 13)
        Me.LabelControl16.TabIndex = 35
        Me.LabelControl16.Text = "کد شرکت :"
        '
        'txtXH
        '
        Me.txtXH.Location = New System.Drawing.Point(5, 153)
        Me.txtXH.Name = "txtXH"
        Me.txtXH.Size = New System.Drawing.Size(238, 20)
        Me.txtXH.TabIndex = 10
        '
        'LabelControl15
        '
        Me.LabelControl15.Location = New System.Drawing.Point(249, 156)
        Me.LabelControl15.Name = "LabelControl15"
        Me.LabelControl15.Size = New System.Drawing.Size(53, 13)
        Me.LabelControl15.TabIndex = 33
        Me.LabelControl15.Text = "مشخصات :"
        '
        'txtXxpz
        '
        Me.txtXxpz.Location = New System.Drawing.Point(5, 127)
        Me.txtXxpz.Name = "txtXxpz"
        Me.txtXxpz.Size = New System.Drawing.Size(238, 20)
        Me.txtXxpz.TabIndex = 8
        '
        'LabelControl14
        '
        Me.LabelControl14.Location = New System.Drawing.Point(247, 130)
        Me.LabelControl14.Name = "LabelControl14"
        Me.LabelControl14.Size = New System.Drawing.Size(82, 13)
        Me.LabelControl14.TabIndex = 31
        Me.LabelControl14.Text = "جزئیات پیکربندی :"
        '
        'label24
        '
        Me.label24.AutoSize = True
        Me.label24.Location = New System.Drawing.Point(475, 410)
        Me.label24.Name = "label24"
        Me.label24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.label24.Size = New System.Drawing.Size(67, 13)
        Me.label24.TabIndex = 27
        Me.label24.Text = ":کاربر جمعدار"
        Me.label24.Visible = False
        '
        'BTNSave
        '
        Me.BTNSave.ImageOptions.Image = CType(resources.GetObject("BTNSave.ImageOptions.Image"), System.Drawing.Image)
        Me.BTNSave.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.BTNSave.Location = New System.Drawing.Point(66, 405)
        Me.BTNSave.Name = "BTNSave"
        Me.BTNSave.Size = New System.Drawing.Size(55, 23)
        Me.BTNSave.TabIndex = 17
        Me.BTNSave.Text = "ذخیره"
        '
        'dtpLogin
        '
        Me.dtpLogin.AllowPromptAsInput = False
        Me.dtpLogin.BackColor = System.Drawing.Color.White
        Me.dtpLogin.Enabled = False
        Me.dtpLogin.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.dtpLogin.ForeColor = System.Drawing.Color.Black
        Me.dtpLogin.Location = New System.Drawing.Point(548, 407)
        Me.dtpLogin.Mask = "####/##/##"
        Me.dtpLogin.Name = "dtpLogin"
        Me.dtpLogin.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.dtpLogin.Size = New System.Drawing.Size(74, 21)
        Me.dtpLogin.TabIndex = 26
        Me.dtpLogin.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        Me.dtpLogin.Visible = False
        '
        'BTNTag
        '
        Me.BTNTag.ImageOptions.Image = CType(resources.GetObject("BTNTag.ImageOptions.Image"), System.Drawing.Image)
        Me.BTNTag.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.BTNTag.Location = New System.Drawing.Point(370, 49)
        Me.BTNTag.Name = "BTNTag"
        Me.BTNTag.Size = New System.Drawing.Size(66, 20)
        Me.BTNTag.TabIndex = 22
        Me.BTNTag.Text = "ساخت"
        '
        'txtLoginer
        '
        Me.txtLoginer.Enabled = False
        Me.txtLoginer.Location = New System.Drawing.Point(398, 407)
        Me.txtLoginer.Name = "txtLoginer"
        Me.txtLoginer.Size = New System.Drawing.Size(74, 21)
        Me.txtLoginer.TabIndex = 28
        Me.txtLoginer.Visible = False
        '
        'BTNExit
        '
        Me.BTNExit.ImageOptions.Image = CType(resources.GetObject("BTNExit.ImageOptions.Image"), System.Drawing.Image)
        Me.BTNExit.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.BTNExit.Location = New System.Drawing.Point(5, 405)
        Me.BTNExit.Name = "BTNExit"
        Me.BTNExit.Size = New System.Drawing.Size(55, 23)
        Me.BTNExit.TabIndex = 23
        Me.BTNExit.Text = "خروج"
        '
        'GroupControl2
        '
        Me.GroupControl2.Controls.Add(Me.txtValDispose)
        Me.GroupControl2.Controls.Add(Me.LabelControl24)
        Me.GroupControl2.Controls.Add(Me.LabelControl22)
        Me.GroupControl2.Controls.Add(Me.txtLjzj)
        Me.GroupControl2.Controls.Add(Me.txtyz)
        Me.GroupControl2.Controls.Add(Me.LabelControl21)
        Me.GroupControl2.Controls.Add(Me.LabelControl19)
        Me.GroupControl2.Controls.Add(Me.Cmbdw)
        Me.GroupControl2.Controls.Add(Me.txtSL)
        Me.GroupControl2.Controls.Add(Me.LabelControl13)
        Me.GroupControl2.Controls.Add(Me.txtdj)
        Me.GroupControl2.Controls.Add(Me.LabelControl9)
        Me.GroupControl2.Controls.Add(Me.txtJZ)
        Me.GroupControl2.Controls.Add(Me.LabelControl12)
        Me.GroupControl2.Location = New System.Drawing.Point(5, 259)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(675, 77)
        Me.GroupControl2.TabIndex = 9
        Me.GroupControl2.Text = "اطلاعات مالی"
        '
        'txtValDispose
        '
        Me.txtValDispose.EditValue = 0.0R
        Me.txtValDispose.Location = New System.Drawing.Point(251, 49)
        Me.txtValDispose.Name = "txtValDispose"
        Me.txtValDispose.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtValDispose.Properties.Mask.EditMask = "n0"
        Me.txtValDispose.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtValDispose.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtValDispose.Size = New System.Drawing.Size(111, 20)
        Me.txtValDispose.TabIndex = 4
        '
        'LabelControl24
        '
        Me.LabelControl24.Location = New System.Drawing.Point(366, 52)
        Me.LabelControl24.Name = "LabelControl24"
        Me.LabelControl24.Size = New System.Drawing.Size(64, 13)
        Me.LabelControl24.TabIndex = 11
        Me.LabelControl24.Text = "ارزش اسقاط :"
        '
        'LabelControl22
        '
        Me.LabelControl22.Location = New System.Drawing.Point(136, 26)
        Me.LabelControl22.Name = "LabelControl22"
        Me.LabelControl22.Size = New System.Drawing.Size(57, 13)
        Me.LabelControl22.TabIndex = 39
        Me.LabelControl22.Text = "قیمت خرید :"
        '
        'txtLjzj
        '
        Me.txtLjzj.EditValue = 0.0R
        Me.txtLjzj.Location = New System.Drawing.Point(448, 49)
        Me.txtLjzj.Name = "txtLjzj"
        Me.txtLjzj.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtLjzj.Properties.Mask.EditMask = "n0"
        Me.txtLjzj.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtLjzj.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtLjzj.Size = New System.Drawing.Size(111, 20)
        Me.txtLjzj.TabIndex = 3
        '
        'txtyz
        '
        Me.txtyz.Appearance.ForeColor = System.Drawing.Color.Purple
        Me.txtyz.Appearance.Options.UseForeColor = True
        Me.txtyz.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.txtyz.Location = New System.Drawing.Point(20, 26)
        Me.txtyz.Name = "txtyz"
        Me.txtyz.Size = New System.Drawing.Size(110, 13)
        Me.txtyz.TabIndex = 40
        Me.txtyz.Text = "1250000"
        '
        'LabelControl21
        '
        Me.LabelControl21.Location = New System.Drawing.Point(565, 52)
        Me.LabelControl21.Name = "LabelControl21"
        Me.LabelControl21.Size = New System.Drawing.Size(86, 13)
        Me.LabelControl21.TabIndex = 37
        Me.LabelControl21.Text = "استهلاک انباشته :"
        '
        'LabelControl19
        '
        Me.LabelControl19.Location = New System.Drawing.Point(506, 26)
        Me.LabelControl19.Name = "LabelControl19"
        Me.LabelControl19.Size = New System.Drawing.Size(28, 13)
        Me.LabelControl19.TabIndex = 34
        Me.LabelControl19.Text = "واحد :"
        '
        'Cmbdw
        '
        Me.Cmbdw.Location = New System.Drawing.Point(389, 23)
        Me.Cmbdw.Name = "Cmbdw"
        Me.Cmbdw.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.Cmbdw.Properties.NullText = ""
        Me.Cmbdw.Size = New System.Drawing.Size(111, 20)
        Me.Cmbdw.TabIndex = 1
        '
        'txtSL
        '
        Me.txtSL.EditValue = 0.0R
        Me.txtSL.Location = New System.Drawing.Point(557, 23)
        Me.txtSL.Name = "txtSL"
        Me.txtSL.Properties.Mask.EditMask = "n0"
        Me.txtSL.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtSL.Size = New System.Drawing.Size(60, 20)
        Me.txtSL.TabIndex = 0
        '
        'LabelControl13
        '
        Me.LabelControl13.Location = New System.Drawing.Point(621, 26)
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Size = New System.Drawing.Size(30, 13)
        Me.LabelControl13.TabIndex = 31
        Me.LabelControl13.Text = "تعداد :"
        '
        'txtdj
        '
        Me.txtdj.EditValue = 0.0R
        Me.txtdj.Location = New System.Drawing.Point(206, 23)
        Me.txtdj.Name = "txtdj"
        Me.txtdj.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtdj.Properties.Mask.EditMask = "n0"
        Me.txtdj.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtdj.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtdj.Size = New System.Drawing.Size(111, 20)
        Me.txtdj.TabIndex = 2
        '
        'LabelControl9
        '
        Me.LabelControl9.Location = New System.Drawing.Point(320, 26)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(47, 13)
        Me.LabelControl9.TabIndex = 5
        Me.LabelControl9.Text = "فی خرید :"
        '
        'txtJZ
        '
        Me.txtJZ.Appearance.ForeColor = System.Drawing.Color.Purple
        Me.txtJZ.Appearance.Options.UseForeColor = True
        Me.txtJZ.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.txtJZ.Location = New System.Drawing.Point(6, 51)
        Me.txtJZ.Name = "txtJZ"
        Me.txtJZ.Size = New System.Drawing.Size(124, 13)
        Me.txtJZ.TabIndex = 30
        Me.txtJZ.Text = "1250000"
        '
        'LabelControl12
        '
        Me.LabelControl12.Location = New System.Drawing.Point(136, 52)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(63, 13)
        Me.LabelControl12.TabIndex = 29
        Me.LabelControl12.Text = "ارزش دارایی :"
        '
        'label23
        '
        Me.label23.AutoSize = True
        Me.label23.Location = New System.Drawing.Point(626, 410)
        Me.label23.Name = "label23"
        Me.label23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.label23.Size = New System.Drawing.Size(32, 13)
        Me.label23.TabIndex = 25
        Me.label23.Text = ":تاریخ"
        Me.label23.Visible = False
        '
        'cmbBgry
        '
        Me.cmbBgry.Location = New System.Drawing.Point(5, 101)
        Me.cmbBgry.Name = "cmbBgry"
        Me.cmbBgry.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbBgry.Properties.NullText = ""
        Me.cmbBgry.Size = New System.Drawing.Size(238, 20)
        Me.cmbBgry.TabIndex = 6
        '
        'LabelControl8
        '
        Me.LabelControl8.Location = New System.Drawing.Point(247, 104)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(58, 13)
        Me.LabelControl8.TabIndex = 15
        Me.LabelControl8.Text = "سرجمع دار :"
        '
        'cmbCfdd
        '
        Me.cmbCfdd.Location = New System.Drawing.Point(5, 75)
        Me.cmbCfdd.Name = "cmbCfdd"
        Me.cmbCfdd.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbCfdd.Properties.NullText = ""
        Me.cmbCfdd.Size = New System.Drawing.Size(238, 20)
        Me.cmbCfdd.TabIndex = 4
        '
        'LabelControl7
        '
        Me.LabelControl7.Location = New System.Drawing.Point(247, 78)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(68, 13)
        Me.LabelControl7.TabIndex = 13
        Me.LabelControl7.Text = "مکان استقرار :"
        '
        'cmbSyqk
        '
        Me.cmbSyqk.Location = New System.Drawing.Point(340, 153)
        Me.cmbSyqk.Name = "cmbSyqk"
        Me.cmbSyqk.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbSyqk.Properties.NullText = ""
        Me.cmbSyqk.Size = New System.Drawing.Size(238, 20)
        Me.cmbSyqk.TabIndex = 9
        '
        'LabelControl6
        '
        Me.LabelControl6.Location = New System.Drawing.Point(582, 156)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(55, 13)
        Me.LabelControl6.TabIndex = 11
        Me.LabelControl6.Text = "نوع مصرف :"
        '
        'cmbSybm
        '
        Me.cmbSybm.Location = New System.Drawing.Point(340, 127)
        Me.cmbSybm.Name = "cmbSybm"
        Me.cmbSybm.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbSybm.Properties.NullText = ""
        Me.cmbSybm.Size = New System.Drawing.Size(238, 20)
        Me.cmbSybm.TabIndex = 7
        '
        'LabelControl5
        '
        Me.LabelControl5.Location = New System.Drawing.Point(582, 130)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(57, 13)
        Me.LabelControl5.TabIndex = 9
        Me.LabelControl5.Text = "مرکز هزینه :"
        '
        'cmbZjfs
        '
        Me.cmbZjfs.Location = New System.Drawing.Point(340, 101)
        Me.cmbZjfs.Name = "cmbZjfs"
        Me.cmbZjfs.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbZjfs.Properties.NullText = ""
        Me.cmbZjfs.Size = New System.Drawing.Size(238, 20)
        Me.cmbZjfs.TabIndex = 5
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(582, 104)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(46, 13)
        Me.LabelControl4.TabIndex = 7
        Me.LabelControl4.Text = "نوع خرید :"
        '
        'cmbZclb
        '
        Me.cmbZclb.Location = New System.Drawing.Point(340, 75)
        Me.cmbZclb.Name = "cmbZclb"
        Me.cmbZclb.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbZclb.Properties.DataSource = Me.AArzBindingSource
        Me.cmbZclb.Properties.NullText = ""
        Me.cmbZclb.Size = New System.Drawing.Size(238, 20)
        Me.cmbZclb.TabIndex = 3
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(582, 78)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(62, 13)
        Me.LabelControl3.TabIndex = 5
        Me.LabelControl3.Text = "طبقه دارایی :"
        '
        'txtBH
        '
        Me.txtBH.Location = New System.Drawing.Point(442, 49)
        Me.txtBH.Name = "txtBH"
        Me.txtBH.Size = New System.Drawing.Size(136, 20)
        Me.txtBH.TabIndex = 2
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(582, 52)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(61, 13)
        Me.LabelControl2.TabIndex = 3
        Me.LabelControl2.Text = "شماره پلاک :"
        '
        'CmbMC
        '
        Me.CmbMC.Location = New System.Drawing.Point(101, 23)
        Me.CmbMC.Name = "CmbMC"
        Me.CmbMC.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.CmbMC.Properties.NullText = ""
        Me.CmbMC.Size = New System.Drawing.Size(380, 20)
        Me.CmbMC.TabIndex = 1
        '
        'txtGjbh
        '
        Me.txtGjbh.Location = New System.Drawing.Point(479, 23)
        Me.txtGjbh.Name = "txtGjbh"
        Me.txtGjbh.Properties.Mask.EditMask = "f0"
        Me.txtGjbh.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtGjbh.Size = New System.Drawing.Size(99, 20)
        Me.txtGjbh.TabIndex = 0
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(584, 26)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(51, 13)
        Me.LabelControl1.TabIndex = 0
        Me.LabelControl1.Text = "عنوان کالا :"
        '
        'frmEquipmentInsert
        '
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(687, 435)
        Me.Controls.Add(Me.GroupControl1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frmEquipmentInsert"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "معرفی دارایی ثابت"
        CType(Me.errText, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.GroupControl1.PerformLayout()
        CType(Me.CheckEditTax.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXTPersonDesc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXTPerson.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl3.ResumeLayout(False)
        Me.GroupControl3.PerformLayout()
        CType(Me.CMBZJFF.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtJczl.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtNx.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpRzrq.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpCcrq.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSccjDesc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSccj.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtXH.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtXxpz.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        Me.GroupControl2.PerformLayout()
        CType(Me.txtValDispose.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLjzj.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cmbdw.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSL.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtdj.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbBgry.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbCfdd.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbSyqk.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbSybm.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbZjfs.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbZclb.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AArzBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBH.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CmbMC.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGjbh.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents txtdj As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents cmbBgry As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbCfdd As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbSyqk As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbSybm As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbZjfs As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbZclb As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtBH As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents CmbMC As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents txtGjbh As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtJZ As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl12 As DevExpress.XtraEditors.LabelControl
    Public WithEvents dtpLogin As System.Windows.Forms.MaskedTextBox
    Private WithEvents label23 As System.Windows.Forms.Label
    Private WithEvents label24 As System.Windows.Forms.Label
    Private WithEvents txtLoginer As System.Windows.Forms.TextBox
    Friend WithEvents BTNSave As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BTNTag As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BTNExit As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl18 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl17 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtSccjDesc As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtSccj As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl16 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtXH As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl15 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtXxpz As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl14 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents AArzBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents dtpRzrq As DevExpress.XtraEditors.TextEdit
    Friend WithEvents dtpCcrq As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl19 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Cmbdw As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents txtSL As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl13 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl22 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtyz As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtLjzj As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl21 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GroupControl3 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents TxtJczl As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TxtNx As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl11 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl20 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents CMBZJFF As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents TXTPersonDesc As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TXTPerson As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl23 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtValDispose As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl24 As DevExpress.XtraEditors.LabelControl
    Private WithEvents CheckEditTax As DevExpress.XtraEditors.CheckEdit
End Class
End Namespace
