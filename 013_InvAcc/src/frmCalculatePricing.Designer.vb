<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCalculatePricing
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
	Public WithEvents cmdExit As System.Windows.Forms.Button
	Public WithEvents cmdCalculate As System.Windows.Forms.Button
	Public WithEvents txtCatCode As System.Windows.Forms.TextBox
	Public WithEvents cmdLoadData As System.Windows.Forms.Button
    Public WithEvents txtFinancYear As System.Windows.Forms.TextBox
    Public WithEvents mseToDate As System.Windows.Forms.MaskedTextBox
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents SkinlblToDate As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents framTop As System.Windows.Forms.GroupBox
	Public WithEvents framBody As System.Windows.Forms.GroupBox
	Public WithEvents Frame3 As System.Windows.Forms.GroupBox
	Public WithEvents cmdPause As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
Me.components = New System.ComponentModel.Container
Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCalculatePricing))
Dim SuperToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
Dim ToolTipTitleItem1 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
Dim ToolTipItem1 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
Me.cmdExit = New System.Windows.Forms.Button
Me.cmdCalculate = New System.Windows.Forms.Button
Me.cmdLoadData = New System.Windows.Forms.Button
Me.cmdPause = New System.Windows.Forms.Button
Me.ChkComboGood = New DevExpress.XtraEditors.CheckedComboBoxEdit
Me.cmdRemErr = New System.Windows.Forms.Button
Me.framTop = New System.Windows.Forms.GroupBox
Me.cmbCatCode = New System.Windows.Forms.ComboBox
Me.txtCatCode = New System.Windows.Forms.TextBox
Me.txtFinancYear = New System.Windows.Forms.TextBox
Me.mseToDate = New System.Windows.Forms.MaskedTextBox
Me.Label3 = New System.Windows.Forms.Label
Me.SkinlblToDate = New System.Windows.Forms.Label
Me.Label2 = New System.Windows.Forms.Label
Me.Label1 = New System.Windows.Forms.Label
Me.framBody = New System.Windows.Forms.GroupBox
Me.flxGoods = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
Me.Frame3 = New System.Windows.Forms.GroupBox
Me.flxGoodDays = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
Me.prgCalculate = New System.Windows.Forms.ProgressBar
Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker
CType(Me.ChkComboGood.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
Me.framTop.SuspendLayout()
Me.framBody.SuspendLayout()
CType(Me.flxGoods, System.ComponentModel.ISupportInitialize).BeginInit()
Me.Frame3.SuspendLayout()
CType(Me.flxGoodDays, System.ComponentModel.ISupportInitialize).BeginInit()
Me.SuspendLayout()
'
'cmdExit
'
Me.cmdExit.BackColor = System.Drawing.SystemColors.Control
Me.cmdExit.Cursor = System.Windows.Forms.Cursors.Default
Me.cmdExit.ForeColor = System.Drawing.SystemColors.ControlText
Me.cmdExit.Image = CType(resources.GetObject("cmdExit.Image"), System.Drawing.Image)
Me.cmdExit.Location = New System.Drawing.Point(16, 487)
Me.cmdExit.Name = "cmdExit"
Me.cmdExit.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.cmdExit.Size = New System.Drawing.Size(73, 36)
Me.cmdExit.TabIndex = 7
Me.cmdExit.TextAlign = System.Drawing.ContentAlignment.BottomCenter
Me.ToolTip1.SetToolTip(Me.cmdExit, "خروج")
Me.cmdExit.UseVisualStyleBackColor = False
'
'cmdCalculate
'
Me.cmdCalculate.BackColor = System.Drawing.SystemColors.Control
Me.cmdCalculate.Cursor = System.Windows.Forms.Cursors.Default
Me.cmdCalculate.ForeColor = System.Drawing.SystemColors.ControlText
Me.cmdCalculate.Image = CType(resources.GetObject("cmdCalculate.Image"), System.Drawing.Image)
Me.cmdCalculate.Location = New System.Drawing.Point(95, 487)
Me.cmdCalculate.Name = "cmdCalculate"
Me.cmdCalculate.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.cmdCalculate.Size = New System.Drawing.Size(89, 36)
Me.cmdCalculate.TabIndex = 6
Me.cmdCalculate.Tag = "1"
Me.cmdCalculate.TextAlign = System.Drawing.ContentAlignment.BottomCenter
Me.ToolTip1.SetToolTip(Me.cmdCalculate, "محاسبه قيمت ...")
Me.cmdCalculate.UseVisualStyleBackColor = False
'
'cmdLoadData
'
Me.cmdLoadData.BackColor = System.Drawing.SystemColors.Control
Me.cmdLoadData.Cursor = System.Windows.Forms.Cursors.Default
Me.cmdLoadData.ForeColor = System.Drawing.SystemColors.ControlText
Me.cmdLoadData.Image = CType(resources.GetObject("cmdLoadData.Image"), System.Drawing.Image)
Me.cmdLoadData.Location = New System.Drawing.Point(12, 21)
Me.cmdLoadData.Name = "cmdLoadData"
Me.cmdLoadData.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.cmdLoadData.Size = New System.Drawing.Size(72, 40)
Me.cmdLoadData.TabIndex = 5
Me.cmdLoadData.TextAlign = System.Drawing.ContentAlignment.BottomCenter
Me.ToolTip1.SetToolTip(Me.cmdLoadData, "بازيابي")
Me.cmdLoadData.UseVisualStyleBackColor = False
'
'cmdPause
'
Me.cmdPause.BackColor = System.Drawing.SystemColors.Control
Me.cmdPause.Cursor = System.Windows.Forms.Cursors.Default
Me.cmdPause.ForeColor = System.Drawing.SystemColors.ControlText
Me.cmdPause.Image = CType(resources.GetObject("cmdPause.Image"), System.Drawing.Image)
Me.cmdPause.Location = New System.Drawing.Point(95, 487)
Me.cmdPause.Name = "cmdPause"
Me.cmdPause.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.cmdPause.Size = New System.Drawing.Size(89, 36)
Me.cmdPause.TabIndex = 14
Me.cmdPause.Tag = "1"
Me.ToolTip1.SetToolTip(Me.cmdPause, "توقف محاسبه")
Me.cmdPause.UseVisualStyleBackColor = False
Me.cmdPause.Visible = False
'
'ChkComboGood
'
Me.ChkComboGood.AllowHtmlTextInToolTip = DevExpress.Utils.DefaultBoolean.[True]
Me.ChkComboGood.EditValue = "انتخاب کالاها"
Me.ChkComboGood.Location = New System.Drawing.Point(132, 38)
Me.ChkComboGood.Name = "ChkComboGood"
Me.ChkComboGood.Properties.AllowMultiSelect = True
Me.ChkComboGood.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
Me.ChkComboGood.Properties.Appearance.BackColor = System.Drawing.SystemColors.Info
Me.ChkComboGood.Properties.Appearance.Options.UseBackColor = True
Me.ChkComboGood.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Flat
Me.ChkComboGood.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
Me.ChkComboGood.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None)
Me.ChkComboGood.Properties.DisplayMember = "GoodName"
Me.ChkComboGood.Properties.DropDownRows = 15
Me.ChkComboGood.Properties.IncrementalSearch = True
Me.ChkComboGood.Properties.SelectAllItemCaption = "(انتخاب کلیه کالاها)"
Me.ChkComboGood.Properties.ShowToolTipForTrimmedText = DevExpress.Utils.DefaultBoolean.[True]
Me.ChkComboGood.Properties.ValueMember = "GoodCode"
Me.ChkComboGood.Size = New System.Drawing.Size(385, 22)
SuperToolTip1.AllowHtmlText = DevExpress.Utils.DefaultBoolean.[False]
ToolTipTitleItem1.Text = "مهم"
ToolTipItem1.LeftIndent = 6
ToolTipItem1.Text = "می توانید به صورت جمعی چندین کالا را حهت قیمت گذاری انتخاب کنید"
SuperToolTip1.Items.Add(ToolTipTitleItem1)
SuperToolTip1.Items.Add(ToolTipItem1)
Me.ChkComboGood.SuperTip = SuperToolTip1
Me.ChkComboGood.TabIndex = 32
Me.ToolTip1.SetToolTip(Me.ChkComboGood, "می توانید به صورت جمعی چندین کالا را حهت قیمت گذاری انتخاب کنید")
Me.ChkComboGood.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
Me.ChkComboGood.ToolTipTitle = "انتحاب جمعی کالاها"
'
'cmdRemErr
'
Me.cmdRemErr.BackColor = System.Drawing.SystemColors.Control
Me.cmdRemErr.Cursor = System.Windows.Forms.Cursors.Default
Me.cmdRemErr.ForeColor = System.Drawing.SystemColors.ControlText
Me.cmdRemErr.Image = CType(resources.GetObject("cmdRemErr.Image"), System.Drawing.Image)
Me.cmdRemErr.Location = New System.Drawing.Point(190, 487)
Me.cmdRemErr.Name = "cmdRemErr"
Me.cmdRemErr.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.cmdRemErr.Size = New System.Drawing.Size(89, 36)
Me.cmdRemErr.TabIndex = 16
Me.cmdRemErr.Tag = "1"
Me.cmdRemErr.TextAlign = System.Drawing.ContentAlignment.BottomCenter
Me.ToolTip1.SetToolTip(Me.cmdRemErr, "مشاهده و رفع اشکال قبل از قیمت گذاری ...")
Me.cmdRemErr.UseVisualStyleBackColor = False
'
'framTop
'
Me.framTop.BackColor = System.Drawing.SystemColors.Control
Me.framTop.Controls.Add(Me.ChkComboGood)
Me.framTop.Controls.Add(Me.cmbCatCode)
Me.framTop.Controls.Add(Me.txtCatCode)
Me.framTop.Controls.Add(Me.cmdLoadData)
Me.framTop.Controls.Add(Me.txtFinancYear)
Me.framTop.Controls.Add(Me.mseToDate)
Me.framTop.Controls.Add(Me.Label3)
Me.framTop.Controls.Add(Me.SkinlblToDate)
Me.framTop.Controls.Add(Me.Label2)
Me.framTop.Controls.Add(Me.Label1)
Me.framTop.ForeColor = System.Drawing.SystemColors.ControlText
Me.framTop.Location = New System.Drawing.Point(12, -8)
Me.framTop.Name = "framTop"
Me.framTop.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.framTop.Size = New System.Drawing.Size(964, 73)
Me.framTop.TabIndex = 10
Me.framTop.TabStop = False
'
'cmbCatCode
'
Me.cmbCatCode.BackColor = System.Drawing.SystemColors.InactiveBorder
Me.cmbCatCode.DisplayMember = "CatName"
Me.cmbCatCode.FlatStyle = System.Windows.Forms.FlatStyle.Flat
Me.cmbCatCode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
Me.cmbCatCode.FormattingEnabled = True
Me.cmbCatCode.Location = New System.Drawing.Point(574, 40)
Me.cmbCatCode.Name = "cmbCatCode"
Me.cmbCatCode.Size = New System.Drawing.Size(230, 21)
Me.cmbCatCode.TabIndex = 19
Me.cmbCatCode.ValueMember = "CatCode"
'
'txtCatCode
'
Me.txtCatCode.AcceptsReturn = True
Me.txtCatCode.BackColor = System.Drawing.SystemColors.Info
Me.txtCatCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
Me.txtCatCode.Cursor = System.Windows.Forms.Cursors.IBeam
Me.txtCatCode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
Me.txtCatCode.ForeColor = System.Drawing.SystemColors.WindowText
Me.txtCatCode.Location = New System.Drawing.Point(810, 40)
Me.txtCatCode.MaxLength = 0
Me.txtCatCode.Name = "txtCatCode"
Me.txtCatCode.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.txtCatCode.Size = New System.Drawing.Size(47, 21)
Me.txtCatCode.TabIndex = 1
Me.txtCatCode.TabStop = False
Me.txtCatCode.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
'
'txtFinancYear
'
Me.txtFinancYear.AcceptsReturn = True
Me.txtFinancYear.BackColor = System.Drawing.SystemColors.Info
Me.txtFinancYear.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
Me.txtFinancYear.Cursor = System.Windows.Forms.Cursors.IBeam
Me.txtFinancYear.Enabled = False
Me.txtFinancYear.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
Me.txtFinancYear.ForeColor = System.Drawing.SystemColors.WindowText
Me.txtFinancYear.Location = New System.Drawing.Point(810, 13)
Me.txtFinancYear.MaxLength = 4
Me.txtFinancYear.Name = "txtFinancYear"
Me.txtFinancYear.ReadOnly = True
Me.txtFinancYear.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.txtFinancYear.Size = New System.Drawing.Size(47, 21)
Me.txtFinancYear.TabIndex = 0
Me.txtFinancYear.TabStop = False
Me.txtFinancYear.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
'
'mseToDate
'
Me.mseToDate.AllowPromptAsInput = False
Me.mseToDate.BackColor = System.Drawing.SystemColors.Info
Me.mseToDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
Me.mseToDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
Me.mseToDate.ForeColor = System.Drawing.SystemColors.WindowText
Me.mseToDate.Location = New System.Drawing.Point(447, 13)
Me.mseToDate.Mask = "####/##/##"
Me.mseToDate.Name = "mseToDate"
Me.mseToDate.Size = New System.Drawing.Size(70, 21)
Me.mseToDate.TabIndex = 3
'
'Label3
'
Me.Label3.BackColor = System.Drawing.Color.Transparent
Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
Me.Label3.Location = New System.Drawing.Point(523, 43)
Me.Label3.Name = "Label3"
Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Label3.Size = New System.Drawing.Size(45, 21)
Me.Label3.TabIndex = 18
Me.Label3.Text = ":کد کالا"
'
'SkinlblToDate
'
Me.SkinlblToDate.BackColor = System.Drawing.Color.Transparent
Me.SkinlblToDate.Cursor = System.Windows.Forms.Cursors.Default
Me.SkinlblToDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
Me.SkinlblToDate.ForeColor = System.Drawing.SystemColors.ControlText
Me.SkinlblToDate.Location = New System.Drawing.Point(521, 17)
Me.SkinlblToDate.Name = "SkinlblToDate"
Me.SkinlblToDate.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.SkinlblToDate.Size = New System.Drawing.Size(61, 17)
Me.SkinlblToDate.TabIndex = 17
Me.SkinlblToDate.Text = ":تاتاريخ"
'
'Label2
'
Me.Label2.BackColor = System.Drawing.Color.Transparent
Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
Me.Label2.Location = New System.Drawing.Point(863, 42)
Me.Label2.Name = "Label2"
Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Label2.Size = New System.Drawing.Size(75, 17)
Me.Label2.TabIndex = 16
Me.Label2.Text = " :طبقه کالا"
'
'Label1
'
Me.Label1.BackColor = System.Drawing.Color.Transparent
Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
Me.Label1.Location = New System.Drawing.Point(863, 15)
Me.Label1.Name = "Label1"
Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Label1.Size = New System.Drawing.Size(87, 17)
Me.Label1.TabIndex = 15
Me.Label1.Text = " :سال مالي"
'
'framBody
'
Me.framBody.BackColor = System.Drawing.SystemColors.Control
Me.framBody.Controls.Add(Me.flxGoods)
Me.framBody.ForeColor = System.Drawing.SystemColors.ControlText
Me.framBody.Location = New System.Drawing.Point(12, 59)
Me.framBody.Name = "framBody"
Me.framBody.RightToLeft = System.Windows.Forms.RightToLeft.Yes
Me.framBody.Size = New System.Drawing.Size(964, 265)
Me.framBody.TabIndex = 11
Me.framBody.TabStop = False
'
'flxGoods
'
Me.flxGoods.AllowBigSelection = False
Me.flxGoods.AllowSelection = False
Me.flxGoods.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.XpThemes
Me.flxGoods.Cols = 13
Me.flxGoods.ColumnInfo = resources.GetString("flxGoods.ColumnInfo")
Me.flxGoods.Dock = System.Windows.Forms.DockStyle.Fill
Me.flxGoods.ExplorerBar = C1.Win.C1FlexGrid.Classic.ExplorerBarSettings.flexExSortShow
Me.flxGoods.ExtendLastCol = True
Me.flxGoods.FixedCols = 0
Me.flxGoods.Font = New System.Drawing.Font("Tahoma", 8.25!)
Me.flxGoods.GridColorFixed = System.Drawing.SystemColors.ControlDark
Me.flxGoods.Location = New System.Drawing.Point(3, 18)
Me.flxGoods.Name = "flxGoods"
Me.flxGoods.NodeClosedPicture = Nothing
Me.flxGoods.NodeOpenPicture = Nothing
Me.flxGoods.OutlineCol = -1
Me.flxGoods.Rows = 2
Me.flxGoods.Size = New System.Drawing.Size(958, 244)
Me.flxGoods.StyleInfo = resources.GetString("flxGoods.StyleInfo")
Me.flxGoods.TabIndex = 10
Me.flxGoods.TreeColor = System.Drawing.Color.DarkGray
Me.flxGoods.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2007Silver
'
'Frame3
'
Me.Frame3.BackColor = System.Drawing.SystemColors.Control
Me.Frame3.Controls.Add(Me.flxGoodDays)
Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
Me.Frame3.Location = New System.Drawing.Point(12, 317)
Me.Frame3.Name = "Frame3"
Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Frame3.Size = New System.Drawing.Size(964, 164)
Me.Frame3.TabIndex = 12
Me.Frame3.TabStop = False
'
'flxGoodDays
'
Me.flxGoodDays.AllowBigSelection = False
Me.flxGoodDays.AllowSelection = False
Me.flxGoodDays.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.XpThemes
Me.flxGoodDays.Cols = 6
Me.flxGoodDays.ColumnInfo = resources.GetString("flxGoodDays.ColumnInfo")
Me.flxGoodDays.Dock = System.Windows.Forms.DockStyle.Fill
Me.flxGoodDays.ExplorerBar = C1.Win.C1FlexGrid.Classic.ExplorerBarSettings.flexExSortShow
Me.flxGoodDays.ExtendLastCol = True
Me.flxGoodDays.FixedCols = 0
Me.flxGoodDays.Font = New System.Drawing.Font("Tahoma", 8.25!)
Me.flxGoodDays.GridColorFixed = System.Drawing.SystemColors.ControlDark
Me.flxGoodDays.Location = New System.Drawing.Point(3, 18)
Me.flxGoodDays.Name = "flxGoodDays"
Me.flxGoodDays.NodeClosedPicture = Nothing
Me.flxGoodDays.NodeOpenPicture = Nothing
Me.flxGoodDays.OutlineCol = -1
Me.flxGoodDays.Rows = 2
Me.flxGoodDays.Size = New System.Drawing.Size(958, 143)
Me.flxGoodDays.StyleInfo = resources.GetString("flxGoodDays.StyleInfo")
Me.flxGoodDays.TabIndex = 10
Me.flxGoodDays.TreeColor = System.Drawing.Color.DarkGray
Me.flxGoodDays.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2007Silver
'
'prgCalculate
'
Me.prgCalculate.Location = New System.Drawing.Point(340, 496)
Me.prgCalculate.Name = "prgCalculate"
Me.prgCalculate.Size = New System.Drawing.Size(633, 27)
Me.prgCalculate.TabIndex = 15
Me.prgCalculate.Visible = False
'
'BackgroundWorker1
'
Me.BackgroundWorker1.WorkerReportsProgress = True
Me.BackgroundWorker1.WorkerSupportsCancellation = True
'
'frmCalculatePricing
'
Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
Me.BackColor = System.Drawing.SystemColors.Control
Me.ClientSize = New System.Drawing.Size(988, 530)
Me.ControlBox = False
Me.Controls.Add(Me.cmdRemErr)
Me.Controls.Add(Me.prgCalculate)
Me.Controls.Add(Me.cmdExit)
Me.Controls.Add(Me.cmdCalculate)
Me.Controls.Add(Me.framTop)
Me.Controls.Add(Me.framBody)
Me.Controls.Add(Me.Frame3)
Me.Controls.Add(Me.cmdPause)
Me.Cursor = System.Windows.Forms.Cursors.Default
Me.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
Me.Location = New System.Drawing.Point(109, 115)
Me.MaximizeBox = False
Me.MinimizeBox = False
Me.Name = "frmCalculatePricing"
Me.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.ShowInTaskbar = False
Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
Me.Text = "قيمت گذاري رسيد / تحويل ..."
CType(Me.ChkComboGood.Properties, System.ComponentModel.ISupportInitialize).EndInit()
Me.framTop.ResumeLayout(False)
Me.framTop.PerformLayout()
Me.framBody.ResumeLayout(False)
CType(Me.flxGoods, System.ComponentModel.ISupportInitialize).EndInit()
Me.Frame3.ResumeLayout(False)
CType(Me.flxGoodDays, System.ComponentModel.ISupportInitialize).EndInit()
Me.ResumeLayout(False)

End Sub
    Friend WithEvents flxGoodDays As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
    Friend WithEvents cmbCatCode As System.Windows.Forms.ComboBox
    Friend WithEvents prgCalculate As System.Windows.Forms.ProgressBar
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Private WithEvents ChkComboGood As DevExpress.XtraEditors.CheckedComboBoxEdit
    Friend WithEvents flxGoods As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
    Public WithEvents cmdRemErr As System.Windows.Forms.Button
#End Region
End Class
