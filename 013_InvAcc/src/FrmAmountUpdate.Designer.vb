<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAmountUpdate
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
	Public WithEvents _cmbAction_1 As System.Windows.Forms.Button
    Public WithEvents _cmbAction_2 As System.Windows.Forms.Button
    Public WithEvents _cmbAction_3 As System.Windows.Forms.Button
    Public WithEvents Frame3 As System.Windows.Forms.GroupBox
    Public WithEvents Frame2 As System.Windows.Forms.GroupBox
    Public WithEvents _cmbAction_0 As System.Windows.Forms.Button
    Public WithEvents _txtObject_1 As System.Windows.Forms.TextBox
    Public WithEvents _txtObject_0 As System.Windows.Forms.TextBox
    Public WithEvents _txtObject_3 As System.Windows.Forms.TextBox
    Public WithEvents txtTafsil As System.Windows.Forms.TextBox
    Public WithEvents txtType As System.Windows.Forms.TextBox
    Public WithEvents _opnObject_1 As System.Windows.Forms.RadioButton
    Public WithEvents _opnObject_0 As System.Windows.Forms.RadioButton
    Public WithEvents mskDate As System.Windows.Forms.MaskedTextBox
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents lblTafsil As System.Windows.Forms.Label
    Public WithEvents lblType As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents cmbAction As Microsoft.VisualBasic.Compatibility.VB6.ButtonArray
    Public WithEvents opnObject As Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray
    Public WithEvents txtObject As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAmountUpdate))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Frame3 = New System.Windows.Forms.GroupBox()
        Me._cmbAction_1 = New System.Windows.Forms.Button()
        Me._cmbAction_2 = New System.Windows.Forms.Button()
        Me._cmbAction_3 = New System.Windows.Forms.Button()
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me.flxDetail = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.cmbObject_0 = New System.Windows.Forms.ComboBox()
        Me._cmbAction_0 = New System.Windows.Forms.Button()
        Me._txtObject_1 = New System.Windows.Forms.TextBox()
        Me._txtObject_0 = New System.Windows.Forms.TextBox()
        Me._txtObject_3 = New System.Windows.Forms.TextBox()
        Me.txtTafsil = New System.Windows.Forms.TextBox()
        Me.txtType = New System.Windows.Forms.TextBox()
        Me._opnObject_1 = New System.Windows.Forms.RadioButton()
        Me._opnObject_0 = New System.Windows.Forms.RadioButton()
        Me.mskDate = New System.Windows.Forms.MaskedTextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblTafsil = New System.Windows.Forms.Label()
        Me.lblType = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cmbAction = New Microsoft.VisualBasic.Compatibility.VB6.ButtonArray(Me.components)
        Me.opnObject = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
        Me.txtObject = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.Frame3.SuspendLayout()
        Me.Frame2.SuspendLayout()
        CType(Me.flxDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame1.SuspendLayout()
        CType(Me.cmbAction, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.opnObject, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtObject, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.SystemColors.Control
        Me.Frame3.Controls.Add(Me._cmbAction_1)
        Me.Frame3.Controls.Add(Me._cmbAction_2)
        Me.Frame3.Controls.Add(Me._cmbAction_3)
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.Location = New System.Drawing.Point(0, 374)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Frame3.Size = New System.Drawing.Size(567, 47)
        Me.Frame3.TabIndex = 20
        Me.Frame3.TabStop = False
        '
        '_cmbAction_1
        '
        Me._cmbAction_1.BackColor = System.Drawing.SystemColors.Control
        Me._cmbAction_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbAction_1.Enabled = False
        Me._cmbAction_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmbAction.SetIndex(Me._cmbAction_1, CType(1, Short))
        Me._cmbAction_1.Location = New System.Drawing.Point(105, 10)
        Me._cmbAction_1.Name = "_cmbAction_1"
        Me._cmbAction_1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._cmbAction_1.Size = New System.Drawing.Size(87, 33)
        Me._cmbAction_1.TabIndex = 23
        Me._cmbAction_1.Text = "ثبت تغييرات"
        Me._cmbAction_1.UseVisualStyleBackColor = False
        '
        '_cmbAction_2
        '
        Me._cmbAction_2.BackColor = System.Drawing.SystemColors.Control
        Me._cmbAction_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbAction_2.Enabled = False
        Me._cmbAction_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmbAction.SetIndex(Me._cmbAction_2, CType(2, Short))
        Me._cmbAction_2.Location = New System.Drawing.Point(214, 11)
        Me._cmbAction_2.Name = "_cmbAction_2"
        Me._cmbAction_2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._cmbAction_2.Size = New System.Drawing.Size(127, 33)
        Me._cmbAction_2.TabIndex = 22
        Me._cmbAction_2.Text = "حذف اقلام قابل اصلاح"
        Me._cmbAction_2.UseVisualStyleBackColor = False
        Me._cmbAction_2.Visible = False
        '
        '_cmbAction_3
        '
        Me._cmbAction_3.BackColor = System.Drawing.SystemColors.Control
        Me._cmbAction_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbAction_3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._cmbAction_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmbAction.SetIndex(Me._cmbAction_3, CType(3, Short))
        Me._cmbAction_3.Location = New System.Drawing.Point(16, 10)
        Me._cmbAction_3.Name = "_cmbAction_3"
        Me._cmbAction_3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._cmbAction_3.Size = New System.Drawing.Size(87, 33)
        Me._cmbAction_3.TabIndex = 21
        Me._cmbAction_3.Text = "خروج"
        Me._cmbAction_3.UseVisualStyleBackColor = False
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.flxDetail)
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(0, 149)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Frame2.Size = New System.Drawing.Size(567, 225)
        Me.Frame2.TabIndex = 17
        Me.Frame2.TabStop = False
        '
        'flxDetail
        '
        Me.flxDetail.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.XpThemes
        Me.flxDetail.Cols = 7
        Me.flxDetail.ColumnInfo = "7,0,0,0,0,90,Columns:0{Name:""RowId"";Caption:""رديف"";}" & vbTab & "1{Caption:""كد كالا"";}" & vbTab & "2{Ca" &
            "ption:""نام كالا"";}" & vbTab & "3{Caption:""تعداد/مقدار"";}" & vbTab & "4{Caption:""تعداد/مقدار اصلاحى"";}" & vbTab & "5{Caption:""Id_UID"";}" & vbTab & "6{Caption:""Desc"";}" & vbTab
        Me.flxDetail.Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDKbdMouse
        Me.flxDetail.ExplorerBar = C1.Win.C1FlexGrid.Classic.ExplorerBarSettings.flexExSortShow
        Me.flxDetail.ExtendLastCol = True
        Me.flxDetail.FixedCols = 0
        Me.flxDetail.GridColorFixed = System.Drawing.SystemColors.ControlDark
        Me.flxDetail.Location = New System.Drawing.Point(6, 15)
        Me.flxDetail.Name = "flxDetail"
        Me.flxDetail.NodeClosedPicture = Nothing
        Me.flxDetail.NodeOpenPicture = Nothing
        Me.flxDetail.OutlineCol = -1
        Me.flxDetail.Rows = 2
        Me.flxDetail.Size = New System.Drawing.Size(555, 215)
        Me.flxDetail.StyleInfo = resources.GetString("flxDetail.StyleInfo")
        Me.flxDetail.TabIndex = 19
        Me.flxDetail.TreeColor = System.Drawing.Color.DarkGray
        Me.flxDetail.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2007Silver
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.cmbObject_0)
        Me.Frame1.Controls.Add(Me._cmbAction_0)
        Me.Frame1.Controls.Add(Me._txtObject_1)
        Me.Frame1.Controls.Add(Me._txtObject_0)
        Me.Frame1.Controls.Add(Me._txtObject_3)
        Me.Frame1.Controls.Add(Me.txtTafsil)
        Me.Frame1.Controls.Add(Me.txtType)
        Me.Frame1.Controls.Add(Me._opnObject_1)
        Me.Frame1.Controls.Add(Me._opnObject_0)
        Me.Frame1.Controls.Add(Me.mskDate)
        Me.Frame1.Controls.Add(Me.Label2)
        Me.Frame1.Controls.Add(Me.Label1)
        Me.Frame1.Controls.Add(Me.Label4)
        Me.Frame1.Controls.Add(Me.lblTafsil)
        Me.Frame1.Controls.Add(Me.lblType)
        Me.Frame1.Controls.Add(Me.Label3)
        Me.Frame1.Controls.Add(Me.Label5)
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(0, -3)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Frame1.Size = New System.Drawing.Size(567, 152)
        Me.Frame1.TabIndex = 2
        Me.Frame1.TabStop = False
        '
        'cmbObject_0
        '
        Me.cmbObject_0.DisplayMember = "InvName"
        Me.cmbObject_0.FormattingEnabled = True
        Me.cmbObject_0.Location = New System.Drawing.Point(9, 37)
        Me.cmbObject_0.Name = "cmbObject_0"
        Me.cmbObject_0.Size = New System.Drawing.Size(201, 21)
        Me.cmbObject_0.TabIndex = 20
        Me.cmbObject_0.ValueMember = "InvCode"
        '
        '_cmbAction_0
        '
        Me._cmbAction_0.BackColor = System.Drawing.SystemColors.Control
        Me._cmbAction_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbAction_0.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._cmbAction_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmbAction.SetIndex(Me._cmbAction_0, CType(0, Short))
        Me._cmbAction_0.Location = New System.Drawing.Point(9, 114)
        Me._cmbAction_0.Name = "_cmbAction_0"
        Me._cmbAction_0.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._cmbAction_0.Size = New System.Drawing.Size(81, 33)
        Me._cmbAction_0.TabIndex = 19
        Me._cmbAction_0.Text = "بازيابى"
        Me._cmbAction_0.UseVisualStyleBackColor = False
        '
        '_txtObject_1
        '
        Me._txtObject_1.AcceptsReturn = True
        Me._txtObject_1.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me._txtObject_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._txtObject_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtObject_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtObject.SetIndex(Me._txtObject_1, CType(1, Short))
        Me._txtObject_1.Location = New System.Drawing.Point(216, 38)
        Me._txtObject_1.MaxLength = 0
        Me._txtObject_1.Name = "_txtObject_1"
        Me._txtObject_1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._txtObject_1.Size = New System.Drawing.Size(57, 21)
        Me._txtObject_1.TabIndex = 8
        Me._txtObject_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_txtObject_0
        '
        Me._txtObject_0.AcceptsReturn = True
        Me._txtObject_0.BackColor = System.Drawing.SystemColors.Control
        Me._txtObject_0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._txtObject_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtObject_0.Enabled = False
        Me._txtObject_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtObject.SetIndex(Me._txtObject_0, CType(0, Short))
        Me._txtObject_0.Location = New System.Drawing.Point(399, 36)
        Me._txtObject_0.MaxLength = 0
        Me._txtObject_0.Name = "_txtObject_0"
        Me._txtObject_0.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._txtObject_0.Size = New System.Drawing.Size(75, 21)
        Me._txtObject_0.TabIndex = 7
        Me._txtObject_0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_txtObject_3
        '
        Me._txtObject_3.AcceptsReturn = True
        Me._txtObject_3.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me._txtObject_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._txtObject_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtObject_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtObject.SetIndex(Me._txtObject_3, CType(3, Short))
        Me._txtObject_3.Location = New System.Drawing.Point(398, 62)
        Me._txtObject_3.MaxLength = 0
        Me._txtObject_3.Name = "_txtObject_3"
        Me._txtObject_3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._txtObject_3.Size = New System.Drawing.Size(76, 21)
        Me._txtObject_3.TabIndex = 6
        Me._txtObject_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTafsil
        '
        Me.txtTafsil.AcceptsReturn = True
        Me.txtTafsil.BackColor = System.Drawing.SystemColors.Window
        Me.txtTafsil.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTafsil.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTafsil.Enabled = False
        Me.txtTafsil.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTafsil.Location = New System.Drawing.Point(9, 66)
        Me.txtTafsil.MaxLength = 0
        Me.txtTafsil.Name = "txtTafsil"
        Me.txtTafsil.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtTafsil.Size = New System.Drawing.Size(264, 21)
        Me.txtTafsil.TabIndex = 4
        Me.txtTafsil.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtType
        '
        Me.txtType.AcceptsReturn = True
        Me.txtType.BackColor = System.Drawing.SystemColors.Window
        Me.txtType.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtType.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtType.Enabled = False
        Me.txtType.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtType.Location = New System.Drawing.Point(9, 91)
        Me.txtType.MaxLength = 0
        Me.txtType.Name = "txtType"
        Me.txtType.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtType.Size = New System.Drawing.Size(263, 21)
        Me.txtType.TabIndex = 3
        Me.txtType.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_opnObject_1
        '
        Me._opnObject_1.BackColor = System.Drawing.SystemColors.Control
        Me._opnObject_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._opnObject_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opnObject.SetIndex(Me._opnObject_1, CType(1, Short))
        Me._opnObject_1.Location = New System.Drawing.Point(312, 11)
        Me._opnObject_1.Name = "_opnObject_1"
        Me._opnObject_1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._opnObject_1.Size = New System.Drawing.Size(74, 17)
        Me._opnObject_1.TabIndex = 1
        Me._opnObject_1.TabStop = True
        Me._opnObject_1.Text = "تحويل"
        Me._opnObject_1.UseVisualStyleBackColor = False
        '
        '_opnObject_0
        '
        Me._opnObject_0.BackColor = System.Drawing.SystemColors.Control
        Me._opnObject_0.Checked = True
        Me._opnObject_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._opnObject_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opnObject.SetIndex(Me._opnObject_0, CType(0, Short))
        Me._opnObject_0.Location = New System.Drawing.Point(399, 12)
        Me._opnObject_0.Name = "_opnObject_0"
        Me._opnObject_0.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._opnObject_0.Size = New System.Drawing.Size(70, 17)
        Me._opnObject_0.TabIndex = 0
        Me._opnObject_0.TabStop = True
        Me._opnObject_0.Text = "رسيد"
        Me._opnObject_0.UseVisualStyleBackColor = False
        '
        'mskDate
        '
        Me.mskDate.AllowPromptAsInput = False
        Me.mskDate.Location = New System.Drawing.Point(397, 88)
        Me.mskDate.Mask = "####/##/##"
        Me.mskDate.Name = "mskDate"
        Me.mskDate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.mskDate.Size = New System.Drawing.Size(76, 21)
        Me.mskDate.TabIndex = 5
        Me.mskDate.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(275, 44)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(33, 17)
        Me.Label2.TabIndex = 16
        Me.Label2.Text = ": انبار"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(475, 41)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(65, 17)
        Me.Label1.TabIndex = 15
        Me.Label1.Text = ": سال مالى جارى"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(476, 66)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(49, 17)
        Me.Label4.TabIndex = 14
        Me.Label4.Text = ": شماره"
        '
        'lblTafsil
        '
        Me.lblTafsil.BackColor = System.Drawing.SystemColors.Control
        Me.lblTafsil.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTafsil.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTafsil.Location = New System.Drawing.Point(275, 70)
        Me.lblTafsil.Name = "lblTafsil"
        Me.lblTafsil.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblTafsil.Size = New System.Drawing.Size(66, 18)
        Me.lblTafsil.TabIndex = 13
        Me.lblTafsil.Text = "كد تفصيل :"
        Me.lblTafsil.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblType
        '
        Me.lblType.BackColor = System.Drawing.SystemColors.Control
        Me.lblType.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblType.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblType.Location = New System.Drawing.Point(274, 96)
        Me.lblType.Name = "lblType"
        Me.lblType.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblType.Size = New System.Drawing.Size(94, 18)
        Me.lblType.TabIndex = 12
        Me.lblType.Text = "نوع رسيد / تحويل :"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(478, 90)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(49, 17)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = ": تاريخ "
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(470, 13)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(58, 17)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = " :نوع "
        '
        'frmAmountUpdate
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(567, 420)
        Me.Controls.Add(Me.Frame3)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.Frame1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAmountUpdate"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.WindowsDefaultLocation
        Me.Text = "اصلاح اقلام رسيد / تحويل در حسابدارى انبار ..."
        Me.Frame3.ResumeLayout(False)
        Me.Frame2.ResumeLayout(False)
        CType(Me.flxDetail, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        CType(Me.cmbAction, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.opnObject, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtObject, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents flxDetail As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
    Friend WithEvents cmbObject_0 As System.Windows.Forms.ComboBox
#End Region 
End Class
