<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPersonCredit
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
    Public WithEvents CmdRet As System.Windows.Forms.Button
    Public WithEvents txtCredit As System.Windows.Forms.TextBox
    Public WithEvents cmdDefaultCredit As System.Windows.Forms.Button
    Public WithEvents CmdSave As System.Windows.Forms.Button
    Public WithEvents CmdExit As System.Windows.Forms.Button
    Public WithEvents txtGoodName As System.Windows.Forms.TextBox
    Public WithEvents txtDetailAccDesc As System.Windows.Forms.TextBox
    Public WithEvents txtGoodCategory As System.Windows.Forms.TextBox
    Public WithEvents txtDetailGroup As System.Windows.Forms.TextBox
    Public WithEvents txtDetailAccCode As System.Windows.Forms.TextBox
    Public WithEvents txtGoodCode As System.Windows.Forms.TextBox
    Public WithEvents txtGoodGroup As System.Windows.Forms.TextBox
    Public WithEvents txtDetailClass As System.Windows.Forms.TextBox
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPersonCredit))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.CmdRet = New System.Windows.Forms.Button()
        Me.CmdSave = New System.Windows.Forms.Button()
        Me.CmdExit = New System.Windows.Forms.Button()
        Me.txtCredit = New System.Windows.Forms.TextBox()
        Me.cmdDefaultCredit = New System.Windows.Forms.Button()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.cmbGoodGroup = New System.Windows.Forms.ComboBox()
        Me.cmbGoodCategory = New System.Windows.Forms.ComboBox()
        Me.cmbDetailGroup = New System.Windows.Forms.ComboBox()
        Me.cmbDetailClass = New System.Windows.Forms.ComboBox()
        Me.flxCredit = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.txtGoodName = New System.Windows.Forms.TextBox()
        Me.txtDetailAccDesc = New System.Windows.Forms.TextBox()
        Me.txtGoodCategory = New System.Windows.Forms.TextBox()
        Me.txtDetailGroup = New System.Windows.Forms.TextBox()
        Me.txtDetailAccCode = New System.Windows.Forms.TextBox()
        Me.txtGoodCode = New System.Windows.Forms.TextBox()
        Me.txtGoodGroup = New System.Windows.Forms.TextBox()
        Me.txtDetailClass = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Frame1.SuspendLayout()
        CType(Me.flxCredit, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CmdRet
        '
        Me.CmdRet.BackColor = System.Drawing.SystemColors.Control
        Me.CmdRet.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdRet.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdRet.Image = CType(resources.GetObject("CmdRet.Image"), System.Drawing.Image)
        Me.CmdRet.Location = New System.Drawing.Point(16, 88)
        Me.CmdRet.Name = "CmdRet"
        Me.CmdRet.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CmdRet.Size = New System.Drawing.Size(58, 30)
        Me.CmdRet.TabIndex = 23
        Me.ToolTip1.SetToolTip(Me.CmdRet, "بازيابي")
        Me.CmdRet.UseVisualStyleBackColor = False
        '
        'CmdSave
        '
        Me.CmdSave.BackColor = System.Drawing.SystemColors.Control
        Me.CmdSave.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdSave.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdSave.Image = CType(resources.GetObject("CmdSave.Image"), System.Drawing.Image)
        Me.CmdSave.Location = New System.Drawing.Point(96, 410)
        Me.CmdSave.Name = "CmdSave"
        Me.CmdSave.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CmdSave.Size = New System.Drawing.Size(58, 30)
        Me.CmdSave.TabIndex = 13
        Me.ToolTip1.SetToolTip(Me.CmdSave, "ثبت")
        Me.CmdSave.UseVisualStyleBackColor = False
        '
        'CmdExit
        '
        Me.CmdExit.BackColor = System.Drawing.SystemColors.Control
        Me.CmdExit.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdExit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdExit.Image = CType(resources.GetObject("CmdExit.Image"), System.Drawing.Image)
        Me.CmdExit.Location = New System.Drawing.Point(25, 410)
        Me.CmdExit.Name = "CmdExit"
        Me.CmdExit.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CmdExit.Size = New System.Drawing.Size(58, 30)
        Me.CmdExit.TabIndex = 14
        Me.ToolTip1.SetToolTip(Me.CmdExit, "خروج")
        Me.CmdExit.UseVisualStyleBackColor = False
        '
        'txtCredit
        '
        Me.txtCredit.AcceptsReturn = True
        Me.txtCredit.BackColor = System.Drawing.SystemColors.Window
        Me.txtCredit.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCredit.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCredit.Location = New System.Drawing.Point(450, 412)
        Me.txtCredit.MaxLength = 0
        Me.txtCredit.Name = "txtCredit"
        Me.txtCredit.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtCredit.Size = New System.Drawing.Size(59, 21)
        Me.txtCredit.TabIndex = 11
        Me.txtCredit.Text = "0"
        Me.txtCredit.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmdDefaultCredit
        '
        Me.cmdDefaultCredit.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDefaultCredit.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDefaultCredit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDefaultCredit.Location = New System.Drawing.Point(518, 412)
        Me.cmdDefaultCredit.Name = "cmdDefaultCredit"
        Me.cmdDefaultCredit.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmdDefaultCredit.Size = New System.Drawing.Size(151, 23)
        Me.cmdDefaultCredit.TabIndex = 12
        Me.cmdDefaultCredit.Text = "مدت اعتبار پيش فرض گروهي"
        Me.cmdDefaultCredit.UseVisualStyleBackColor = False
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.Color.Transparent
        Me.Frame1.Controls.Add(Me.CmdRet)
        Me.Frame1.Controls.Add(Me.cmbGoodGroup)
        Me.Frame1.Controls.Add(Me.cmbGoodCategory)
        Me.Frame1.Controls.Add(Me.cmbDetailGroup)
        Me.Frame1.Controls.Add(Me.cmbDetailClass)
        Me.Frame1.Controls.Add(Me.flxCredit)
        Me.Frame1.Controls.Add(Me.txtGoodName)
        Me.Frame1.Controls.Add(Me.txtDetailAccDesc)
        Me.Frame1.Controls.Add(Me.txtGoodCategory)
        Me.Frame1.Controls.Add(Me.txtDetailGroup)
        Me.Frame1.Controls.Add(Me.txtDetailAccCode)
        Me.Frame1.Controls.Add(Me.txtGoodCode)
        Me.Frame1.Controls.Add(Me.txtGoodGroup)
        Me.Frame1.Controls.Add(Me.txtDetailClass)
        Me.Frame1.Controls.Add(Me.Label6)
        Me.Frame1.Controls.Add(Me.Label3)
        Me.Frame1.Controls.Add(Me.Label4)
        Me.Frame1.Controls.Add(Me.Label5)
        Me.Frame1.Controls.Add(Me.Label2)
        Me.Frame1.Controls.Add(Me.Label1)
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(0, 0)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Frame1.Size = New System.Drawing.Size(682, 404)
        Me.Frame1.TabIndex = 15
        Me.Frame1.TabStop = False
        '
        'cmbGoodGroup
        '
        Me.cmbGoodGroup.DisplayMember = "Name"
        Me.cmbGoodGroup.FormattingEnabled = True
        Me.cmbGoodGroup.Location = New System.Drawing.Point(15, 12)
        Me.cmbGoodGroup.Name = "cmbGoodGroup"
        Me.cmbGoodGroup.Size = New System.Drawing.Size(171, 21)
        Me.cmbGoodGroup.TabIndex = 29
        Me.cmbGoodGroup.ValueMember = "Code"
        '
        'cmbGoodCategory
        '
        Me.cmbGoodCategory.DisplayMember = "Name"
        Me.cmbGoodCategory.FormattingEnabled = True
        Me.cmbGoodCategory.Location = New System.Drawing.Point(14, 61)
        Me.cmbGoodCategory.Name = "cmbGoodCategory"
        Me.cmbGoodCategory.Size = New System.Drawing.Size(172, 21)
        Me.cmbGoodCategory.TabIndex = 28
        Me.cmbGoodCategory.ValueMember = "Code"
        Me.cmbGoodCategory.Visible = False
        '
        'cmbDetailGroup
        '
        Me.cmbDetailGroup.DisplayMember = "Name"
        Me.cmbDetailGroup.FormattingEnabled = True
        Me.cmbDetailGroup.Location = New System.Drawing.Point(366, 61)
        Me.cmbDetailGroup.Name = "cmbDetailGroup"
        Me.cmbDetailGroup.Size = New System.Drawing.Size(172, 21)
        Me.cmbDetailGroup.TabIndex = 27
        Me.cmbDetailGroup.ValueMember = "Code"
        Me.cmbDetailGroup.Visible = False
        '
        'cmbDetailClass
        '
        Me.cmbDetailClass.DisplayMember = "Name"
        Me.cmbDetailClass.FormattingEnabled = True
        Me.cmbDetailClass.Location = New System.Drawing.Point(366, 12)
        Me.cmbDetailClass.Name = "cmbDetailClass"
        Me.cmbDetailClass.Size = New System.Drawing.Size(172, 21)
        Me.cmbDetailClass.TabIndex = 26
        Me.cmbDetailClass.ValueMember = "Code"
        '
        'flxCredit
        '
        Me.flxCredit.BorderStyle = CType(4, C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum)
        Me.flxCredit.Cols = 7
        Me.flxCredit.ColumnInfo = resources.GetString("flxCredit.ColumnInfo")
        Me.flxCredit.Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDKbdMouse
        Me.flxCredit.ExplorerBar = C1.Win.C1FlexGrid.Classic.ExplorerBarSettings.flexExSortShow
        Me.flxCredit.ExtendLastCol = True
        Me.flxCredit.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.flxCredit.GridColorFixed = System.Drawing.SystemColors.ControlDark
        Me.flxCredit.Location = New System.Drawing.Point(14, 125)
        Me.flxCredit.Name = "flxCredit"
        Me.flxCredit.NodeClosedPicture = Nothing
        Me.flxCredit.NodeOpenPicture = Nothing
        Me.flxCredit.OutlineCol = -1
        Me.flxCredit.Rows = 1
        Me.flxCredit.Size = New System.Drawing.Size(658, 273)
        Me.flxCredit.StyleInfo = resources.GetString("flxCredit.StyleInfo")
        Me.flxCredit.TabIndex = 25
        Me.flxCredit.TreeColor = System.Drawing.Color.DarkGray
        Me.flxCredit.VisualStyle = CType(6, C1.Win.C1FlexGrid.VisualStyle)
        '
        'txtGoodName
        '
        Me.txtGoodName.AcceptsReturn = True
        Me.txtGoodName.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtGoodName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtGoodName.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtGoodName.Location = New System.Drawing.Point(16, 36)
        Me.txtGoodName.MaxLength = 0
        Me.txtGoodName.Name = "txtGoodName"
        Me.txtGoodName.ReadOnly = True
        Me.txtGoodName.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtGoodName.Size = New System.Drawing.Size(170, 21)
        Me.txtGoodName.TabIndex = 24
        Me.txtGoodName.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtDetailAccDesc
        '
        Me.txtDetailAccDesc.AcceptsReturn = True
        Me.txtDetailAccDesc.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtDetailAccDesc.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDetailAccDesc.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDetailAccDesc.Location = New System.Drawing.Point(366, 36)
        Me.txtDetailAccDesc.MaxLength = 0
        Me.txtDetailAccDesc.Name = "txtDetailAccDesc"
        Me.txtDetailAccDesc.ReadOnly = True
        Me.txtDetailAccDesc.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtDetailAccDesc.Size = New System.Drawing.Size(172, 21)
        Me.txtDetailAccDesc.TabIndex = 22
        Me.txtDetailAccDesc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtGoodCategory
        '
        Me.txtGoodCategory.AcceptsReturn = True
        Me.txtGoodCategory.BackColor = System.Drawing.SystemColors.Window
        Me.txtGoodCategory.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtGoodCategory.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtGoodCategory.Location = New System.Drawing.Point(192, 60)
        Me.txtGoodCategory.MaxLength = 0
        Me.txtGoodCategory.Name = "txtGoodCategory"
        Me.txtGoodCategory.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtGoodCategory.Size = New System.Drawing.Size(60, 21)
        Me.txtGoodCategory.TabIndex = 2
        Me.txtGoodCategory.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtGoodCategory.Visible = False
        '
        'txtDetailGroup
        '
        Me.txtDetailGroup.AcceptsReturn = True
        Me.txtDetailGroup.BackColor = System.Drawing.SystemColors.Window
        Me.txtDetailGroup.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDetailGroup.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDetailGroup.Location = New System.Drawing.Point(544, 61)
        Me.txtDetailGroup.MaxLength = 0
        Me.txtDetailGroup.Name = "txtDetailGroup"
        Me.txtDetailGroup.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtDetailGroup.Size = New System.Drawing.Size(60, 21)
        Me.txtDetailGroup.TabIndex = 4
        Me.txtDetailGroup.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtDetailGroup.Visible = False
        '
        'txtDetailAccCode
        '
        Me.txtDetailAccCode.AcceptsReturn = True
        Me.txtDetailAccCode.BackColor = System.Drawing.SystemColors.Window
        Me.txtDetailAccCode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDetailAccCode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDetailAccCode.Location = New System.Drawing.Point(544, 36)
        Me.txtDetailAccCode.MaxLength = 0
        Me.txtDetailAccCode.Name = "txtDetailAccCode"
        Me.txtDetailAccCode.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtDetailAccCode.Size = New System.Drawing.Size(60, 21)
        Me.txtDetailAccCode.TabIndex = 8
        Me.txtDetailAccCode.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtGoodCode
        '
        Me.txtGoodCode.AcceptsReturn = True
        Me.txtGoodCode.BackColor = System.Drawing.SystemColors.Window
        Me.txtGoodCode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtGoodCode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtGoodCode.Location = New System.Drawing.Point(192, 36)
        Me.txtGoodCode.MaxLength = 0
        Me.txtGoodCode.Name = "txtGoodCode"
        Me.txtGoodCode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtGoodCode.Size = New System.Drawing.Size(60, 21)
        Me.txtGoodCode.TabIndex = 9
        Me.txtGoodCode.Text = "%"
        '
        'txtGoodGroup
        '
        Me.txtGoodGroup.AcceptsReturn = True
        Me.txtGoodGroup.BackColor = System.Drawing.SystemColors.Window
        Me.txtGoodGroup.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtGoodGroup.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtGoodGroup.Location = New System.Drawing.Point(192, 12)
        Me.txtGoodGroup.MaxLength = 0
        Me.txtGoodGroup.Name = "txtGoodGroup"
        Me.txtGoodGroup.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtGoodGroup.Size = New System.Drawing.Size(60, 21)
        Me.txtGoodGroup.TabIndex = 6
        Me.txtGoodGroup.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtDetailClass
        '
        Me.txtDetailClass.AcceptsReturn = True
        Me.txtDetailClass.BackColor = System.Drawing.SystemColors.Window
        Me.txtDetailClass.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDetailClass.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDetailClass.Location = New System.Drawing.Point(544, 11)
        Me.txtDetailClass.MaxLength = 0
        Me.txtDetailClass.Name = "txtDetailClass"
        Me.txtDetailClass.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtDetailClass.Size = New System.Drawing.Size(60, 21)
        Me.txtDetailClass.TabIndex = 0
        Me.txtDetailClass.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(260, 63)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label6.Size = New System.Drawing.Size(64, 14)
        Me.Label6.TabIndex = 21
        Me.Label6.Text = "طبقه کالا :"
        Me.Label6.Visible = False
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(606, 61)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label3.Size = New System.Drawing.Size(66, 14)
        Me.Label3.TabIndex = 20
        Me.Label3.Text = "گرو تفضيل :"
        Me.Label3.Visible = False
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(610, 39)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label4.Size = New System.Drawing.Size(54, 14)
        Me.Label4.TabIndex = 19
        Me.Label4.Text = "كد تفصيل :"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(260, 39)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label5.Size = New System.Drawing.Size(42, 14)
        Me.Label5.TabIndex = 18
        Me.Label5.Text = "كد كالا :"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(258, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label2.Size = New System.Drawing.Size(60, 14)
        Me.Label2.TabIndex = 17
        Me.Label2.Text = "گروه کالا :"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(610, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label1.Size = New System.Drawing.Size(66, 14)
        Me.Label1.TabIndex = 16
        Me.Label1.Text = "طبقه تفصيل :"
        '
        'frmPersonCredit
        '
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(684, 444)
        Me.Controls.Add(Me.txtCredit)
        Me.Controls.Add(Me.cmdDefaultCredit)
        Me.Controls.Add(Me.CmdSave)
        Me.Controls.Add(Me.CmdExit)
        Me.Controls.Add(Me.Frame1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPersonCredit"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "تعيين مدت اعتبار فاکتور ..."
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        CType(Me.flxCredit, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents flxCredit As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
    Friend WithEvents cmbGoodGroup As System.Windows.Forms.ComboBox
    Friend WithEvents cmbGoodCategory As System.Windows.Forms.ComboBox
    Friend WithEvents cmbDetailGroup As System.Windows.Forms.ComboBox
    Friend WithEvents cmbDetailClass As System.Windows.Forms.ComboBox
End Class
