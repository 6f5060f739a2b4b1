<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmProductMaterialFix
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
	Public WithEvents cmdRefresh As System.Windows.Forms.Button
	Public WithEvents txtTolerence As System.Windows.Forms.TextBox
	Public WithEvents txtFinancYear As System.Windows.Forms.TextBox
	Public WithEvents txtLevelCount As System.Windows.Forms.TextBox
	Public WithEvents mseEstDate As System.Windows.Forms.MaskedTextBox
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents frmParameter As System.Windows.Forms.GroupBox
	Public WithEvents chkCheckedAll As System.Windows.Forms.CheckBox
	Public WithEvents Command2 As System.Windows.Forms.Button
	Public WithEvents cmdCalc As System.Windows.Forms.Button
	Public WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents FlxProduct As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
	Friend WithEvents FlexBOM As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmProductMaterialFix))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdRefresh = New System.Windows.Forms.Button()
        Me.Command2 = New System.Windows.Forms.Button()
        Me.cmdCalc = New System.Windows.Forms.Button()
        Me.frmParameter = New System.Windows.Forms.GroupBox()
        Me.txtTolerence = New System.Windows.Forms.TextBox()
        Me.txtFinancYear = New System.Windows.Forms.TextBox()
        Me.txtLevelCount = New System.Windows.Forms.TextBox()
        Me.mseEstDate = New System.Windows.Forms.MaskedTextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.chkCheckedAll = New System.Windows.Forms.CheckBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.FlxProduct = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.FlexBOM = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.frmParameter.SuspendLayout()
        CType(Me.FlxProduct, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FlexBOM, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdRefresh
        '
        Me.cmdRefresh.BackColor = System.Drawing.SystemColors.Control
        Me.cmdRefresh.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdRefresh.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdRefresh.Image = CType(resources.GetObject("cmdRefresh.Image"), System.Drawing.Image)
        Me.cmdRefresh.Location = New System.Drawing.Point(8, 15)
        Me.cmdRefresh.Name = "cmdRefresh"
        Me.cmdRefresh.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmdRefresh.Size = New System.Drawing.Size(81, 33)
        Me.cmdRefresh.TabIndex = 9
        Me.cmdRefresh.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.cmdRefresh, "بازخواني")
        Me.cmdRefresh.UseVisualStyleBackColor = False
        '
        'Command2
        '
        Me.Command2.BackColor = System.Drawing.SystemColors.Control
        Me.Command2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command2.Image = CType(resources.GetObject("Command2.Image"), System.Drawing.Image)
        Me.Command2.Location = New System.Drawing.Point(4, 549)
        Me.Command2.Name = "Command2"
        Me.Command2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Command2.Size = New System.Drawing.Size(57, 33)
        Me.Command2.TabIndex = 1
        Me.Command2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.Command2, "خروج")
        Me.Command2.UseVisualStyleBackColor = False
        '
        'cmdCalc
        '
        Me.cmdCalc.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCalc.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCalc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCalc.Image = CType(resources.GetObject("cmdCalc.Image"), System.Drawing.Image)
        Me.cmdCalc.Location = New System.Drawing.Point(71, 549)
        Me.cmdCalc.Name = "cmdCalc"
        Me.cmdCalc.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmdCalc.Size = New System.Drawing.Size(57, 33)
        Me.cmdCalc.TabIndex = 0
        Me.cmdCalc.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.cmdCalc, "اصلاح  نرخ استاندارد محصول")
        Me.cmdCalc.UseVisualStyleBackColor = False
        '
        'frmParameter
        '
        Me.frmParameter.BackColor = System.Drawing.SystemColors.Control
        Me.frmParameter.Controls.Add(Me.cmdRefresh)
        Me.frmParameter.Controls.Add(Me.txtTolerence)
        Me.frmParameter.Controls.Add(Me.txtFinancYear)
        Me.frmParameter.Controls.Add(Me.txtLevelCount)
        Me.frmParameter.Controls.Add(Me.mseEstDate)
        Me.frmParameter.Controls.Add(Me.Label4)
        Me.frmParameter.Controls.Add(Me.Label3)
        Me.frmParameter.Controls.Add(Me.Label2)
        Me.frmParameter.Controls.Add(Me.Label1)
        Me.frmParameter.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmParameter.Location = New System.Drawing.Point(0, -4)
        Me.frmParameter.Name = "frmParameter"
        Me.frmParameter.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.frmParameter.Size = New System.Drawing.Size(657, 57)
        Me.frmParameter.TabIndex = 4
        Me.frmParameter.TabStop = False
        '
        'txtTolerence
        '
        Me.txtTolerence.AcceptsReturn = True
        Me.txtTolerence.BackColor = System.Drawing.SystemColors.Info
        Me.txtTolerence.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTolerence.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTolerence.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTolerence.Location = New System.Drawing.Point(160, 8)
        Me.txtTolerence.MaxLength = 0
        Me.txtTolerence.Name = "txtTolerence"
        Me.txtTolerence.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtTolerence.Size = New System.Drawing.Size(81, 21)
        Me.txtTolerence.TabIndex = 8
        Me.txtTolerence.Text = "0.1"
        Me.txtTolerence.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtFinancYear
        '
        Me.txtFinancYear.AcceptsReturn = True
        Me.txtFinancYear.BackColor = System.Drawing.SystemColors.Info
        Me.txtFinancYear.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFinancYear.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFinancYear.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFinancYear.Location = New System.Drawing.Point(464, 10)
        Me.txtFinancYear.MaxLength = 0
        Me.txtFinancYear.Name = "txtFinancYear"
        Me.txtFinancYear.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtFinancYear.Size = New System.Drawing.Size(81, 21)
        Me.txtFinancYear.TabIndex = 7
        Me.txtFinancYear.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtLevelCount
        '
        Me.txtLevelCount.AcceptsReturn = True
        Me.txtLevelCount.BackColor = System.Drawing.SystemColors.Info
        Me.txtLevelCount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtLevelCount.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtLevelCount.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtLevelCount.Location = New System.Drawing.Point(160, 33)
        Me.txtLevelCount.MaxLength = 0
        Me.txtLevelCount.Name = "txtLevelCount"
        Me.txtLevelCount.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtLevelCount.Size = New System.Drawing.Size(81, 21)
        Me.txtLevelCount.TabIndex = 5
        Me.txtLevelCount.Text = "1"
        Me.txtLevelCount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'mseEstDate
        '
        Me.mseEstDate.AllowPromptAsInput = False
        Me.mseEstDate.BackColor = System.Drawing.SystemColors.Info
        Me.mseEstDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.mseEstDate.Location = New System.Drawing.Point(464, 33)
        Me.mseEstDate.Mask = "####/##/##"
        Me.mseEstDate.Name = "mseEstDate"
        Me.mseEstDate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.mseEstDate.Size = New System.Drawing.Size(82, 21)
        Me.mseEstDate.TabIndex = 6
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(252, 39)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label4.Size = New System.Drawing.Size(71, 13)
        Me.Label4.TabIndex = 14
        Me.Label4.Text = "تعداد سطوح:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(252, 12)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label3.Size = New System.Drawing.Size(74, 17)
        Me.Label3.TabIndex = 13
        Me.Label3.Text = "انحراف مجاز:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(552, 36)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label2.Size = New System.Drawing.Size(77, 13)
        Me.Label2.TabIndex = 12
        Me.Label2.Text = " تاريخ ارزيابي :"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(552, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label1.Size = New System.Drawing.Size(61, 21)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "سال مالي:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'chkCheckedAll
        '
        Me.chkCheckedAll.BackColor = System.Drawing.SystemColors.Control
        Me.chkCheckedAll.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkCheckedAll.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.chkCheckedAll.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkCheckedAll.Location = New System.Drawing.Point(543, 549)
        Me.chkCheckedAll.Name = "chkCheckedAll"
        Me.chkCheckedAll.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkCheckedAll.Size = New System.Drawing.Size(105, 17)
        Me.chkCheckedAll.TabIndex = 2
        Me.chkCheckedAll.Text = "انتخاب همه"
        Me.chkCheckedAll.UseVisualStyleBackColor = False
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(188, 344)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label5.Size = New System.Drawing.Size(293, 17)
        Me.Label5.TabIndex = 15
        Me.Label5.Text = "(BOM)محصولات بدون استاندارد مصرف"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'FlxProduct
        '
        Me.FlxProduct.BackColorSel = System.Drawing.SystemColors.Window
        Me.FlxProduct.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.XpThemes
        Me.FlxProduct.Cols = 8
        Me.FlxProduct.ColumnInfo = resources.GetString("FlxProduct.ColumnInfo")
        Me.FlxProduct.Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDKbdMouse
        Me.FlxProduct.ExplorerBar = C1.Win.C1FlexGrid.Classic.ExplorerBarSettings.flexExSortShow
        Me.FlxProduct.ExtendLastCol = True
        Me.FlxProduct.GridColorFixed = System.Drawing.SystemColors.ControlDark
        Me.FlxProduct.Location = New System.Drawing.Point(8, 59)
        Me.FlxProduct.Name = "FlxProduct"
        Me.FlxProduct.NodeClosedPicture = Nothing
        Me.FlxProduct.NodeOpenPicture = Nothing
        Me.FlxProduct.OutlineCol = -1
        Me.FlxProduct.Rows = 2
        Me.FlxProduct.Size = New System.Drawing.Size(649, 282)
        Me.FlxProduct.StyleInfo = resources.GetString("FlxProduct.StyleInfo")
        Me.FlxProduct.TabIndex = 16
        Me.FlxProduct.TreeColor = System.Drawing.Color.DarkGray
        Me.FlxProduct.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2007Silver
        '
        'FlexBOM
        '
        Me.FlexBOM.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.XpThemes
        Me.FlexBOM.Cols = 3
        Me.FlexBOM.ColumnInfo = "3,1,0,0,0,90,Columns:0{Width:29;Name:""RowId"";Caption:""رديف"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "1{Width:83;Name:""GoodCode"";Caption:""کدمحصول"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "2{Width:321;Name:""GoodName"";Caption:""نام م" & _
    "حصول"";}" & Global.Microsoft.VisualBasic.ChrW(9) & ""
        Me.FlexBOM.Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDKbdMouse
        Me.FlexBOM.ExplorerBar = C1.Win.C1FlexGrid.Classic.ExplorerBarSettings.flexExSortShow
        Me.FlexBOM.ExtendLastCol = True
        Me.FlexBOM.GridColorFixed = System.Drawing.SystemColors.ControlDark
        Me.FlexBOM.Location = New System.Drawing.Point(8, 364)
        Me.FlexBOM.Name = "FlexBOM"
        Me.FlexBOM.NodeClosedPicture = Nothing
        Me.FlexBOM.NodeOpenPicture = Nothing
        Me.FlexBOM.OutlineCol = -1
        Me.FlexBOM.Rows = 2
        Me.FlexBOM.Size = New System.Drawing.Size(649, 171)
        Me.FlexBOM.StyleInfo = resources.GetString("FlexBOM.StyleInfo")
        Me.FlexBOM.TabIndex = 17
        Me.FlexBOM.TreeColor = System.Drawing.Color.DarkGray
        Me.FlexBOM.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2007Silver
        '
        'frmProductMaterialFix
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(660, 587)
        Me.Controls.Add(Me.FlexBOM)
        Me.Controls.Add(Me.FlxProduct)
        Me.Controls.Add(Me.frmParameter)
        Me.Controls.Add(Me.chkCheckedAll)
        Me.Controls.Add(Me.Command2)
        Me.Controls.Add(Me.cmdCalc)
        Me.Controls.Add(Me.Label5)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmProductMaterialFix"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "محاسبه سهم مواد نرخ استاندارد مواد"
        Me.frmParameter.ResumeLayout(False)
        Me.frmParameter.PerformLayout()
        CType(Me.FlxProduct, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FlexBOM, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region
End Class
