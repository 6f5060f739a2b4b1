Namespace Asset.BaseInfo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBaseInfo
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBaseInfo))
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.LbName = New DevExpress.XtraEditors.ListBoxControl
        Me.TypeCmb = New DevExpress.XtraEditors.ComboBoxEdit
        Me.TXTName = New DevExpress.XtraEditors.TextEdit
        Me.BTNExit = New DevExpress.XtraEditors.SimpleButton
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl
        Me.lbldw = New DevExpress.XtraEditors.LabelControl
        Me.Cmbdw = New DevExpress.XtraEditors.LookUpEdit
        Me.BTNCancel = New DevExpress.XtraEditors.SimpleButton
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.BTNSave = New DevExpress.XtraEditors.SimpleButton
        Me.BTNAdd = New DevExpress.XtraEditors.SimpleButton
        Me.BTNDel = New DevExpress.XtraEditors.SimpleButton
        Me.DefaultLookAndFeel1 = New DevExpress.LookAndFeel.DefaultLookAndFeel(Me.components)
        Me.ApplicationMenu1 = New DevExpress.XtraBars.Ribbon.ApplicationMenu(Me.components)
        Me.ApplicationMenu2 = New DevExpress.XtraBars.Ribbon.ApplicationMenu(Me.components)
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker
        CType(Me.LbName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TypeCmb.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXTName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.Cmbdw.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ApplicationMenu1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ApplicationMenu2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(305, 7)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(38, 13)
        Me.LabelControl1.TabIndex = 17
        Me.LabelControl1.Text = "سرفصل"
        '
        'LbName
        '
        Me.LbName.Appearance.BackColor = System.Drawing.Color.White
        Me.LbName.Appearance.ForeColor = System.Drawing.Color.Black
        Me.LbName.Appearance.Options.UseBackColor = True
        Me.LbName.Appearance.Options.UseForeColor = True
        Me.LbName.HighlightedItemStyle = DevExpress.XtraEditors.HighlightStyle.Skinned
        Me.LbName.IncrementalSearch = True
        Me.LbName.Location = New System.Drawing.Point(8, 33)
        Me.LbName.Name = "LbName"
        Me.LbName.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.LbName.Size = New System.Drawing.Size(338, 274)
        Me.LbName.TabIndex = 16
        '
        'TypeCmb
        '
        Me.TypeCmb.EditValue = "لیست دارایی ها"
        Me.TypeCmb.Location = New System.Drawing.Point(8, 7)
        Me.TypeCmb.Name = "TypeCmb"
        Me.TypeCmb.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TypeCmb.Properties.Items.AddRange(New Object() {"لیست دارایی ها", "انواع خرید ها", "لیست مرکز هزینه ها", "لیست انواع مصرف", "لیست اماکن استقرار", "لیست جمعدارها", "تعریف واحد ها", "انواع حذف"})
        Me.TypeCmb.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.TypeCmb.Size = New System.Drawing.Size(294, 20)
        Me.TypeCmb.TabIndex = 15
        '
        'TXTName
        '
        Me.TXTName.Location = New System.Drawing.Point(5, 23)
        Me.TXTName.Name = "TXTName"
        Me.TXTName.Size = New System.Drawing.Size(296, 20)
        Me.TXTName.TabIndex = 9
        '
        'BTNExit
        '
        Me.BTNExit.ImageOptions.Image = CType(resources.GetObject("BTNExit.ImageOptions.Image"), System.Drawing.Image)
        Me.BTNExit.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.BTNExit.Location = New System.Drawing.Point(8, 313)
        Me.BTNExit.Name = "BTNExit"
        Me.BTNExit.Size = New System.Drawing.Size(55, 23)
        Me.BTNExit.TabIndex = 19
        Me.BTNExit.Text = "خروج"
        '
        'GroupControl1
        '
        Me.GroupControl1.Controls.Add(Me.lbldw)
        Me.GroupControl1.Controls.Add(Me.Cmbdw)
        Me.GroupControl1.Controls.Add(Me.BTNCancel)
        Me.GroupControl1.Controls.Add(Me.LabelControl2)
        Me.GroupControl1.Controls.Add(Me.BTNSave)
        Me.GroupControl1.Controls.Add(Me.TXTName)
        Me.GroupControl1.Controls.Add(Me.BTNAdd)
        Me.GroupControl1.Location = New System.Drawing.Point(8, 342)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(338, 78)
        Me.GroupControl1.TabIndex = 18
        Me.GroupControl1.Text = "افزون به لیست"
        '
        'lbldw
        '
        Me.lbldw.Location = New System.Drawing.Point(304, 52)
        Me.lbldw.Name = "lbldw"
        Me.lbldw.Size = New System.Drawing.Size(28, 13)
        Me.lbldw.TabIndex = 36
        Me.lbldw.Text = "واحد :"
        Me.lbldw.Visible = False
        '
        'Cmbdw
        '
        Me.Cmbdw.Location = New System.Drawing.Point(217, 49)
        Me.Cmbdw.Name = "Cmbdw"
        Me.Cmbdw.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.Cmbdw.Properties.NullText = ""
        Me.Cmbdw.Size = New System.Drawing.Size(84, 20)
        Me.Cmbdw.TabIndex = 35
        Me.Cmbdw.Visible = False
        '
        'BTNCancel
        '
        Me.BTNCancel.ImageOptions.Image = CType(resources.GetObject("BTNCancel.ImageOptions.Image"), System.Drawing.Image)
        Me.BTNCancel.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.BTNCancel.Location = New System.Drawing.Point(66, 49)
        Me.BTNCancel.Name = "BTNCancel"
        Me.BTNCancel.Size = New System.Drawing.Size(64, 23)
        Me.BTNCancel.TabIndex = 14
        Me.BTNCancel.Text = "انصراف"
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(304, 26)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(33, 13)
        Me.LabelControl2.TabIndex = 10
        Me.LabelControl2.Text = "عنوان :"
        '
        'BTNSave
        '
        Me.BTNSave.ImageOptions.Image = CType(resources.GetObject("BTNSave.ImageOptions.Image"), System.Drawing.Image)
        Me.BTNSave.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.BTNSave.Location = New System.Drawing.Point(5, 49)
        Me.BTNSave.Name = "BTNSave"
        Me.BTNSave.Size = New System.Drawing.Size(55, 23)
        Me.BTNSave.TabIndex = 13
        Me.BTNSave.Text = "ذخیره"
        '
        'BTNAdd
        '
        Me.BTNAdd.ImageOptions.Image = CType(resources.GetObject("BTNAdd.ImageOptions.Image"), System.Drawing.Image)
        Me.BTNAdd.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.BTNAdd.Location = New System.Drawing.Point(136, 49)
        Me.BTNAdd.Name = "BTNAdd"
        Me.BTNAdd.Size = New System.Drawing.Size(55, 23)
        Me.BTNAdd.TabIndex = 12
        Me.BTNAdd.Text = "جدید"
        '
        'BTNDel
        '
        Me.BTNDel.ImageOptions.Image = CType(resources.GetObject("BTNDel.ImageOptions.Image"), System.Drawing.Image)
        Me.BTNDel.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.BTNDel.Location = New System.Drawing.Point(291, 313)
        Me.BTNDel.Name = "BTNDel"
        Me.BTNDel.Size = New System.Drawing.Size(55, 23)
        Me.BTNDel.TabIndex = 20
        Me.BTNDel.Text = "حذف"
        '
        'ApplicationMenu1
        '
        Me.ApplicationMenu1.Name = "ApplicationMenu1"
        '
        'ApplicationMenu2
        '
        Me.ApplicationMenu2.Name = "ApplicationMenu2"
        '
        'frmBaseInfo
        '
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(353, 428)
        Me.Controls.Add(Me.LabelControl1)
        Me.Controls.Add(Me.LbName)
        Me.Controls.Add(Me.TypeCmb)
        Me.Controls.Add(Me.BTNExit)
        Me.Controls.Add(Me.GroupControl1)
        Me.Controls.Add(Me.BTNDel)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "frmBaseInfo"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "اطلاعات پایه"
        CType(Me.LbName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TypeCmb.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXTName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.GroupControl1.PerformLayout()
        CType(Me.Cmbdw.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ApplicationMenu1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ApplicationMenu2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LbName As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents TypeCmb As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents TXTName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents BTNExit As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents BTNSave As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BTNDel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BTNCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BTNAdd As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents DefaultLookAndFeel1 As DevExpress.LookAndFeel.DefaultLookAndFeel
    Friend WithEvents ApplicationMenu1 As DevExpress.XtraBars.Ribbon.ApplicationMenu
    Friend WithEvents ApplicationMenu2 As DevExpress.XtraBars.Ribbon.ApplicationMenu
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents lbldw As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Cmbdw As DevExpress.XtraEditors.LookUpEdit
End Class
End Namespace
