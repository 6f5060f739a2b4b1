<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frmvalue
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
    Public WithEvents txtBuyWork As System.Windows.Forms.TextBox
    Public WithEvents txtTotalWork As System.Windows.Forms.TextBox
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Frame5 As System.Windows.Forms.GroupBox
    Public WithEvents txtrvac As System.Windows.Forms.TextBox
    Public WithEvents txtnowrnd As System.Windows.Forms.TextBox
    Public WithEvents TxtLastVac As System.Windows.Forms.TextBox
    Public WithEvents lblrvac As System.Windows.Forms.Label
    Public WithEvents lblnowrnd As System.Windows.Forms.Label
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents Frame4 As System.Windows.Forms.GroupBox
    Public WithEvents txtuwork As System.Windows.Forms.TextBox
    Public WithEvents txtudisease As System.Windows.Forms.TextBox
    Public WithEvents cmdsave As System.Windows.Forms.Button
    Public WithEvents m_exit As System.Windows.Forms.Button
    Public WithEvents Frame3 As System.Windows.Forms.GroupBox
    Public WithEvents txtutax As System.Windows.Forms.TextBox
    Public WithEvents txtutaxincom As System.Windows.Forms.TextBox
    Public WithEvents txtumonth As System.Windows.Forms.TextBox
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents lblutaxincom As System.Windows.Forms.Label
    Public WithEvents lblumonth As System.Windows.Forms.Label
    Public WithEvents Frame2 As System.Windows.Forms.GroupBox
    Public WithEvents SalType As System.Windows.Forms.TextBox
    Public WithEvents Status As System.Windows.Forms.TextBox
    Public WithEvents EmployDate As System.Windows.Forms.TextBox
    Public WithEvents EmpType As System.Windows.Forms.TextBox
    Public WithEvents IdNo As System.Windows.Forms.TextBox
    Public WithEvents Pcode As System.Windows.Forms.TextBox
    Public WithEvents fLname As System.Windows.Forms.TextBox
    Public WithEvents Label11 As System.Windows.Forms.Label
    Public WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents Label20 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents Text2 As System.Windows.Forms.TextBox

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frmvalue))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdsave = New System.Windows.Forms.Button()
        Me.m_exit = New System.Windows.Forms.Button()
        Me.txtBuyWork = New System.Windows.Forms.TextBox()
        Me.txtTotalWork = New System.Windows.Forms.TextBox()
        Me.Frame5 = New System.Windows.Forms.GroupBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Frame4 = New System.Windows.Forms.GroupBox()
        Me.txtrvac = New System.Windows.Forms.TextBox()
        Me.txtnowrnd = New System.Windows.Forms.TextBox()
        Me.TxtLastVac = New System.Windows.Forms.TextBox()
        Me.lblrvac = New System.Windows.Forms.Label()
        Me.lblnowrnd = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtuwork = New System.Windows.Forms.TextBox()
        Me.txtudisease = New System.Windows.Forms.TextBox()
        Me.Frame3 = New System.Windows.Forms.GroupBox()
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me.txtutax = New System.Windows.Forms.TextBox()
        Me.txtutaxincom = New System.Windows.Forms.TextBox()
        Me.txtumonth = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblutaxincom = New System.Windows.Forms.Label()
        Me.lblumonth = New System.Windows.Forms.Label()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.SalType = New System.Windows.Forms.TextBox()
        Me.Status = New System.Windows.Forms.TextBox()
        Me.EmployDate = New System.Windows.Forms.TextBox()
        Me.EmpType = New System.Windows.Forms.TextBox()
        Me.IdNo = New System.Windows.Forms.TextBox()
        Me.Pcode = New System.Windows.Forms.TextBox()
        Me.fLname = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Text2 = New System.Windows.Forms.TextBox()
        Me.Frame5.SuspendLayout()
        Me.Frame4.SuspendLayout()
        Me.Frame3.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdsave
        '
        Me.cmdsave.BackColor = System.Drawing.SystemColors.Control
        Me.cmdsave.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdsave.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdsave.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdsave.Image = CType(resources.GetObject("cmdsave.Image"), System.Drawing.Image)
        Me.cmdsave.Location = New System.Drawing.Point(82, 8)
        Me.cmdsave.Name = "cmdsave"
        Me.cmdsave.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdsave.Size = New System.Drawing.Size(53, 33)
        Me.cmdsave.TabIndex = 11
        Me.ToolTip1.SetToolTip(Me.cmdsave, "ثبت ")
        Me.cmdsave.UseVisualStyleBackColor = False
        '
        'm_exit
        '
        Me.m_exit.BackColor = System.Drawing.SystemColors.Control
        Me.m_exit.Cursor = System.Windows.Forms.Cursors.Default
        Me.m_exit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.m_exit.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.m_exit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.m_exit.Image = CType(resources.GetObject("m_exit.Image"), System.Drawing.Image)
        Me.m_exit.Location = New System.Drawing.Point(12, 8)
        Me.m_exit.Name = "m_exit"
        Me.m_exit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.m_exit.Size = New System.Drawing.Size(53, 33)
        Me.m_exit.TabIndex = 12
        Me.ToolTip1.SetToolTip(Me.m_exit, "خروج")
        Me.m_exit.UseVisualStyleBackColor = False
        '
        'txtBuyWork
        '
        Me.txtBuyWork.AcceptsReturn = True
        Me.txtBuyWork.BackColor = System.Drawing.SystemColors.Window
        Me.txtBuyWork.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBuyWork.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtBuyWork.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtBuyWork.Location = New System.Drawing.Point(48, 248)
        Me.txtBuyWork.MaxLength = 0
        Me.txtBuyWork.Name = "txtBuyWork"
        Me.txtBuyWork.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtBuyWork.Size = New System.Drawing.Size(73, 21)
        Me.txtBuyWork.TabIndex = 7
        Me.txtBuyWork.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTotalWork
        '
        Me.txtTotalWork.AcceptsReturn = True
        Me.txtTotalWork.BackColor = System.Drawing.SystemColors.Window
        Me.txtTotalWork.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTotalWork.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtTotalWork.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTotalWork.Location = New System.Drawing.Point(304, 252)
        Me.txtTotalWork.MaxLength = 0
        Me.txtTotalWork.Name = "txtTotalWork"
        Me.txtTotalWork.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtTotalWork.Size = New System.Drawing.Size(89, 21)
        Me.txtTotalWork.TabIndex = 6
        Me.txtTotalWork.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Frame5
        '
        Me.Frame5.BackColor = System.Drawing.SystemColors.Control
        Me.Frame5.Controls.Add(Me.Label9)
        Me.Frame5.Controls.Add(Me.Label4)
        Me.Frame5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Frame5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame5.Location = New System.Drawing.Point(0, 232)
        Me.Frame5.Name = "Frame5"
        Me.Frame5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Frame5.Size = New System.Drawing.Size(545, 57)
        Me.Frame5.TabIndex = 34
        Me.Frame5.TabStop = False
        Me.Frame5.Text = "از ابتداي استخدام"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(400, 24)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label9.Size = New System.Drawing.Size(42, 14)
        Me.Label9.TabIndex = 36
        Me.Label9.Text = "كاركرد:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(131, 22)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label4.Size = New System.Drawing.Size(86, 14)
        Me.Label4.TabIndex = 35
        Me.Label4.Text = " ذخيره بازخريد: "
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Frame4
        '
        Me.Frame4.BackColor = System.Drawing.SystemColors.Control
        Me.Frame4.Controls.Add(Me.txtrvac)
        Me.Frame4.Controls.Add(Me.txtnowrnd)
        Me.Frame4.Controls.Add(Me.TxtLastVac)
        Me.Frame4.Controls.Add(Me.lblrvac)
        Me.Frame4.Controls.Add(Me.lblnowrnd)
        Me.Frame4.Controls.Add(Me.Label8)
        Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame4.Location = New System.Drawing.Point(0, 285)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Frame4.Size = New System.Drawing.Size(545, 73)
        Me.Frame4.TabIndex = 30
        Me.Frame4.TabStop = False
        '
        'txtrvac
        '
        Me.txtrvac.AcceptsReturn = True
        Me.txtrvac.BackColor = System.Drawing.SystemColors.Window
        Me.txtrvac.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtrvac.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtrvac.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtrvac.Location = New System.Drawing.Point(320, 18)
        Me.txtrvac.MaxLength = 0
        Me.txtrvac.Name = "txtrvac"
        Me.txtrvac.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtrvac.Size = New System.Drawing.Size(73, 21)
        Me.txtrvac.TabIndex = 8
        Me.txtrvac.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtnowrnd
        '
        Me.txtnowrnd.AcceptsReturn = True
        Me.txtnowrnd.BackColor = System.Drawing.SystemColors.Window
        Me.txtnowrnd.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtnowrnd.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtnowrnd.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtnowrnd.Location = New System.Drawing.Point(48, 15)
        Me.txtnowrnd.MaxLength = 0
        Me.txtnowrnd.Name = "txtnowrnd"
        Me.txtnowrnd.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtnowrnd.Size = New System.Drawing.Size(73, 21)
        Me.txtnowrnd.TabIndex = 10
        Me.txtnowrnd.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtLastVac
        '
        Me.TxtLastVac.AcceptsReturn = True
        Me.TxtLastVac.BackColor = System.Drawing.SystemColors.Window
        Me.TxtLastVac.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtLastVac.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TxtLastVac.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtLastVac.Location = New System.Drawing.Point(320, 45)
        Me.TxtLastVac.MaxLength = 0
        Me.TxtLastVac.Name = "TxtLastVac"
        Me.TxtLastVac.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TxtLastVac.Size = New System.Drawing.Size(73, 21)
        Me.TxtLastVac.TabIndex = 9
        Me.TxtLastVac.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblrvac
        '
        Me.lblrvac.AutoSize = True
        Me.lblrvac.BackColor = System.Drawing.SystemColors.Control
        Me.lblrvac.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblrvac.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblrvac.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblrvac.Location = New System.Drawing.Point(408, 18)
        Me.lblrvac.Name = "lblrvac"
        Me.lblrvac.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblrvac.Size = New System.Drawing.Size(117, 14)
        Me.lblrvac.TabIndex = 33
        Me.lblrvac.Text = "آخرين مانده مرخصي :"
        Me.lblrvac.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblnowrnd
        '
        Me.lblnowrnd.AutoSize = True
        Me.lblnowrnd.BackColor = System.Drawing.SystemColors.Control
        Me.lblnowrnd.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblnowrnd.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblnowrnd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblnowrnd.Location = New System.Drawing.Point(128, 16)
        Me.lblnowrnd.Name = "lblnowrnd"
        Me.lblnowrnd.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblnowrnd.Size = New System.Drawing.Size(103, 14)
        Me.lblnowrnd.TabIndex = 32
        Me.lblnowrnd.Text = "آخرين روند حقوق : "
        Me.lblnowrnd.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(408, 45)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label8.Size = New System.Drawing.Size(133, 14)
        Me.Label8.TabIndex = 31
        Me.Label8.Text = "مانده مرخصي اول سال :"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtuwork
        '
        Me.txtuwork.AcceptsReturn = True
        Me.txtuwork.BackColor = System.Drawing.SystemColors.Window
        Me.txtuwork.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtuwork.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtuwork.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtuwork.Location = New System.Drawing.Point(47, 152)
        Me.txtuwork.MaxLength = 0
        Me.txtuwork.Name = "txtuwork"
        Me.txtuwork.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtuwork.Size = New System.Drawing.Size(73, 21)
        Me.txtuwork.TabIndex = 4
        Me.txtuwork.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtudisease
        '
        Me.txtudisease.AcceptsReturn = True
        Me.txtudisease.BackColor = System.Drawing.SystemColors.Window
        Me.txtudisease.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtudisease.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtudisease.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtudisease.Location = New System.Drawing.Point(48, 184)
        Me.txtudisease.MaxLength = 0
        Me.txtudisease.Name = "txtudisease"
        Me.txtudisease.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtudisease.Size = New System.Drawing.Size(73, 21)
        Me.txtudisease.TabIndex = 5
        Me.txtudisease.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.SystemColors.Control
        Me.Frame3.Controls.Add(Me.cmdsave)
        Me.Frame3.Controls.Add(Me.m_exit)
        Me.Frame3.Font = New System.Drawing.Font("Tahoma", 3.0!, System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.Location = New System.Drawing.Point(0, 360)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame3.Size = New System.Drawing.Size(545, 49)
        Me.Frame3.TabIndex = 24
        Me.Frame3.TabStop = False
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.txtutax)
        Me.Frame2.Controls.Add(Me.txtutaxincom)
        Me.Frame2.Controls.Add(Me.txtumonth)
        Me.Frame2.Controls.Add(Me.Label7)
        Me.Frame2.Controls.Add(Me.Label6)
        Me.Frame2.Controls.Add(Me.Label1)
        Me.Frame2.Controls.Add(Me.lblutaxincom)
        Me.Frame2.Controls.Add(Me.lblumonth)
        Me.Frame2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(0, 136)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Frame2.Size = New System.Drawing.Size(545, 96)
        Me.Frame2.TabIndex = 23
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "از ابتداي سال"
        '
        'txtutax
        '
        Me.txtutax.AcceptsReturn = True
        Me.txtutax.BackColor = System.Drawing.SystemColors.Window
        Me.txtutax.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtutax.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtutax.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtutax.Location = New System.Drawing.Point(297, 67)
        Me.txtutax.MaxLength = 0
        Me.txtutax.Name = "txtutax"
        Me.txtutax.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtutax.Size = New System.Drawing.Size(97, 21)
        Me.txtutax.TabIndex = 3
        Me.txtutax.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtutaxincom
        '
        Me.txtutaxincom.AcceptsReturn = True
        Me.txtutaxincom.BackColor = System.Drawing.SystemColors.Window
        Me.txtutaxincom.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtutaxincom.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtutaxincom.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtutaxincom.Location = New System.Drawing.Point(296, 41)
        Me.txtutaxincom.MaxLength = 0
        Me.txtutaxincom.Name = "txtutaxincom"
        Me.txtutaxincom.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtutaxincom.Size = New System.Drawing.Size(97, 21)
        Me.txtutaxincom.TabIndex = 2
        Me.txtutaxincom.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtumonth
        '
        Me.txtumonth.AcceptsReturn = True
        Me.txtumonth.BackColor = System.Drawing.SystemColors.Window
        Me.txtumonth.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtumonth.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtumonth.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtumonth.Location = New System.Drawing.Point(360, 16)
        Me.txtumonth.MaxLength = 0
        Me.txtumonth.Name = "txtumonth"
        Me.txtumonth.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtumonth.Size = New System.Drawing.Size(33, 21)
        Me.txtumonth.TabIndex = 1
        Me.txtumonth.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(132, 21)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label7.Size = New System.Drawing.Size(76, 14)
        Me.Label7.TabIndex = 29
        Me.Label7.Text = "كاركرد تاكنون:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(132, 48)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label6.Size = New System.Drawing.Size(77, 14)
        Me.Label6.TabIndex = 28
        Me.Label6.Text = "بيماري تاكنون:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(400, 69)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label1.Size = New System.Drawing.Size(42, 14)
        Me.Label1.TabIndex = 27
        Me.Label1.Text = "ماليات:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblutaxincom
        '
        Me.lblutaxincom.AutoSize = True
        Me.lblutaxincom.BackColor = System.Drawing.SystemColors.Control
        Me.lblutaxincom.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblutaxincom.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblutaxincom.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblutaxincom.Location = New System.Drawing.Point(398, 41)
        Me.lblutaxincom.Name = "lblutaxincom"
        Me.lblutaxincom.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblutaxincom.Size = New System.Drawing.Size(115, 14)
        Me.lblutaxincom.TabIndex = 26
        Me.lblutaxincom.Text = "درآمد مشمول ماليات:"
        Me.lblutaxincom.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblumonth
        '
        Me.lblumonth.BackColor = System.Drawing.SystemColors.Control
        Me.lblumonth.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblumonth.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblumonth.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblumonth.Location = New System.Drawing.Point(398, 16)
        Me.lblumonth.Name = "lblumonth"
        Me.lblumonth.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblumonth.Size = New System.Drawing.Size(107, 25)
        Me.lblumonth.TabIndex = 25
        Me.lblumonth.Text = "تعداد ماه كاركرد:"
        Me.lblumonth.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.SalType)
        Me.Frame1.Controls.Add(Me.Status)
        Me.Frame1.Controls.Add(Me.EmployDate)
        Me.Frame1.Controls.Add(Me.EmpType)
        Me.Frame1.Controls.Add(Me.IdNo)
        Me.Frame1.Controls.Add(Me.Pcode)
        Me.Frame1.Controls.Add(Me.fLname)
        Me.Frame1.Controls.Add(Me.Label11)
        Me.Frame1.Controls.Add(Me.Label10)
        Me.Frame1.Controls.Add(Me.Label20)
        Me.Frame1.Controls.Add(Me.Label3)
        Me.Frame1.Controls.Add(Me.Label2)
        Me.Frame1.Controls.Add(Me.Label5)
        Me.Frame1.Font = New System.Drawing.Font("Tahoma", 3.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(0, 0)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(545, 137)
        Me.Frame1.TabIndex = 18
        Me.Frame1.TabStop = False
        '
        'SalType
        '
        Me.SalType.AcceptsReturn = True
        Me.SalType.BackColor = System.Drawing.Color.FromArgb(192, 192, 192)
        Me.SalType.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SalType.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.SalType.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.SalType.ForeColor = System.Drawing.Color.Blue
        Me.SalType.Location = New System.Drawing.Point(24, 72)
        Me.SalType.MaxLength = 12
        Me.SalType.Name = "SalType"
        Me.SalType.ReadOnly = True
        Me.SalType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SalType.Size = New System.Drawing.Size(98, 21)
        Me.SalType.TabIndex = 39
        Me.SalType.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Status
        '
        Me.Status.AcceptsReturn = True
        Me.Status.BackColor = System.Drawing.Color.FromArgb(192, 192, 192)
        Me.Status.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Status.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Status.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Status.ForeColor = System.Drawing.Color.Blue
        Me.Status.Location = New System.Drawing.Point(24, 48)
        Me.Status.MaxLength = 12
        Me.Status.Name = "Status"
        Me.Status.ReadOnly = True
        Me.Status.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Status.Size = New System.Drawing.Size(98, 21)
        Me.Status.TabIndex = 38
        Me.Status.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'EmployDate
        '
        Me.EmployDate.AcceptsReturn = True
        Me.EmployDate.BackColor = System.Drawing.Color.FromArgb(192, 192, 192)
        Me.EmployDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.EmployDate.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.EmployDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.EmployDate.ForeColor = System.Drawing.Color.Blue
        Me.EmployDate.Location = New System.Drawing.Point(312, 69)
        Me.EmployDate.MaxLength = 12
        Me.EmployDate.Name = "EmployDate"
        Me.EmployDate.ReadOnly = True
        Me.EmployDate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EmployDate.Size = New System.Drawing.Size(82, 21)
        Me.EmployDate.TabIndex = 15
        Me.EmployDate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'EmpType
        '
        Me.EmpType.AcceptsReturn = True
        Me.EmpType.BackColor = System.Drawing.Color.FromArgb(192, 192, 192)
        Me.EmpType.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.EmpType.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.EmpType.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.EmpType.ForeColor = System.Drawing.Color.Blue
        Me.EmpType.Location = New System.Drawing.Point(296, 96)
        Me.EmpType.MaxLength = 12
        Me.EmpType.Name = "EmpType"
        Me.EmpType.ReadOnly = True
        Me.EmpType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EmpType.Size = New System.Drawing.Size(98, 21)
        Me.EmpType.TabIndex = 16
        Me.EmpType.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'IdNo
        '
        Me.IdNo.AcceptsReturn = True
        Me.IdNo.BackColor = System.Drawing.Color.FromArgb(192, 192, 192)
        Me.IdNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.IdNo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.IdNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.IdNo.ForeColor = System.Drawing.Color.Blue
        Me.IdNo.Location = New System.Drawing.Point(296, 45)
        Me.IdNo.MaxLength = 12
        Me.IdNo.Name = "IdNo"
        Me.IdNo.ReadOnly = True
        Me.IdNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.IdNo.Size = New System.Drawing.Size(98, 21)
        Me.IdNo.TabIndex = 14
        Me.IdNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Pcode
        '
        Me.Pcode.AcceptsReturn = True
        Me.Pcode.BackColor = System.Drawing.SystemColors.Window
        Me.Pcode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Pcode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Pcode.ForeColor = System.Drawing.Color.Black
        Me.Pcode.Location = New System.Drawing.Point(344, 16)
        Me.Pcode.MaxLength = 8
        Me.Pcode.Name = "Pcode"
        Me.Pcode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Pcode.Size = New System.Drawing.Size(49, 21)
        Me.Pcode.TabIndex = 0
        '
        'fLname
        '
        Me.fLname.AcceptsReturn = True
        Me.fLname.BackColor = System.Drawing.Color.FromArgb(192, 192, 192)
        Me.fLname.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.fLname.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.fLname.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.fLname.ForeColor = System.Drawing.Color.Blue
        Me.fLname.Location = New System.Drawing.Point(40, 16)
        Me.fLname.MaxLength = 40
        Me.fLname.Name = "fLname"
        Me.fLname.ReadOnly = True
        Me.fLname.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fLname.Size = New System.Drawing.Size(298, 23)
        Me.fLname.TabIndex = 13
        Me.fLname.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(130, 72)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(81, 17)
        Me.Label11.TabIndex = 40
        Me.Label11.Text = ": نوع حقوق"
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(128, 49)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label10.Size = New System.Drawing.Size(86, 17)
        Me.Label10.TabIndex = 37
        Me.Label10.Text = "وضعيت خدمت :"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.SystemColors.Control
        Me.Label20.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label20.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label20.Location = New System.Drawing.Point(400, 48)
        Me.Label20.Name = "Label20"
        Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label20.Size = New System.Drawing.Size(105, 14)
        Me.Label20.TabIndex = 22
        Me.Label20.Text = ": شماره شناسنامه"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(400, 18)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(65, 14)
        Me.Label3.TabIndex = 21
        Me.Label3.Text = ": كد پرسنل"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(400, 96)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(81, 17)
        Me.Label2.TabIndex = 20
        Me.Label2.Text = ": نوع استخدام"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(400, 72)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(85, 14)
        Me.Label5.TabIndex = 19
        Me.Label5.Text = ": تاريخ استخدام"
        '
        'Text2
        '
        Me.Text2.AcceptsReturn = True
        Me.Text2.BackColor = System.Drawing.SystemColors.Window
        Me.Text2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text2.ForeColor = System.Drawing.Color.Black
        Me.Text2.Location = New System.Drawing.Point(-224, 184)
        Me.Text2.MaxLength = 10
        Me.Text2.Name = "Text2"
        Me.Text2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text2.Size = New System.Drawing.Size(162, 20)
        Me.Text2.TabIndex = 17
        '
        'Frmvalue
        '
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.m_exit
        Me.ClientSize = New System.Drawing.Size(547, 411)
        Me.ControlBox = False
        Me.Controls.Add(Me.txtBuyWork)
        Me.Controls.Add(Me.txtTotalWork)
        Me.Controls.Add(Me.Frame5)
        Me.Controls.Add(Me.Frame4)
        Me.Controls.Add(Me.txtuwork)
        Me.Controls.Add(Me.txtudisease)
        Me.Controls.Add(Me.Frame3)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.Text2)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(93, 131)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frmvalue"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "تطبيق  اطلاعات"
        Me.Frame5.ResumeLayout(False)
        Me.Frame5.PerformLayout()
        Me.Frame4.ResumeLayout(False)
        Me.Frame4.PerformLayout()
        Me.Frame3.ResumeLayout(False)
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
