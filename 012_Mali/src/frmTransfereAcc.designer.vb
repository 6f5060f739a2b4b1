<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTransfereAcc
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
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
	Public WithEvents Frame3 As System.Windows.Forms.GroupBox
	Public WithEvents comServers As System.Windows.Forms.ComboBox
	Public WithEvents cmdTransfere As System.Windows.Forms.Button
	Public WithEvents cmdReverseSelect As System.Windows.Forms.Button
	Public WithEvents cmdNoSelectAll As System.Windows.Forms.Button
	Public WithEvents cmdSelectAll As System.Windows.Forms.Button
	Public WithEvents cmdRet As System.Windows.Forms.Button
	Public WithEvents cmdMah As System.Windows.Forms.Button
	Public WithEvents cmdConnect As System.Windows.Forms.Button
	Public WithEvents txtPassword As System.Windows.Forms.TextBox
	Public WithEvents txtLogin As System.Windows.Forms.TextBox
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	Public WithEvents optRecive As System.Windows.Forms.RadioButton
	Public WithEvents optSend As System.Windows.Forms.RadioButton
	Public WithEvents comDestination As System.Windows.Forms.ComboBox
	Public WithEvents txtSource As System.Windows.Forms.TextBox
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents Frame2 As System.Windows.Forms.GroupBox
	Public WithEvents chkOverWrite As System.Windows.Forms.CheckBox
	Public WithEvents optMyNo As System.Windows.Forms.RadioButton
	Public WithEvents optEnd As System.Windows.Forms.RadioButton
	Public WithEvents Frame4 As System.Windows.Forms.GroupBox
    Friend WithEvents fglist As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
	Friend WithEvents imgCalculateStep As System.Windows.Forms.ImageList
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTransfereAcc))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Frame3 = New System.Windows.Forms.GroupBox()
        Me.fglist = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.comServers = New System.Windows.Forms.ComboBox()
        Me.cmdTransfere = New System.Windows.Forms.Button()
        Me.cmdReverseSelect = New System.Windows.Forms.Button()
        Me.cmdNoSelectAll = New System.Windows.Forms.Button()
        Me.cmdSelectAll = New System.Windows.Forms.Button()
        Me.cmdRet = New System.Windows.Forms.Button()
        Me.cmdMah = New System.Windows.Forms.Button()
        Me.cmdConnect = New System.Windows.Forms.Button()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.txtPassword = New System.Windows.Forms.TextBox()
        Me.txtLogin = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me.optRecive = New System.Windows.Forms.RadioButton()
        Me.optSend = New System.Windows.Forms.RadioButton()
        Me.comDestination = New System.Windows.Forms.ComboBox()
        Me.txtSource = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Frame4 = New System.Windows.Forms.GroupBox()
        Me.chkOverWrite = New System.Windows.Forms.CheckBox()
        Me.optMyNo = New System.Windows.Forms.RadioButton()
        Me.optEnd = New System.Windows.Forms.RadioButton()
        Me.imgCalculateStep = New System.Windows.Forms.ImageList(Me.components)
        Me.Frame3.SuspendLayout()
        CType(Me.fglist, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame1.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me.Frame4.SuspendLayout()
        Me.SuspendLayout()
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.SystemColors.Control
        Me.Frame3.Controls.Add(Me.fglist)
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.Location = New System.Drawing.Point(0, 152)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Frame3.Size = New System.Drawing.Size(665, 201)
        Me.Frame3.TabIndex = 19
        Me.Frame3.TabStop = False
        '
        'fglist
        '
        Me.fglist.ColumnInfo = resources.GetString("fglist.ColumnInfo")
        Me.fglist.GridColorFixed = System.Drawing.SystemColors.ControlDark
        Me.fglist.Location = New System.Drawing.Point(8, 20)
        Me.fglist.Name = "fglist"
        Me.fglist.NodeClosedPicture = Nothing
        Me.fglist.NodeOpenPicture = Nothing
        Me.fglist.OutlineCol = -1
        Me.fglist.Rows = 2
        Me.fglist.Size = New System.Drawing.Size(651, 175)
        Me.fglist.StyleInfo = resources.GetString("fglist.StyleInfo")
        Me.fglist.TabIndex = 21
        Me.fglist.TreeColor = System.Drawing.Color.DarkGray
        '
        'comServers
        '
        Me.comServers.BackColor = System.Drawing.SystemColors.Window
        Me.comServers.Cursor = System.Windows.Forms.Cursors.Default
        Me.comServers.ForeColor = System.Drawing.SystemColors.WindowText
        Me.comServers.Location = New System.Drawing.Point(448, 16)
        Me.comServers.Name = "comServers"
        Me.comServers.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.comServers.Size = New System.Drawing.Size(145, 21)
        Me.comServers.TabIndex = 17
        '
        'cmdTransfere
        '
        Me.cmdTransfere.BackColor = System.Drawing.SystemColors.Control
        Me.cmdTransfere.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdTransfere.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdTransfere.Location = New System.Drawing.Point(8, 357)
        Me.cmdTransfere.Name = "cmdTransfere"
        Me.cmdTransfere.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmdTransfere.Size = New System.Drawing.Size(81, 25)
        Me.cmdTransfere.TabIndex = 10
        Me.cmdTransfere.Text = "انتقال"
        Me.cmdTransfere.UseVisualStyleBackColor = False
        '
        'cmdReverseSelect
        '
        Me.cmdReverseSelect.BackColor = System.Drawing.SystemColors.Control
        Me.cmdReverseSelect.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdReverseSelect.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdReverseSelect.Location = New System.Drawing.Point(96, 357)
        Me.cmdReverseSelect.Name = "cmdReverseSelect"
        Me.cmdReverseSelect.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmdReverseSelect.Size = New System.Drawing.Size(81, 25)
        Me.cmdReverseSelect.TabIndex = 9
        Me.cmdReverseSelect.Text = "انتخاب معكوس"
        Me.cmdReverseSelect.UseVisualStyleBackColor = False
        '
        'cmdNoSelectAll
        '
        Me.cmdNoSelectAll.BackColor = System.Drawing.SystemColors.Control
        Me.cmdNoSelectAll.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdNoSelectAll.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdNoSelectAll.Location = New System.Drawing.Point(184, 357)
        Me.cmdNoSelectAll.Name = "cmdNoSelectAll"
        Me.cmdNoSelectAll.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmdNoSelectAll.Size = New System.Drawing.Size(89, 25)
        Me.cmdNoSelectAll.TabIndex = 8
        Me.cmdNoSelectAll.Text = "عدم انتخاب همه"
        Me.cmdNoSelectAll.UseVisualStyleBackColor = False
        '
        'cmdSelectAll
        '
        Me.cmdSelectAll.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSelectAll.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSelectAll.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSelectAll.Location = New System.Drawing.Point(280, 357)
        Me.cmdSelectAll.Name = "cmdSelectAll"
        Me.cmdSelectAll.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmdSelectAll.Size = New System.Drawing.Size(81, 25)
        Me.cmdSelectAll.TabIndex = 7
        Me.cmdSelectAll.Text = "انتخاب همه"
        Me.cmdSelectAll.UseVisualStyleBackColor = False
        '
        'cmdRet
        '
        Me.cmdRet.BackColor = System.Drawing.SystemColors.Control
        Me.cmdRet.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdRet.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdRet.Location = New System.Drawing.Point(4, 88)
        Me.cmdRet.Name = "cmdRet"
        Me.cmdRet.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmdRet.Size = New System.Drawing.Size(81, 25)
        Me.cmdRet.TabIndex = 6
        Me.cmdRet.Text = "بازيابي"
        Me.cmdRet.UseVisualStyleBackColor = False
        '
        'cmdMah
        '
        Me.cmdMah.BackColor = System.Drawing.SystemColors.Control
        Me.cmdMah.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdMah.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdMah.Location = New System.Drawing.Point(4, 56)
        Me.cmdMah.Name = "cmdMah"
        Me.cmdMah.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmdMah.Size = New System.Drawing.Size(81, 25)
        Me.cmdMah.TabIndex = 5
        Me.cmdMah.Text = "محدوده"
        Me.cmdMah.UseVisualStyleBackColor = False
        '
        'cmdConnect
        '
        Me.cmdConnect.BackColor = System.Drawing.SystemColors.Control
        Me.cmdConnect.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdConnect.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdConnect.Location = New System.Drawing.Point(4, 8)
        Me.cmdConnect.Name = "cmdConnect"
        Me.cmdConnect.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmdConnect.Size = New System.Drawing.Size(81, 25)
        Me.cmdConnect.TabIndex = 3
        Me.cmdConnect.Text = "اتصال"
        Me.cmdConnect.UseVisualStyleBackColor = False
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.txtPassword)
        Me.Frame1.Controls.Add(Me.txtLogin)
        Me.Frame1.Controls.Add(Me.Label3)
        Me.Frame1.Controls.Add(Me.Label2)
        Me.Frame1.Controls.Add(Me.Label1)
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(88, 0)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Frame1.Size = New System.Drawing.Size(577, 49)
        Me.Frame1.TabIndex = 0
        Me.Frame1.TabStop = False
        '
        'txtPassword
        '
        Me.txtPassword.AcceptsReturn = True
        Me.txtPassword.BackColor = System.Drawing.SystemColors.Window
        Me.txtPassword.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPassword.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPassword.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtPassword.Location = New System.Drawing.Point(24, 16)
        Me.txtPassword.MaxLength = 0
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtPassword.Size = New System.Drawing.Size(81, 21)
        Me.txtPassword.TabIndex = 2
        '
        'txtLogin
        '
        Me.txtLogin.AcceptsReturn = True
        Me.txtLogin.BackColor = System.Drawing.SystemColors.Window
        Me.txtLogin.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtLogin.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtLogin.Location = New System.Drawing.Point(168, 16)
        Me.txtLogin.MaxLength = 0
        Me.txtLogin.Name = "txtLogin"
        Me.txtLogin.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtLogin.Size = New System.Drawing.Size(89, 21)
        Me.txtLogin.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(112, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label3.Size = New System.Drawing.Size(49, 17)
        Me.Label3.TabIndex = 13
        Me.Label3.Text = "رمز عبور:"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(264, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label2.Size = New System.Drawing.Size(49, 17)
        Me.Label2.TabIndex = 12
        Me.Label2.Text = "شناسه:"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(512, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label1.Size = New System.Drawing.Size(57, 17)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "نام سرور:"
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.optRecive)
        Me.Frame2.Controls.Add(Me.optSend)
        Me.Frame2.Controls.Add(Me.comDestination)
        Me.Frame2.Controls.Add(Me.txtSource)
        Me.Frame2.Controls.Add(Me.Label5)
        Me.Frame2.Controls.Add(Me.Label4)
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(88, 48)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Frame2.Size = New System.Drawing.Size(577, 65)
        Me.Frame2.TabIndex = 14
        Me.Frame2.TabStop = False
        '
        'optRecive
        '
        Me.optRecive.BackColor = System.Drawing.SystemColors.Control
        Me.optRecive.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.optRecive.Checked = True
        Me.optRecive.Cursor = System.Windows.Forms.Cursors.Default
        Me.optRecive.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optRecive.Location = New System.Drawing.Point(504, 12)
        Me.optRecive.Name = "optRecive"
        Me.optRecive.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.optRecive.Size = New System.Drawing.Size(57, 17)
        Me.optRecive.TabIndex = 25
        Me.optRecive.TabStop = True
        Me.optRecive.Text = "دريافت"
        Me.optRecive.UseVisualStyleBackColor = False
        '
        'optSend
        '
        Me.optSend.BackColor = System.Drawing.SystemColors.Control
        Me.optSend.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.optSend.Cursor = System.Windows.Forms.Cursors.Default
        Me.optSend.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optSend.Location = New System.Drawing.Point(440, 12)
        Me.optSend.Name = "optSend"
        Me.optSend.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.optSend.Size = New System.Drawing.Size(58, 17)
        Me.optSend.TabIndex = 24
        Me.optSend.TabStop = True
        Me.optSend.Text = "ارسال"
        Me.optSend.UseVisualStyleBackColor = False
        '
        'comDestination
        '
        Me.comDestination.BackColor = System.Drawing.SystemColors.Window
        Me.comDestination.Cursor = System.Windows.Forms.Cursors.Default
        Me.comDestination.ForeColor = System.Drawing.SystemColors.WindowText
        Me.comDestination.Location = New System.Drawing.Point(296, 32)
        Me.comDestination.Name = "comDestination"
        Me.comDestination.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.comDestination.Size = New System.Drawing.Size(137, 21)
        Me.comDestination.TabIndex = 18
        '
        'txtSource
        '
        Me.txtSource.AcceptsReturn = True
        Me.txtSource.BackColor = System.Drawing.Color.White
        Me.txtSource.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSource.Enabled = False
        Me.txtSource.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSource.Location = New System.Drawing.Point(24, 32)
        Me.txtSource.MaxLength = 0
        Me.txtSource.Name = "txtSource"
        Me.txtSource.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtSource.Size = New System.Drawing.Size(137, 21)
        Me.txtSource.TabIndex = 4
        Me.txtSource.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(168, 32)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label5.Size = New System.Drawing.Size(105, 17)
        Me.Label5.TabIndex = 16
        Me.Label5.Text = "بانك اطلاعاتي مقصد:"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(440, 32)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label4.Size = New System.Drawing.Size(89, 17)
        Me.Label4.TabIndex = 15
        Me.Label4.Text = "بانك اطلاعاتي مبدا:"
        '
        'Frame4
        '
        Me.Frame4.BackColor = System.Drawing.SystemColors.Control
        Me.Frame4.Controls.Add(Me.chkOverWrite)
        Me.Frame4.Controls.Add(Me.optMyNo)
        Me.Frame4.Controls.Add(Me.optEnd)
        Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame4.Location = New System.Drawing.Point(0, 112)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Frame4.Size = New System.Drawing.Size(665, 41)
        Me.Frame4.TabIndex = 21
        Me.Frame4.TabStop = False
        '
        'chkOverWrite
        '
        Me.chkOverWrite.BackColor = System.Drawing.SystemColors.Control
        Me.chkOverWrite.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkOverWrite.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkOverWrite.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkOverWrite.Location = New System.Drawing.Point(568, 16)
        Me.chkOverWrite.Name = "chkOverWrite"
        Me.chkOverWrite.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkOverWrite.Size = New System.Drawing.Size(81, 17)
        Me.chkOverWrite.TabIndex = 26
        Me.chkOverWrite.Text = "باز نويسي"
        Me.chkOverWrite.UseVisualStyleBackColor = False
        '
        'optMyNo
        '
        Me.optMyNo.BackColor = System.Drawing.SystemColors.Control
        Me.optMyNo.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.optMyNo.Cursor = System.Windows.Forms.Cursors.Default
        Me.optMyNo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optMyNo.Location = New System.Drawing.Point(400, 16)
        Me.optMyNo.Name = "optMyNo"
        Me.optMyNo.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.optMyNo.Size = New System.Drawing.Size(121, 17)
        Me.optMyNo.TabIndex = 23
        Me.optMyNo.TabStop = True
        Me.optMyNo.Text = "بدون تعويض شماره"
        Me.optMyNo.UseVisualStyleBackColor = False
        '
        'optEnd
        '
        Me.optEnd.BackColor = System.Drawing.SystemColors.Control
        Me.optEnd.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.optEnd.Checked = True
        Me.optEnd.Cursor = System.Windows.Forms.Cursors.Default
        Me.optEnd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optEnd.Location = New System.Drawing.Point(232, 16)
        Me.optEnd.Name = "optEnd"
        Me.optEnd.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.optEnd.Size = New System.Drawing.Size(81, 17)
        Me.optEnd.TabIndex = 22
        Me.optEnd.TabStop = True
        Me.optEnd.Text = "انتقال به انتها"
        Me.optEnd.UseVisualStyleBackColor = False
        '
        'imgCalculateStep
        '
        Me.imgCalculateStep.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.imgCalculateStep.ImageSize = New System.Drawing.Size(16, 16)
        Me.imgCalculateStep.TransparentColor = System.Drawing.Color.Transparent
        '
        'frmTransfereAcc
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(668, 385)
        Me.Controls.Add(Me.Frame3)
        Me.Controls.Add(Me.comServers)
        Me.Controls.Add(Me.cmdTransfere)
        Me.Controls.Add(Me.cmdReverseSelect)
        Me.Controls.Add(Me.cmdNoSelectAll)
        Me.Controls.Add(Me.cmdSelectAll)
        Me.Controls.Add(Me.cmdRet)
        Me.Controls.Add(Me.cmdMah)
        Me.Controls.Add(Me.cmdConnect)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.Frame4)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Location = New System.Drawing.Point(3, 29)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmTransfereAcc"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "انتقال اسناد حسابداري"
        Me.Frame3.ResumeLayout(False)
        CType(Me.fglist, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        Me.Frame4.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
#End Region
End Class
