<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMethodEdit
#Region "Windows Form Designer generated code "
    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
	''<summary>
	''Required for the Windows Form Designer support
	''</summary>
	''<remarks>
	''NOTE: The following procedure is required by the Windows Form Designer
	''It can be modified using the Windows Form Designer. 
	''Do not modify it using the code editor.
	''</remarks>
    Public ToolTip1 As System.Windows.Forms.ToolTip
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMethodEdit))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.PrintPreview = New System.Windows.Forms.Button
        Me.cmdDel = New System.Windows.Forms.Button
        Me.cmdNew = New System.Windows.Forms.Button
        Me.cmdSave = New System.Windows.Forms.Button
        Me.cmdLike = New System.Windows.Forms.Button
        Me.cmdExit = New System.Windows.Forms.Button
        Me.CrystalReport1 = New AxCrystal.AxCrystalReport
        Me._Frame1_0 = New System.Windows.Forms.GroupBox
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer
        Me.Frame2 = New System.Windows.Forms.GroupBox
        Me.OptForm = New System.Windows.Forms.RadioButton
        Me.optMethod = New System.Windows.Forms.RadioButton
        Me.Label4 = New System.Windows.Forms.Label
        Me.Frame3 = New System.Windows.Forms.GroupBox
        Me.TypeNo = New System.Windows.Forms.ComboBox
        Me.txtTypeNo = New System.Windows.Forms.TextBox
        Me.cmbModal = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.ReportId = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.GOrder = New System.Windows.Forms.TextBox
        Me.ReportName = New System.Windows.Forms.Label
        Me.GName = New System.Windows.Forms.TextBox
        Me.GCode = New System.Windows.Forms.TextBox
        Me.SplitContainer3 = New System.Windows.Forms.SplitContainer
        Me.Frame4 = New System.Windows.Forms.GroupBox
        Me.txtCopyTo = New System.Windows.Forms.TextBox
        Me.txtOK5 = New System.Windows.Forms.TextBox
        Me.txtOK4 = New System.Windows.Forms.TextBox
        Me.txtOK3 = New System.Windows.Forms.TextBox
        Me.txtOK2 = New System.Windows.Forms.TextBox
        Me.txtOK1 = New System.Windows.Forms.TextBox
        Me.lblCopyTo = New System.Windows.Forms.Label
        Me.lblOK5 = New System.Windows.Forms.Label
        Me.lblOK4 = New System.Windows.Forms.Label
        Me.lblOK3 = New System.Windows.Forms.Label
        Me.lblOK2 = New System.Windows.Forms.Label
        Me.lblOK1 = New System.Windows.Forms.Label
        Me.fgMethodDetail = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
        Me.BndBaseType = New System.Windows.Forms.BindingSource(Me.components)
        Me.Frame1 = New Microsoft.VisualBasic.Compatibility.VB6.GroupBoxArray(Me.components)
        CType(Me.CrystalReport1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._Frame1_0.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me.Frame3.SuspendLayout()
        Me.SplitContainer3.Panel1.SuspendLayout()
        Me.SplitContainer3.Panel2.SuspendLayout()
        Me.SplitContainer3.SuspendLayout()
        Me.Frame4.SuspendLayout()
        CType(Me.fgMethodDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BndBaseType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Frame1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PrintPreview
        '
        Me.PrintPreview.BackColor = System.Drawing.Color.White
        Me.PrintPreview.Cursor = System.Windows.Forms.Cursors.Default
        Me.PrintPreview.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PrintPreview.Image = CType(resources.GetObject("PrintPreview.Image"), System.Drawing.Image)
        Me.PrintPreview.Location = New System.Drawing.Point(18, 35)
        Me.PrintPreview.Name = "PrintPreview"
        Me.PrintPreview.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.PrintPreview.Size = New System.Drawing.Size(25, 23)
        Me.PrintPreview.TabIndex = 5
        Me.PrintPreview.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.PrintPreview, "Print Preview ... ")
        Me.PrintPreview.UseVisualStyleBackColor = False
        '
        'cmdDel
        '
        Me.cmdDel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDel.Image = CType(resources.GetObject("cmdDel.Image"), System.Drawing.Image)
        Me.cmdDel.Location = New System.Drawing.Point(167, 8)
        Me.cmdDel.Name = "cmdDel"
        Me.cmdDel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDel.Size = New System.Drawing.Size(73, 41)
        Me.cmdDel.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.cmdDel, "حذف")
        Me.cmdDel.UseVisualStyleBackColor = False
        '
        'cmdNew
        '
        Me.cmdNew.BackColor = System.Drawing.SystemColors.Control
        Me.cmdNew.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdNew.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdNew.Image = CType(resources.GetObject("cmdNew.Image"), System.Drawing.Image)
        Me.cmdNew.Location = New System.Drawing.Point(243, 8)
        Me.cmdNew.Name = "cmdNew"
        Me.cmdNew.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdNew.Size = New System.Drawing.Size(73, 41)
        Me.cmdNew.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.cmdNew, "جديد/بازيابي")
        Me.cmdNew.UseVisualStyleBackColor = False
        '
        'cmdSave
        '
        Me.cmdSave.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSave.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSave.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSave.Image = CType(resources.GetObject("cmdSave.Image"), System.Drawing.Image)
        Me.cmdSave.Location = New System.Drawing.Point(319, 8)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSave.Size = New System.Drawing.Size(73, 41)
        Me.cmdSave.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.cmdSave, "ثبت")
        Me.cmdSave.UseVisualStyleBackColor = False
        '
        'cmdLike
        '
        Me.cmdLike.BackColor = System.Drawing.SystemColors.Control
        Me.cmdLike.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdLike.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdLike.Image = CType(resources.GetObject("cmdLike.Image"), System.Drawing.Image)
        Me.cmdLike.Location = New System.Drawing.Point(91, 8)
        Me.cmdLike.Name = "cmdLike"
        Me.cmdLike.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdLike.Size = New System.Drawing.Size(73, 41)
        Me.cmdLike.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.cmdLike, "مشابه")
        Me.cmdLike.UseVisualStyleBackColor = False
        '
        'cmdExit
        '
        Me.cmdExit.BackColor = System.Drawing.SystemColors.Control
        Me.cmdExit.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdExit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdExit.Image = CType(resources.GetObject("cmdExit.Image"), System.Drawing.Image)
        Me.cmdExit.Location = New System.Drawing.Point(15, 8)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdExit.Size = New System.Drawing.Size(73, 41)
        Me.cmdExit.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.cmdExit, "خروج")
        Me.cmdExit.UseVisualStyleBackColor = False
        '
        'CrystalReport1
        '
        Me.CrystalReport1.Enabled = True
        Me.CrystalReport1.Location = New System.Drawing.Point(502, 3)
        Me.CrystalReport1.Name = "CrystalReport1"
        Me.CrystalReport1.OcxState = CType(resources.GetObject("CrystalReport1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.CrystalReport1.Size = New System.Drawing.Size(28, 28)
        Me.CrystalReport1.TabIndex = 9
        '
        '_Frame1_0
        '
        Me._Frame1_0.BackColor = System.Drawing.SystemColors.Control
        Me._Frame1_0.Controls.Add(Me.SplitContainer1)
        Me._Frame1_0.Dock = System.Windows.Forms.DockStyle.Fill
        Me._Frame1_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.SetIndex(Me._Frame1_0, CType(0, Short))
        Me._Frame1_0.Location = New System.Drawing.Point(0, 0)
        Me._Frame1_0.Name = "_Frame1_0"
        Me._Frame1_0.Padding = New System.Windows.Forms.Padding(0)
        Me._Frame1_0.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._Frame1_0.Size = New System.Drawing.Size(705, 601)
        Me._Frame1_0.TabIndex = 0
        Me._Frame1_0.TabStop = False
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.SplitContainer1.IsSplitterFixed = True
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 14)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.SplitContainer2)
        Me.SplitContainer1.Panel1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.cmdDel)
        Me.SplitContainer1.Panel2.Controls.Add(Me.cmdNew)
        Me.SplitContainer1.Panel2.Controls.Add(Me.cmdSave)
        Me.SplitContainer1.Panel2.Controls.Add(Me.cmdExit)
        Me.SplitContainer1.Panel2.Controls.Add(Me.cmdLike)
        Me.SplitContainer1.Panel2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.SplitContainer1.Size = New System.Drawing.Size(705, 587)
        Me.SplitContainer1.SplitterDistance = 527
        Me.SplitContainer1.TabIndex = 34
        '
        'SplitContainer2
        '
        Me.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer2.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer2.IsSplitterFixed = True
        Me.SplitContainer2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer2.Name = "SplitContainer2"
        Me.SplitContainer2.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.Controls.Add(Me.CrystalReport1)
        Me.SplitContainer2.Panel1.Controls.Add(Me.Frame2)
        Me.SplitContainer2.Panel1.Controls.Add(Me.Label4)
        Me.SplitContainer2.Panel1.Controls.Add(Me.Frame3)
        Me.SplitContainer2.Panel1.Controls.Add(Me.Label5)
        Me.SplitContainer2.Panel1.Controls.Add(Me.PrintPreview)
        Me.SplitContainer2.Panel1.Controls.Add(Me.Label2)
        Me.SplitContainer2.Panel1.Controls.Add(Me.ReportId)
        Me.SplitContainer2.Panel1.Controls.Add(Me.Label3)
        Me.SplitContainer2.Panel1.Controls.Add(Me.GOrder)
        Me.SplitContainer2.Panel1.Controls.Add(Me.ReportName)
        Me.SplitContainer2.Panel1.Controls.Add(Me.GName)
        Me.SplitContainer2.Panel1.Controls.Add(Me.GCode)
        Me.SplitContainer2.Panel1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.Controls.Add(Me.SplitContainer3)
        Me.SplitContainer2.Panel2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.SplitContainer2.Size = New System.Drawing.Size(705, 527)
        Me.SplitContainer2.SplitterDistance = 107
        Me.SplitContainer2.TabIndex = 0
        '
        'Frame2
        '
        Me.Frame2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.OptForm)
        Me.Frame2.Controls.Add(Me.optMethod)
        Me.Frame2.ForeColor = System.Drawing.Color.Red
        Me.Frame2.Location = New System.Drawing.Point(542, 55)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Frame2.Size = New System.Drawing.Size(153, 47)
        Me.Frame2.TabIndex = 6
        Me.Frame2.TabStop = False
        Me.Frame2.Text = " جنس "
        '
        'OptForm
        '
        Me.OptForm.BackColor = System.Drawing.SystemColors.Control
        Me.OptForm.Cursor = System.Windows.Forms.Cursors.Default
        Me.OptForm.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OptForm.Location = New System.Drawing.Point(1, 18)
        Me.OptForm.Name = "OptForm"
        Me.OptForm.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.OptForm.Size = New System.Drawing.Size(60, 21)
        Me.OptForm.TabIndex = 1
        Me.OptForm.TabStop = True
        Me.OptForm.Text = "فرم"
        Me.OptForm.UseVisualStyleBackColor = False
        '
        'optMethod
        '
        Me.optMethod.BackColor = System.Drawing.SystemColors.Control
        Me.optMethod.Checked = True
        Me.optMethod.Cursor = System.Windows.Forms.Cursors.Default
        Me.optMethod.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optMethod.Location = New System.Drawing.Point(78, 18)
        Me.optMethod.Name = "optMethod"
        Me.optMethod.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.optMethod.Size = New System.Drawing.Size(59, 21)
        Me.optMethod.TabIndex = 0
        Me.optMethod.TabStop = True
        Me.optMethod.Text = "روش"
        Me.optMethod.UseVisualStyleBackColor = False
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(626, 11)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label4.Size = New System.Drawing.Size(28, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "کد  :"
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.SystemColors.Control
        Me.Frame3.Controls.Add(Me.TypeNo)
        Me.Frame3.Controls.Add(Me.txtTypeNo)
        Me.Frame3.Controls.Add(Me.cmbModal)
        Me.Frame3.Controls.Add(Me.Label6)
        Me.Frame3.Controls.Add(Me.Label1)
        Me.Frame3.ForeColor = System.Drawing.Color.Blue
        Me.Frame3.Location = New System.Drawing.Point(10, 55)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Frame3.Size = New System.Drawing.Size(527, 47)
        Me.Frame3.TabIndex = 7
        Me.Frame3.TabStop = False
        Me.Frame3.Text = " مشخصات فرم "
        '
        'TypeNo
        '
        Me.TypeNo.FormattingEnabled = True
        Me.TypeNo.Location = New System.Drawing.Point(8, 18)
        Me.TypeNo.Name = "TypeNo"
        Me.TypeNo.Size = New System.Drawing.Size(244, 21)
        Me.TypeNo.TabIndex = 13
        '
        'txtTypeNo
        '
        Me.txtTypeNo.AcceptsReturn = True
        Me.txtTypeNo.BackColor = System.Drawing.SystemColors.Window
        Me.txtTypeNo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTypeNo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTypeNo.Location = New System.Drawing.Point(258, 18)
        Me.txtTypeNo.MaxLength = 4
        Me.txtTypeNo.Name = "txtTypeNo"
        Me.txtTypeNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTypeNo.Size = New System.Drawing.Size(52, 21)
        Me.txtTypeNo.TabIndex = 1
        '
        'cmbModal
        '
        Me.cmbModal.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbModal.BackColor = System.Drawing.SystemColors.Window
        Me.cmbModal.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbModal.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbModal.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbModal.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbModal.Items.AddRange(New Object() {"مبنا", "رسيد", "تحويل", "فاکتور"})
        Me.cmbModal.Location = New System.Drawing.Point(368, 18)
        Me.cmbModal.Name = "cmbModal"
        Me.cmbModal.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmbModal.Size = New System.Drawing.Size(115, 21)
        Me.cmbModal.TabIndex = 0
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(316, 20)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(44, 13)
        Me.Label6.TabIndex = 4
        Me.Label6.Text = ": شماره"
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(489, 21)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(29, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = ": نوع"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(440, 11)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label5.Size = New System.Drawing.Size(30, 13)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "نام  :"
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(626, 35)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label2.Size = New System.Drawing.Size(72, 13)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "شماره ترتيب :"
        '
        'ReportId
        '
        Me.ReportId.AcceptsReturn = True
        Me.ReportId.BackColor = System.Drawing.SystemColors.Window
        Me.ReportId.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ReportId.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ReportId.Location = New System.Drawing.Point(344, 33)
        Me.ReportId.MaxLength = 10
        Me.ReportId.Name = "ReportId"
        Me.ReportId.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ReportId.Size = New System.Drawing.Size(90, 21)
        Me.ReportId.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(440, 35)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label3.Size = New System.Drawing.Size(91, 13)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "شماره فرم چاپي :"
        '
        'GOrder
        '
        Me.GOrder.AcceptsReturn = True
        Me.GOrder.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GOrder.BackColor = System.Drawing.SystemColors.Window
        Me.GOrder.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.GOrder.ForeColor = System.Drawing.SystemColors.WindowText
        Me.GOrder.Location = New System.Drawing.Point(544, 33)
        Me.GOrder.MaxLength = 10
        Me.GOrder.Name = "GOrder"
        Me.GOrder.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GOrder.Size = New System.Drawing.Size(76, 21)
        Me.GOrder.TabIndex = 2
        '
        'ReportName
        '
        Me.ReportName.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.ReportName.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ReportName.Cursor = System.Windows.Forms.Cursors.Default
        Me.ReportName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ReportName.Location = New System.Drawing.Point(49, 33)
        Me.ReportName.Name = "ReportName"
        Me.ReportName.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ReportName.Size = New System.Drawing.Size(289, 21)
        Me.ReportName.TabIndex = 4
        Me.ReportName.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'GName
        '
        Me.GName.AcceptsReturn = True
        Me.GName.BackColor = System.Drawing.SystemColors.Window
        Me.GName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.GName.ForeColor = System.Drawing.SystemColors.WindowText
        Me.GName.Location = New System.Drawing.Point(18, 9)
        Me.GName.MaxLength = 50
        Me.GName.Name = "GName"
        Me.GName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GName.Size = New System.Drawing.Size(416, 21)
        Me.GName.TabIndex = 1
        Me.GName.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GCode
        '
        Me.GCode.AcceptsReturn = True
        Me.GCode.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GCode.BackColor = System.Drawing.SystemColors.Window
        Me.GCode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.GCode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.GCode.Location = New System.Drawing.Point(544, 9)
        Me.GCode.MaxLength = 10
        Me.GCode.Name = "GCode"
        Me.GCode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GCode.Size = New System.Drawing.Size(76, 21)
        Me.GCode.TabIndex = 0
        '
        'SplitContainer3
        '
        Me.SplitContainer3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer3.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer3.IsSplitterFixed = True
        Me.SplitContainer3.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer3.Name = "SplitContainer3"
        Me.SplitContainer3.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer3.Panel1
        '
        Me.SplitContainer3.Panel1.Controls.Add(Me.Frame4)
        Me.SplitContainer3.Panel1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        '
        'SplitContainer3.Panel2
        '
        Me.SplitContainer3.Panel2.Controls.Add(Me.fgMethodDetail)
        Me.SplitContainer3.Panel2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.SplitContainer3.Size = New System.Drawing.Size(705, 416)
        Me.SplitContainer3.SplitterDistance = 119
        Me.SplitContainer3.TabIndex = 34
        '
        'Frame4
        '
        Me.Frame4.BackColor = System.Drawing.SystemColors.Control
        Me.Frame4.Controls.Add(Me.txtCopyTo)
        Me.Frame4.Controls.Add(Me.txtOK5)
        Me.Frame4.Controls.Add(Me.txtOK4)
        Me.Frame4.Controls.Add(Me.txtOK3)
        Me.Frame4.Controls.Add(Me.txtOK2)
        Me.Frame4.Controls.Add(Me.txtOK1)
        Me.Frame4.Controls.Add(Me.lblCopyTo)
        Me.Frame4.Controls.Add(Me.lblOK5)
        Me.Frame4.Controls.Add(Me.lblOK4)
        Me.Frame4.Controls.Add(Me.lblOK3)
        Me.Frame4.Controls.Add(Me.lblOK2)
        Me.Frame4.Controls.Add(Me.lblOK1)
        Me.Frame4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Frame4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Frame4.Location = New System.Drawing.Point(0, 0)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Frame4.Size = New System.Drawing.Size(705, 119)
        Me.Frame4.TabIndex = 0
        Me.Frame4.TabStop = False
        '
        'txtCopyTo
        '
        Me.txtCopyTo.AcceptsReturn = True
        Me.txtCopyTo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCopyTo.BackColor = System.Drawing.SystemColors.Window
        Me.txtCopyTo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCopyTo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCopyTo.Location = New System.Drawing.Point(8, 13)
        Me.txtCopyTo.MaxLength = 250
        Me.txtCopyTo.Name = "txtCopyTo"
        Me.txtCopyTo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCopyTo.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtCopyTo.Size = New System.Drawing.Size(603, 21)
        Me.txtCopyTo.TabIndex = 0
        Me.txtCopyTo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtOK5
        '
        Me.txtOK5.AcceptsReturn = True
        Me.txtOK5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtOK5.BackColor = System.Drawing.SystemColors.Window
        Me.txtOK5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtOK5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtOK5.Location = New System.Drawing.Point(368, 93)
        Me.txtOK5.MaxLength = 50
        Me.txtOK5.Name = "txtOK5"
        Me.txtOK5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtOK5.Size = New System.Drawing.Size(242, 21)
        Me.txtOK5.TabIndex = 5
        Me.txtOK5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtOK4
        '
        Me.txtOK4.AcceptsReturn = True
        Me.txtOK4.BackColor = System.Drawing.SystemColors.Window
        Me.txtOK4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtOK4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtOK4.Location = New System.Drawing.Point(8, 66)
        Me.txtOK4.MaxLength = 50
        Me.txtOK4.Name = "txtOK4"
        Me.txtOK4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtOK4.Size = New System.Drawing.Size(242, 21)
        Me.txtOK4.TabIndex = 4
        Me.txtOK4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtOK3
        '
        Me.txtOK3.AcceptsReturn = True
        Me.txtOK3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtOK3.BackColor = System.Drawing.SystemColors.Window
        Me.txtOK3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtOK3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtOK3.Location = New System.Drawing.Point(368, 66)
        Me.txtOK3.MaxLength = 50
        Me.txtOK3.Name = "txtOK3"
        Me.txtOK3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtOK3.Size = New System.Drawing.Size(242, 21)
        Me.txtOK3.TabIndex = 3
        Me.txtOK3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtOK2
        '
        Me.txtOK2.AcceptsReturn = True
        Me.txtOK2.BackColor = System.Drawing.SystemColors.Window
        Me.txtOK2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtOK2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtOK2.Location = New System.Drawing.Point(8, 40)
        Me.txtOK2.MaxLength = 50
        Me.txtOK2.Name = "txtOK2"
        Me.txtOK2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtOK2.Size = New System.Drawing.Size(242, 21)
        Me.txtOK2.TabIndex = 2
        Me.txtOK2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtOK1
        '
        Me.txtOK1.AcceptsReturn = True
        Me.txtOK1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtOK1.BackColor = System.Drawing.SystemColors.Window
        Me.txtOK1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtOK1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtOK1.Location = New System.Drawing.Point(368, 40)
        Me.txtOK1.MaxLength = 50
        Me.txtOK1.Name = "txtOK1"
        Me.txtOK1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtOK1.Size = New System.Drawing.Size(242, 21)
        Me.txtOK1.TabIndex = 1
        Me.txtOK1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblCopyTo
        '
        Me.lblCopyTo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCopyTo.AutoSize = True
        Me.lblCopyTo.BackColor = System.Drawing.SystemColors.Control
        Me.lblCopyTo.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCopyTo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCopyTo.Location = New System.Drawing.Point(616, 15)
        Me.lblCopyTo.Name = "lblCopyTo"
        Me.lblCopyTo.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblCopyTo.Size = New System.Drawing.Size(61, 13)
        Me.lblCopyTo.TabIndex = 6
        Me.lblCopyTo.Text = "توزيع نسخ :"
        '
        'lblOK5
        '
        Me.lblOK5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblOK5.AutoSize = True
        Me.lblOK5.BackColor = System.Drawing.SystemColors.Control
        Me.lblOK5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOK5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblOK5.Location = New System.Drawing.Point(616, 95)
        Me.lblOK5.Name = "lblOK5"
        Me.lblOK5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblOK5.Size = New System.Drawing.Size(56, 13)
        Me.lblOK5.TabIndex = 9
        Me.lblOK5.Text = "امضاء (5) :"
        '
        'lblOK4
        '
        Me.lblOK4.AutoSize = True
        Me.lblOK4.BackColor = System.Drawing.SystemColors.Control
        Me.lblOK4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOK4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblOK4.Location = New System.Drawing.Point(256, 68)
        Me.lblOK4.Name = "lblOK4"
        Me.lblOK4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblOK4.Size = New System.Drawing.Size(56, 13)
        Me.lblOK4.TabIndex = 11
        Me.lblOK4.Text = "امضاء (4) :"
        '
        'lblOK3
        '
        Me.lblOK3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblOK3.AutoSize = True
        Me.lblOK3.BackColor = System.Drawing.SystemColors.Control
        Me.lblOK3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOK3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblOK3.Location = New System.Drawing.Point(616, 68)
        Me.lblOK3.Name = "lblOK3"
        Me.lblOK3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblOK3.Size = New System.Drawing.Size(56, 13)
        Me.lblOK3.TabIndex = 8
        Me.lblOK3.Text = "امضاء (3) :"
        '
        'lblOK2
        '
        Me.lblOK2.AutoSize = True
        Me.lblOK2.BackColor = System.Drawing.SystemColors.Control
        Me.lblOK2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOK2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblOK2.Location = New System.Drawing.Point(256, 42)
        Me.lblOK2.Name = "lblOK2"
        Me.lblOK2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblOK2.Size = New System.Drawing.Size(56, 13)
        Me.lblOK2.TabIndex = 10
        Me.lblOK2.Text = "امضاء (2) :"
        '
        'lblOK1
        '
        Me.lblOK1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblOK1.AutoSize = True
        Me.lblOK1.BackColor = System.Drawing.SystemColors.Control
        Me.lblOK1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOK1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblOK1.Location = New System.Drawing.Point(616, 42)
        Me.lblOK1.Name = "lblOK1"
        Me.lblOK1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblOK1.Size = New System.Drawing.Size(56, 13)
        Me.lblOK1.TabIndex = 7
        Me.lblOK1.Text = "امضاء (1) :"
        '
        'fgMethodDetail
        '
        Me.fgMethodDetail.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.XpThemes
        Me.fgMethodDetail.Cols = 5
        Me.fgMethodDetail.ColumnInfo = resources.GetString("fgMethodDetail.ColumnInfo")
        Me.fgMethodDetail.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fgMethodDetail.Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDKbdMouse
        Me.fgMethodDetail.ExplorerBar = C1.Win.C1FlexGrid.Classic.ExplorerBarSettings.flexExSortShow
        Me.fgMethodDetail.ExtendLastCol = True
        Me.fgMethodDetail.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.fgMethodDetail.GridColorFixed = System.Drawing.SystemColors.ControlDark
        Me.fgMethodDetail.Location = New System.Drawing.Point(0, 0)
        Me.fgMethodDetail.Name = "fgMethodDetail"
        Me.fgMethodDetail.NodeClosedPicture = Nothing
        Me.fgMethodDetail.NodeOpenPicture = Nothing
        Me.fgMethodDetail.OutlineCol = -1
        Me.fgMethodDetail.Rows = 2
        Me.fgMethodDetail.Size = New System.Drawing.Size(705, 293)
        Me.fgMethodDetail.StyleInfo = resources.GetString("fgMethodDetail.StyleInfo")
        Me.fgMethodDetail.TabIndex = 0
        Me.fgMethodDetail.TreeColor = System.Drawing.Color.DarkGray
        Me.fgMethodDetail.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2010Silver
        '
        'frmMethodEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.cmdExit
        Me.ClientSize = New System.Drawing.Size(705, 601)
        Me.Controls.Add(Me._Frame1_0)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Location = New System.Drawing.Point(3, 29)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMethodEdit"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.WindowsDefaultBounds
        Me.Tag = "10255"
        Me.Text = "روشهاي گردش اطلاعات"
        CType(Me.CrystalReport1, System.ComponentModel.ISupportInitialize).EndInit()
        Me._Frame1_0.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel1.PerformLayout()
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        Me.SplitContainer2.ResumeLayout(False)
        Me.Frame2.ResumeLayout(False)
        Me.Frame3.ResumeLayout(False)
        Me.Frame3.PerformLayout()
        Me.SplitContainer3.Panel1.ResumeLayout(False)
        Me.SplitContainer3.Panel2.ResumeLayout(False)
        Me.SplitContainer3.ResumeLayout(False)
        Me.Frame4.ResumeLayout(False)
        Me.Frame4.PerformLayout()
        CType(Me.fgMethodDetail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BndBaseType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Frame1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents CrystalReport1 As AxCrystal.AxCrystalReport
    Public WithEvents cmdDel As System.Windows.Forms.Button
    Public WithEvents cmdNew As System.Windows.Forms.Button
    Public WithEvents cmdSave As System.Windows.Forms.Button
    Public WithEvents cmdLike As System.Windows.Forms.Button
    Public WithEvents cmdExit As System.Windows.Forms.Button
    Public WithEvents txtTypeNo As System.Windows.Forms.TextBox
    Public WithEvents cmbModal As System.Windows.Forms.ComboBox
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Frame3 As System.Windows.Forms.GroupBox
    Public WithEvents PrintPreview As System.Windows.Forms.Button
    Public WithEvents ReportId As System.Windows.Forms.TextBox
    Public WithEvents GOrder As System.Windows.Forms.TextBox
    Public WithEvents OptForm As System.Windows.Forms.RadioButton
    Public WithEvents optMethod As System.Windows.Forms.RadioButton
    Public WithEvents Frame2 As System.Windows.Forms.GroupBox
    Public WithEvents GCode As System.Windows.Forms.TextBox
    Public WithEvents GName As System.Windows.Forms.TextBox
    Public WithEvents txtCopyTo As System.Windows.Forms.TextBox
    Public WithEvents txtOK5 As System.Windows.Forms.TextBox
    Public WithEvents txtOK4 As System.Windows.Forms.TextBox
    Public WithEvents txtOK3 As System.Windows.Forms.TextBox
    Public WithEvents txtOK2 As System.Windows.Forms.TextBox
    Public WithEvents txtOK1 As System.Windows.Forms.TextBox
    Public WithEvents lblCopyTo As System.Windows.Forms.Label
    Public WithEvents lblOK5 As System.Windows.Forms.Label
    Public WithEvents lblOK4 As System.Windows.Forms.Label
    Public WithEvents lblOK3 As System.Windows.Forms.Label
    Public WithEvents lblOK2 As System.Windows.Forms.Label
    Public WithEvents lblOK1 As System.Windows.Forms.Label
    Public WithEvents Frame4 As System.Windows.Forms.GroupBox
    Public WithEvents ReportName As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents _Frame1_0 As System.Windows.Forms.GroupBox
    Public WithEvents Frame1 As Microsoft.VisualBasic.Compatibility.VB6.GroupBoxArray
    Friend WithEvents fgMethodDetail As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents SplitContainer2 As System.Windows.Forms.SplitContainer
    Friend WithEvents SplitContainer3 As System.Windows.Forms.SplitContainer
    Friend WithEvents BndBaseType As System.Windows.Forms.BindingSource
    Friend WithEvents TypeNo As System.Windows.Forms.ComboBox
#End Region
End Class
