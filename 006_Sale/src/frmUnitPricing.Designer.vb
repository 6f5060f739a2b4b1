<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUnitPricing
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
    Public WithEvents cmdDetail As System.Windows.Forms.Button
    Public WithEvents cmdNew As System.Windows.Forms.Button
    Public WithEvents cmdDel As System.Windows.Forms.Button
    Public WithEvents _cmdAction_1 As System.Windows.Forms.Button
    Public WithEvents _cmdAction_0 As System.Windows.Forms.Button
    Public WithEvents mebDate As System.Windows.Forms.MaskedTextBox
    Public WithEvents _cmdAction_2 As System.Windows.Forms.Button
    Public WithEvents txtGoodGroup As System.Windows.Forms.TextBox
    Public WithEvents txtDetailClass As System.Windows.Forms.TextBox
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents cmdAction As Microsoft.VisualBasic.Compatibility.VB6.ButtonArray
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmUnitPricing))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip()
        Me.cmdNew = New System.Windows.Forms.Button()
        Me.cmdDel = New System.Windows.Forms.Button()
        Me._cmdAction_1 = New System.Windows.Forms.Button()
        Me._cmdAction_0 = New System.Windows.Forms.Button()
        Me._cmdAction_2 = New System.Windows.Forms.Button()
        Me.cmdDetail = New System.Windows.Forms.Button()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.cmbGoodGroup = New System.Windows.Forms.ComboBox()
        Me.cmbDetailClass = New System.Windows.Forms.ComboBox()
        Me.flxCredit = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.mebDate = New System.Windows.Forms.MaskedTextBox()
        Me.txtGoodGroup = New System.Windows.Forms.TextBox()
        Me.txtDetailClass = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmdAction = New Microsoft.VisualBasic.Compatibility.VB6.ButtonArray()
        Me.flxDetail = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.Frame1.SuspendLayout()
        CType(Me.flxCredit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdAction, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.flxDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdNew
        '
        Me.cmdNew.BackColor = System.Drawing.SystemColors.Control
        Me.cmdNew.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdNew.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdNew.Image = CType(resources.GetObject("cmdNew.Image"), System.Drawing.Image)
        Me.cmdNew.Location = New System.Drawing.Point(142, 255)
        Me.cmdNew.Name = "cmdNew"
        Me.cmdNew.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmdNew.Size = New System.Drawing.Size(67, 32)
        Me.cmdNew.TabIndex = 14
        Me.ToolTip1.SetToolTip(Me.cmdNew, "جديد")
        Me.cmdNew.UseVisualStyleBackColor = False
        '
        'cmdDel
        '
        Me.cmdDel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDel.Enabled = False
        Me.cmdDel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDel.Image = CType(resources.GetObject("cmdDel.Image"), System.Drawing.Image)
        Me.cmdDel.Location = New System.Drawing.Point(212, 256)
        Me.cmdDel.Name = "cmdDel"
        Me.cmdDel.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmdDel.Size = New System.Drawing.Size(67, 32)
        Me.cmdDel.TabIndex = 13
        Me.ToolTip1.SetToolTip(Me.cmdDel, "حذف")
        Me.cmdDel.UseVisualStyleBackColor = False
        '
        '_cmdAction_1
        '
        Me._cmdAction_1.BackColor = System.Drawing.SystemColors.Control
        Me._cmdAction_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdAction_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdAction_1.Image = CType(resources.GetObject("_cmdAction_1.Image"), System.Drawing.Image)
        Me.cmdAction.SetIndex(Me._cmdAction_1, CType(1, Short))
        Me._cmdAction_1.Location = New System.Drawing.Point(74, 255)
        Me._cmdAction_1.Name = "_cmdAction_1"
        Me._cmdAction_1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._cmdAction_1.Size = New System.Drawing.Size(67, 32)
        Me._cmdAction_1.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me._cmdAction_1, "ثبت")
        Me._cmdAction_1.UseVisualStyleBackColor = False
        '
        '_cmdAction_0
        '
        Me._cmdAction_0.BackColor = System.Drawing.SystemColors.Control
        Me._cmdAction_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdAction_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdAction_0.Image = CType(resources.GetObject("_cmdAction_0.Image"), System.Drawing.Image)
        Me.cmdAction.SetIndex(Me._cmdAction_0, CType(0, Short))
        Me._cmdAction_0.Location = New System.Drawing.Point(5, 255)
        Me._cmdAction_0.Name = "_cmdAction_0"
        Me._cmdAction_0.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._cmdAction_0.Size = New System.Drawing.Size(67, 32)
        Me._cmdAction_0.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me._cmdAction_0, "خروج")
        Me._cmdAction_0.UseVisualStyleBackColor = False
        '
        '_cmdAction_2
        '
        Me._cmdAction_2.BackColor = System.Drawing.SystemColors.Control
        Me._cmdAction_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdAction_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdAction_2.Image = CType(resources.GetObject("_cmdAction_2.Image"), System.Drawing.Image)
        Me.cmdAction.SetIndex(Me._cmdAction_2, CType(2, Short))
        Me._cmdAction_2.Location = New System.Drawing.Point(9, 50)
        Me._cmdAction_2.Name = "_cmdAction_2"
        Me._cmdAction_2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._cmdAction_2.Size = New System.Drawing.Size(81, 28)
        Me._cmdAction_2.TabIndex = 9
        Me.ToolTip1.SetToolTip(Me._cmdAction_2, "بازيابي")
        Me._cmdAction_2.UseVisualStyleBackColor = False
        '
        'cmdDetail
        '
        Me.cmdDetail.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDetail.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDetail.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDetail.Location = New System.Drawing.Point(281, 255)
        Me.cmdDetail.Name = "cmdDetail"
        Me.cmdDetail.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmdDetail.Size = New System.Drawing.Size(67, 32)
        Me.cmdDetail.TabIndex = 17
        Me.cmdDetail.Text = "<<جزييات"
        Me.cmdDetail.UseVisualStyleBackColor = False
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.Color.Transparent
        Me.Frame1.Controls.Add(Me.cmbGoodGroup)
        Me.Frame1.Controls.Add(Me.cmbDetailClass)
        Me.Frame1.Controls.Add(Me.flxCredit)
        Me.Frame1.Controls.Add(Me.mebDate)
        Me.Frame1.Controls.Add(Me._cmdAction_2)
        Me.Frame1.Controls.Add(Me.txtGoodGroup)
        Me.Frame1.Controls.Add(Me.txtDetailClass)
        Me.Frame1.Controls.Add(Me.Label3)
        Me.Frame1.Controls.Add(Me.Label2)
        Me.Frame1.Controls.Add(Me.Label1)
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(0, -5)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Frame1.Size = New System.Drawing.Size(604, 252)
        Me.Frame1.TabIndex = 0
        Me.Frame1.TabStop = False
        '
        'cmbGoodGroup
        '
        Me.cmbGoodGroup.DisplayMember = "Name"
        Me.cmbGoodGroup.FormattingEnabled = True
        Me.cmbGoodGroup.Location = New System.Drawing.Point(307, 39)
        Me.cmbGoodGroup.Name = "cmbGoodGroup"
        Me.cmbGoodGroup.Size = New System.Drawing.Size(176, 21)
        Me.cmbGoodGroup.TabIndex = 15
        Me.cmbGoodGroup.ValueMember = "Code"
        '
        'cmbDetailClass
        '
        Me.cmbDetailClass.DisplayMember = "Name"
        Me.cmbDetailClass.FormattingEnabled = True
        Me.cmbDetailClass.Location = New System.Drawing.Point(307, 12)
        Me.cmbDetailClass.Name = "cmbDetailClass"
        Me.cmbDetailClass.Size = New System.Drawing.Size(176, 21)
        Me.cmbDetailClass.TabIndex = 14
        Me.cmbDetailClass.ValueMember = "Code"
        '
        'flxCredit
        '
        Me.flxCredit.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.XpThemes
        Me.flxCredit.ColumnInfo = resources.GetString("flxCredit.ColumnInfo")
        Me.flxCredit.Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDKbdMouse
        Me.flxCredit.ExplorerBar = C1.Win.C1FlexGrid.Classic.ExplorerBarSettings.flexExSortShow
        Me.flxCredit.ExtendLastCol = True
        Me.flxCredit.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.flxCredit.GridColorFixed = System.Drawing.SystemColors.ControlDark
        Me.flxCredit.Location = New System.Drawing.Point(9, 84)
        Me.flxCredit.Name = "flxCredit"
        Me.flxCredit.NodeClosedPicture = Nothing
        Me.flxCredit.NodeOpenPicture = Nothing
        Me.flxCredit.OutlineCol = -1
        Me.flxCredit.Rows = 2
        Me.flxCredit.Size = New System.Drawing.Size(588, 162)
        Me.flxCredit.StyleInfo = resources.GetString("flxCredit.StyleInfo")
        Me.flxCredit.TabIndex = 13
        Me.flxCredit.TreeColor = System.Drawing.Color.DarkGray
        Me.flxCredit.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2007Silver
        '
        'mebDate
        '
        Me.mebDate.AllowPromptAsInput = False
        Me.mebDate.Location = New System.Drawing.Point(104, 16)
        Me.mebDate.Mask = "9999/99/99"
        Me.mebDate.Name = "mebDate"
        Me.mebDate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.mebDate.Size = New System.Drawing.Size(97, 21)
        Me.mebDate.TabIndex = 10
        Me.mebDate.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'txtGoodGroup
        '
        Me.txtGoodGroup.AcceptsReturn = True
        Me.txtGoodGroup.BackColor = System.Drawing.SystemColors.Window
        Me.txtGoodGroup.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtGoodGroup.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtGoodGroup.Location = New System.Drawing.Point(483, 40)
        Me.txtGoodGroup.MaxLength = 0
        Me.txtGoodGroup.Name = "txtGoodGroup"
        Me.txtGoodGroup.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtGoodGroup.Size = New System.Drawing.Size(37, 21)
        Me.txtGoodGroup.TabIndex = 5
        Me.txtGoodGroup.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtDetailClass
        '
        Me.txtDetailClass.AcceptsReturn = True
        Me.txtDetailClass.BackColor = System.Drawing.SystemColors.Window
        Me.txtDetailClass.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDetailClass.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDetailClass.Location = New System.Drawing.Point(483, 12)
        Me.txtDetailClass.MaxLength = 0
        Me.txtDetailClass.Name = "txtDetailClass"
        Me.txtDetailClass.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtDetailClass.Size = New System.Drawing.Size(37, 21)
        Me.txtDetailClass.TabIndex = 3
        Me.txtDetailClass.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(216, 23)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label3.Size = New System.Drawing.Size(75, 13)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "تاريخ تغييرات : "
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(530, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label2.Size = New System.Drawing.Size(52, 13)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "طبقه كالا:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(520, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label1.Size = New System.Drawing.Size(74, 13)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "گروه تفضيلي: "
        '
        'flxDetail
        '
        Me.flxDetail.Cols = 5
        Me.flxDetail.ColumnInfo = resources.GetString("flxDetail.ColumnInfo")
        Me.flxDetail.Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDKbdMouse
        Me.flxDetail.ExplorerBar = C1.Win.C1FlexGrid.Classic.ExplorerBarSettings.flexExSortShow
        Me.flxDetail.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.flxDetail.GridColorFixed = System.Drawing.SystemColors.ControlDark
        Me.flxDetail.Location = New System.Drawing.Point(6, 298)
        Me.flxDetail.Name = "flxDetail"
        Me.flxDetail.NodeClosedPicture = Nothing
        Me.flxDetail.NodeOpenPicture = Nothing
        Me.flxDetail.OutlineCol = -1
        Me.flxDetail.Rows = 2
        Me.flxDetail.Size = New System.Drawing.Size(598, 122)
        Me.flxDetail.StyleInfo = resources.GetString("flxDetail.StyleInfo")
        Me.flxDetail.TabIndex = 18
        Me.flxDetail.TreeColor = System.Drawing.Color.DarkGray
        Me.flxDetail.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2007Silver
        '
        'frmUnitPricing
        '
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(609, 297)
        Me.Controls.Add(Me.flxDetail)
        Me.Controls.Add(Me.cmdDetail)
        Me.Controls.Add(Me.cmdNew)
        Me.Controls.Add(Me.cmdDel)
        Me.Controls.Add(Me._cmdAction_1)
        Me.Controls.Add(Me._cmdAction_0)
        Me.Controls.Add(Me.Frame1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmUnitPricing"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.WindowsDefaultLocation
        Me.Text = "فرم قيمت گذاري جديد"
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        CType(Me.flxCredit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdAction, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.flxDetail, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region
    Friend WithEvents flxCredit As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
    Friend WithEvents cmbGoodGroup As System.Windows.Forms.ComboBox
    Friend WithEvents cmbDetailClass As System.Windows.Forms.ComboBox
    Friend WithEvents flxDetail As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
End Class
