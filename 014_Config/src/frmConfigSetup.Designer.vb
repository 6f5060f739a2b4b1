<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmConfigSetup
    Inherits DevExpress.XtraEditors.XtraForm

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Public WithEvents Check3 As System.Windows.Forms.CheckBox
    Public WithEvents Check2 As System.Windows.Forms.CheckBox
    Public WithEvents Check1 As System.Windows.Forms.CheckBox
    Public WithEvents Text11 As System.Windows.Forms.TextBox
    Public WithEvents Text10 As System.Windows.Forms.TextBox
    Public WithEvents Text9 As System.Windows.Forms.TextBox
    Public WithEvents Text8 As System.Windows.Forms.TextBox
    Public WithEvents Text7 As System.Windows.Forms.TextBox
    Public WithEvents Text6 As System.Windows.Forms.TextBox
    Public WithEvents Text5 As System.Windows.Forms.TextBox
    Public WithEvents Text4 As System.Windows.Forms.TextBox
    Public WithEvents Text3 As System.Windows.Forms.TextBox
    Public WithEvents Text2 As System.Windows.Forms.TextBox
    Public WithEvents Text1 As System.Windows.Forms.TextBox
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public CommonDialog1Open As System.Windows.Forms.OpenFileDialog
    Public WithEvents _Arm_2 As System.Windows.Forms.PictureBox
    Public WithEvents _Arm_1 As System.Windows.Forms.PictureBox
    Public WithEvents Label11 As System.Windows.Forms.Label
    Public WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Arm As Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmConfigSetup))
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me.Check3 = New System.Windows.Forms.CheckBox()
        Me.Check2 = New System.Windows.Forms.CheckBox()
        Me.Check1 = New System.Windows.Forms.CheckBox()
        Me.Text11 = New System.Windows.Forms.TextBox()
        Me.Text10 = New System.Windows.Forms.TextBox()
        Me.Text9 = New System.Windows.Forms.TextBox()
        Me.Text8 = New System.Windows.Forms.TextBox()
        Me.Text7 = New System.Windows.Forms.TextBox()
        Me.Text6 = New System.Windows.Forms.TextBox()
        Me.Text5 = New System.Windows.Forms.TextBox()
        Me.Text4 = New System.Windows.Forms.TextBox()
        Me.Text3 = New System.Windows.Forms.TextBox()
        Me.Text2 = New System.Windows.Forms.TextBox()
        Me.Text1 = New System.Windows.Forms.TextBox()
        Me.CommonDialog1Open = New System.Windows.Forms.OpenFileDialog()
        Me._Arm_2 = New System.Windows.Forms.PictureBox()
        Me._Arm_1 = New System.Windows.Forms.PictureBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Arm = New Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray(Me.components)
        Me.SuspendLayout()
        '
        'ToolTip1
        '
        Me.ToolTip1.Active = True
        CType(Me.Arm, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'frmConfigSetup
        '
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Text = "تنظيمات كلي سيستم جامع"
        Me.ClientSize = New System.Drawing.Size(539, 443)
        Me.Location = New System.Drawing.Point(3, 22)
        Me.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.MaximizeBox = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.WindowsDefaultLocation
        Me.MinimizeBox = False
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowInTaskbar = False
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ControlBox = True
        Me.Enabled = True
        Me.KeyPreview = False
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.HelpButton = False
        Me.WindowState = System.Windows.Forms.FormWindowState.Normal
        Me.Name = "frmConfigSetup"
        Me.Check3.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Check3.Text = "كنترل موجودي منفي انبار"
        Me.Check3.Size = New System.Drawing.Size(153, 17)
        Me.Check3.Location = New System.Drawing.Point(376, 264)
        Me.Check3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Check3.TabIndex = 24
        Me.Check3.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.Check3.BackColor = System.Drawing.SystemColors.Control
        Me.Check3.CausesValidation = True
        Me.Check3.Enabled = True
        Me.Check3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Check3.Appearance = System.Windows.Forms.Appearance.Normal
        Me.Check3.TabStop = True
        Me.Check3.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.Check3.Visible = True
        Me.Check3.Name = "Check3"
        Me.Check2.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Check2.Text = "چاپ سند خودكار در زمان صدور"
        Me.Check2.Size = New System.Drawing.Size(177, 25)
        Me.Check2.Location = New System.Drawing.Point(8, 232)
        Me.Check2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Check2.TabIndex = 23
        Me.Check2.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.Check2.BackColor = System.Drawing.SystemColors.Control
        Me.Check2.CausesValidation = True
        Me.Check2.Enabled = True
        Me.Check2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Check2.Appearance = System.Windows.Forms.Appearance.Normal
        Me.Check2.TabStop = True
        Me.Check2.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.Check2.Visible = True
        Me.Check2.Name = "Check2"
        Me.Check1.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Check1.Text = "محاسبه بيشينه شماره سريال جاپي  رسيد/تحويل انبار به ازاء هر انبار"
        Me.Check1.Size = New System.Drawing.Size(337, 25)
        Me.Check1.Location = New System.Drawing.Point(192, 232)
        Me.Check1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Check1.TabIndex = 22
        Me.Check1.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.Check1.BackColor = System.Drawing.SystemColors.Control
        Me.Check1.CausesValidation = True
        Me.Check1.Enabled = True
        Me.Check1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Check1.Appearance = System.Windows.Forms.Appearance.Normal
        Me.Check1.TabStop = True
        Me.Check1.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.Check1.Visible = True
        Me.Check1.Name = "Check1"
        Me.Text11.AutoSize = False
        Me.Text11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Text11.Size = New System.Drawing.Size(33, 23)
        Me.Text11.Location = New System.Drawing.Point(64, 208)
        Me.Text11.MaxLength = 6
        Me.Text11.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Text11.TabIndex = 20
        Me.Text11.AcceptsReturn = True
        Me.Text11.BackColor = System.Drawing.SystemColors.Window
        Me.Text11.CausesValidation = True
        Me.Text11.Enabled = True
        Me.Text11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text11.HideSelection = True
        Me.Text11.ReadOnly = False
        Me.Text11.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text11.Multiline = False
        Me.Text11.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.Text11.TabStop = True
        Me.Text11.Visible = True
        Me.Text11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Text11.Name = "Text11"
        Me.Text10.AutoSize = False
        Me.Text10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Text10.Size = New System.Drawing.Size(81, 23)
        Me.Text10.Location = New System.Drawing.Point(272, 208)
        Me.Text10.MaxLength = 6
        Me.Text10.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Text10.TabIndex = 18
        Me.Text10.AcceptsReturn = True
        Me.Text10.BackColor = System.Drawing.SystemColors.Window
        Me.Text10.CausesValidation = True
        Me.Text10.Enabled = True
        Me.Text10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text10.HideSelection = True
        Me.Text10.ReadOnly = False
        Me.Text10.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text10.Multiline = False
        Me.Text10.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.Text10.TabStop = True
        Me.Text10.Visible = True
        Me.Text10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Text10.Name = "Text10"
        Me.Text9.AutoSize = False
        Me.Text9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Text9.Size = New System.Drawing.Size(145, 23)
        Me.Text9.Location = New System.Drawing.Point(208, 176)
        Me.Text9.MaxLength = 30
        Me.Text9.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Text9.TabIndex = 16
        Me.Text9.AcceptsReturn = True
        Me.Text9.BackColor = System.Drawing.SystemColors.Window
        Me.Text9.CausesValidation = True
        Me.Text9.Enabled = True
        Me.Text9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text9.HideSelection = True
        Me.Text9.ReadOnly = False
        Me.Text9.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text9.Multiline = False
        Me.Text9.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.Text9.TabStop = True
        Me.Text9.Visible = True
        Me.Text9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Text9.Name = "Text9"
        Me.Text8.AutoSize = False
        Me.Text8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Text8.Size = New System.Drawing.Size(97, 23)
        Me.Text8.Location = New System.Drawing.Point(16, 144)
        Me.Text8.MaxLength = 30
        Me.Text8.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Text8.TabIndex = 14
        Me.Text8.AcceptsReturn = True
        Me.Text8.BackColor = System.Drawing.SystemColors.Window
        Me.Text8.CausesValidation = True
        Me.Text8.Enabled = True
        Me.Text8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text8.HideSelection = True
        Me.Text8.ReadOnly = False
        Me.Text8.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text8.Multiline = False
        Me.Text8.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.Text8.TabStop = True
        Me.Text8.Visible = True
        Me.Text8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Text8.Name = "Text8"
        Me.Text7.AutoSize = False
        Me.Text7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Text7.Size = New System.Drawing.Size(89, 23)
        Me.Text7.Location = New System.Drawing.Point(368, 144)
        Me.Text7.MaxLength = 30
        Me.Text7.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Text7.TabIndex = 12
        Me.Text7.AcceptsReturn = True
        Me.Text7.BackColor = System.Drawing.SystemColors.Window
        Me.Text7.CausesValidation = True
        Me.Text7.Enabled = True
        Me.Text7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text7.HideSelection = True
        Me.Text7.ReadOnly = False
        Me.Text7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text7.Multiline = False
        Me.Text7.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.Text7.TabStop = True
        Me.Text7.Visible = True
        Me.Text7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Text7.Name = "Text7"
        Me.Text6.AutoSize = False
        Me.Text6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Text6.Size = New System.Drawing.Size(89, 23)
        Me.Text6.Location = New System.Drawing.Point(184, 144)
        Me.Text6.MaxLength = 30
        Me.Text6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Text6.TabIndex = 10
        Me.Text6.AcceptsReturn = True
        Me.Text6.BackColor = System.Drawing.SystemColors.Window
        Me.Text6.CausesValidation = True
        Me.Text6.Enabled = True
        Me.Text6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text6.HideSelection = True
        Me.Text6.ReadOnly = False
        Me.Text6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text6.Multiline = False
        Me.Text6.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.Text6.TabStop = True
        Me.Text6.Visible = True
        Me.Text6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Text6.Name = "Text6"
        Me.Text5.AutoSize = False
        Me.Text5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Text5.Size = New System.Drawing.Size(361, 24)
        Me.Text5.Location = New System.Drawing.Point(96, 80)
        Me.Text5.MaxLength = 100
        Me.Text5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Text5.TabIndex = 8
        Me.Text5.AcceptsReturn = True
        Me.Text5.BackColor = System.Drawing.SystemColors.Window
        Me.Text5.CausesValidation = True
        Me.Text5.Enabled = True
        Me.Text5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text5.HideSelection = True
        Me.Text5.ReadOnly = False
        Me.Text5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text5.Multiline = False
        Me.Text5.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.Text5.TabStop = True
        Me.Text5.Visible = True
        Me.Text5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Text5.Name = "Text5"
        Me.Text4.AutoSize = False
        Me.Text4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Text4.Size = New System.Drawing.Size(161, 23)
        Me.Text4.Location = New System.Drawing.Point(296, 112)
        Me.Text4.MaxLength = 60
        Me.Text4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Text4.TabIndex = 7
        Me.Text4.AcceptsReturn = True
        Me.Text4.BackColor = System.Drawing.SystemColors.Window
        Me.Text4.CausesValidation = True
        Me.Text4.Enabled = True
        Me.Text4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text4.HideSelection = True
        Me.Text4.ReadOnly = False
        Me.Text4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text4.Multiline = False
        Me.Text4.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.Text4.TabStop = True
        Me.Text4.Visible = True
        Me.Text4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Text4.Name = "Text4"
        Me.Text3.AutoSize = False
        Me.Text3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Text3.Size = New System.Drawing.Size(369, 24)
        Me.Text3.Location = New System.Drawing.Point(88, 48)
        Me.Text3.MaxLength = 100
        Me.Text3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Text3.TabIndex = 5
        Me.Text3.AcceptsReturn = True
        Me.Text3.BackColor = System.Drawing.SystemColors.Window
        Me.Text3.CausesValidation = True
        Me.Text3.Enabled = True
        Me.Text3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text3.HideSelection = True
        Me.Text3.ReadOnly = False
        Me.Text3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text3.Multiline = False
        Me.Text3.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.Text3.TabStop = True
        Me.Text3.Visible = True
        Me.Text3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Text3.Name = "Text3"
        Me.Text2.AutoSize = False
        Me.Text2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Text2.Size = New System.Drawing.Size(161, 24)
        Me.Text2.Location = New System.Drawing.Point(16, 16)
        Me.Text2.MaxLength = 60
        Me.Text2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Text2.TabIndex = 3
        Me.Text2.AcceptsReturn = True
        Me.Text2.BackColor = System.Drawing.SystemColors.Window
        Me.Text2.CausesValidation = True
        Me.Text2.Enabled = True
        Me.Text2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text2.HideSelection = True
        Me.Text2.ReadOnly = False
        Me.Text2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text2.Multiline = False
        Me.Text2.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.Text2.TabStop = True
        Me.Text2.Visible = True
        Me.Text2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Text2.Name = "Text2"
        Me.Text1.AutoSize = False
        Me.Text1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Text1.Size = New System.Drawing.Size(185, 23)
        Me.Text1.Location = New System.Drawing.Point(272, 16)
        Me.Text1.MaxLength = 60
        Me.Text1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Text1.TabIndex = 1
        Me.Text1.AcceptsReturn = True
        Me.Text1.BackColor = System.Drawing.SystemColors.Window
        Me.Text1.CausesValidation = True
        Me.Text1.Enabled = True
        Me.Text1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text1.HideSelection = True
        Me.Text1.ReadOnly = False
        Me.Text1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text1.Multiline = False
        Me.Text1.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.Text1.TabStop = True
        Me.Text1.Visible = True
        Me.Text1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Text1.Name = "Text1"
        Me._Arm_2.Size = New System.Drawing.Size(161, 169)
        Me._Arm_2.Location = New System.Drawing.Point(184, 264)
        Me._Arm_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me._Arm_2.Enabled = True
        Me._Arm_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._Arm_2.Visible = True
        Me._Arm_2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Arm_2.Name = "_Arm_2"
        Me._Arm_1.Size = New System.Drawing.Size(161, 169)
        Me._Arm_1.Location = New System.Drawing.Point(16, 264)
        Me._Arm_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me._Arm_1.Enabled = True
        Me._Arm_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Arm_1.Visible = True
        Me._Arm_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Arm_1.Name = "_Arm_1"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Label11.Text = "كد طبقه تفصيل حسابهاي جاري :"
        Me.Label11.Size = New System.Drawing.Size(144, 16)
        Me.Label11.Location = New System.Drawing.Point(96, 208)
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label11.TabIndex = 21
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.Label11.Enabled = True
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.UseMnemonic = True
        Me.Label11.Visible = True
        Me.Label11.AutoSize = True
        Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Label11.Name = "Label11"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Label10.Text = "حساب معين روند اعشار اسناد خودكار :"
        Me.Label10.Size = New System.Drawing.Size(175, 16)
        Me.Label10.Location = New System.Drawing.Point(355, 208)
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label10.TabIndex = 19
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.Enabled = True
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.UseMnemonic = True
        Me.Label10.Visible = True
        Me.Label10.AutoSize = True
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Label10.Name = "Label10"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Label9.Text = "نام فايل صدور سند اختصاصي شركت :"
        Me.Label9.Size = New System.Drawing.Size(170, 16)
        Me.Label9.Location = New System.Drawing.Point(360, 176)
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label9.TabIndex = 17
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.Enabled = True
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.UseMnemonic = True
        Me.Label9.Visible = True
        Me.Label9.AutoSize = True
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Label9.Name = "Label9"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Label8.Text = "فاكس :"
        Me.Label8.Size = New System.Drawing.Size(32, 16)
        Me.Label8.Location = New System.Drawing.Point(120, 144)
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label8.TabIndex = 15
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.Enabled = True
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.UseMnemonic = True
        Me.Label8.Visible = True
        Me.Label8.AutoSize = True
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Label8.Name = "Label8"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Label7.Text = "تلفن :"
        Me.Label7.Size = New System.Drawing.Size(26, 16)
        Me.Label7.Location = New System.Drawing.Point(464, 144)
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label7.TabIndex = 13
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Enabled = True
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.UseMnemonic = True
        Me.Label7.Visible = True
        Me.Label7.AutoSize = True
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Label7.Name = "Label7"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Label6.Text = "كد اقتصادي :"
        Me.Label6.Size = New System.Drawing.Size(57, 16)
        Me.Label6.Location = New System.Drawing.Point(280, 144)
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label6.TabIndex = 11
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Enabled = True
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.UseMnemonic = True
        Me.Label6.Visible = True
        Me.Label6.AutoSize = True
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Label6.Name = "Label6"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Label5.Text = "آدرس كارخانه :"
        Me.Label5.Size = New System.Drawing.Size(70, 16)
        Me.Label5.Location = New System.Drawing.Point(464, 80)
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label5.TabIndex = 9
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Enabled = True
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.UseMnemonic = True
        Me.Label5.Visible = True
        Me.Label5.AutoSize = True
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Label5.Name = "Label5"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Label4.Text = "مدير عامل :"
        Me.Label4.Size = New System.Drawing.Size(52, 16)
        Me.Label4.Location = New System.Drawing.Point(464, 112)
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label4.TabIndex = 6
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Enabled = True
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.UseMnemonic = True
        Me.Label4.Visible = True
        Me.Label4.AutoSize = True
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Label4.Name = "Label4"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Label3.Text = "آدرس :"
        Me.Label3.Size = New System.Drawing.Size(33, 16)
        Me.Label3.Location = New System.Drawing.Point(464, 48)
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label3.TabIndex = 4
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Enabled = True
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.UseMnemonic = True
        Me.Label3.Visible = True
        Me.Label3.AutoSize = True
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Label3.Name = "Label3"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Label2.Text = "نام مجموعه :"
        Me.Label2.Size = New System.Drawing.Size(59, 16)
        Me.Label2.Location = New System.Drawing.Point(184, 16)
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label2.TabIndex = 2
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Enabled = True
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.UseMnemonic = True
        Me.Label2.Visible = True
        Me.Label2.AutoSize = True
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Label2.Name = "Label2"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Label1.Text = "نام شركت :"
        Me.Label1.Size = New System.Drawing.Size(51, 16)
        Me.Label1.Location = New System.Drawing.Point(464, 16)
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label1.TabIndex = 0
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Enabled = True
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.UseMnemonic = True
        Me.Label1.Visible = True
        Me.Label1.AutoSize = True
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Label1.Name = "Label1"
        Me.Arm.SetIndex(Me._Arm_2, CType(2, Short))
        Me.Arm.SetIndex(Me._Arm_1, CType(1, Short))
        CType(Me.Arm, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Controls.Add(Me.Check3)
        Me.Controls.Add(Me.Check2)
        Me.Controls.Add(Me.Check1)
        Me.Controls.Add(Me.Text11)
        Me.Controls.Add(Me.Text10)
        Me.Controls.Add(Me.Text9)
        Me.Controls.Add(Me.Text8)
        Me.Controls.Add(Me.Text7)
        Me.Controls.Add(Me.Text6)
        Me.Controls.Add(Me.Text5)
        Me.Controls.Add(Me.Text4)
        Me.Controls.Add(Me.Text3)
        Me.Controls.Add(Me.Text2)
        Me.Controls.Add(Me.Text1)
        Me.Controls.Add(Me._Arm_2)
        Me.Controls.Add(Me._Arm_1)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
