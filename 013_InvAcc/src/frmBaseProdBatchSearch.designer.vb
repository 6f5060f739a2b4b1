<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBaseProdBatchSearch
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
	Public WithEvents ChkActive As System.Windows.Forms.CheckBox
	Public WithEvents optBase1 As System.Windows.Forms.RadioButton
	Public WithEvents optBase2 As System.Windows.Forms.RadioButton
	Public WithEvents fraBase As System.Windows.Forms.GroupBox
	Public WithEvents txtDetailcode1 As System.Windows.Forms.TextBox
	Public WithEvents TxtPBatchNo As System.Windows.Forms.TextBox
	Public WithEvents TxtPbachYear As System.Windows.Forms.TextBox
	Public WithEvents TxtProdeCode As System.Windows.Forms.TextBox
	Public WithEvents CmdSrch As System.Windows.Forms.Button
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	Public WithEvents cmdOk As System.Windows.Forms.Button
	Public WithEvents lblprodcode As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents lblBaseName As System.Windows.Forms.Label
    Public WithEvents PBflexg As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBaseProdBatchSearch))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.TxtProdeCode = New System.Windows.Forms.TextBox
		Me.CmdSrch = New System.Windows.Forms.Button
		Me.cmdCancel = New System.Windows.Forms.Button
		Me.cmdOk = New System.Windows.Forms.Button
		Me.ChkActive = New System.Windows.Forms.CheckBox
		Me.fraBase = New System.Windows.Forms.GroupBox
		Me.optBase1 = New System.Windows.Forms.RadioButton
		Me.optBase2 = New System.Windows.Forms.RadioButton
		Me.txtDetailcode1 = New System.Windows.Forms.TextBox
		Me.TxtPBatchNo = New System.Windows.Forms.TextBox
		Me.TxtPbachYear = New System.Windows.Forms.TextBox
		Me.lblprodcode = New System.Windows.Forms.Label
		Me.Label3 = New System.Windows.Forms.Label
		Me.Label2 = New System.Windows.Forms.Label
		Me.Label1 = New System.Windows.Forms.Label
		Me.lblBaseName = New System.Windows.Forms.Label
		Me.PBflexg = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
		Me.fraBase.SuspendLayout()
		CType(Me.PBflexg, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		Me.TxtProdeCode.AcceptsReturn = True
		Me.TxtProdeCode.BackColor = System.Drawing.SystemColors.Window
		Me.TxtProdeCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.TxtProdeCode.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TxtProdeCode.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.TxtProdeCode.ForeColor = System.Drawing.Color.Black
		Me.TxtProdeCode.Location = New System.Drawing.Point(304, 16)
		Me.TxtProdeCode.MaxLength = 20
		Me.TxtProdeCode.Name = "TxtProdeCode"
		Me.TxtProdeCode.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TxtProdeCode.Size = New System.Drawing.Size(106, 22)
		Me.TxtProdeCode.TabIndex = 0
		Me.ToolTip1.SetToolTip(Me.TxtProdeCode, "F2 براي جستجو")
		Me.CmdSrch.BackColor = System.Drawing.SystemColors.Control
		Me.CmdSrch.Cursor = System.Windows.Forms.Cursors.Default
		Me.CmdSrch.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.CmdSrch.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CmdSrch.Image = CType(resources.GetObject("CmdSrch.Image"), System.Drawing.Image)
		Me.CmdSrch.Location = New System.Drawing.Point(11, 111)
		Me.CmdSrch.Name = "CmdSrch"
		Me.CmdSrch.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.CmdSrch.Size = New System.Drawing.Size(62, 29)
		Me.CmdSrch.TabIndex = 5
		Me.ToolTip1.SetToolTip(Me.CmdSrch, "جستجو")
		Me.CmdSrch.UseVisualStyleBackColor = False
		Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
		Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdCancel.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdCancel.Image = CType(resources.GetObject("cmdCancel.Image"), System.Drawing.Image)
		Me.cmdCancel.Location = New System.Drawing.Point(72, 310)
		Me.cmdCancel.Name = "cmdCancel"
		Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.cmdCancel.Size = New System.Drawing.Size(76, 27)
		Me.cmdCancel.TabIndex = 7
		Me.ToolTip1.SetToolTip(Me.cmdCancel, "خروج")
		Me.cmdCancel.UseVisualStyleBackColor = False
		Me.cmdOk.BackColor = System.Drawing.SystemColors.Control
		Me.cmdOk.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdOk.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.cmdOk.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdOk.Image = CType(resources.GetObject("cmdOk.Image"), System.Drawing.Image)
		Me.cmdOk.Location = New System.Drawing.Point(353, 310)
		Me.cmdOk.Name = "cmdOk"
		Me.cmdOk.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.cmdOk.Size = New System.Drawing.Size(76, 27)
		Me.cmdOk.TabIndex = 6
		Me.ToolTip1.SetToolTip(Me.cmdOk, "تاييد")
		Me.cmdOk.UseVisualStyleBackColor = False
		Me.ChkActive.AutoSize = True
		Me.ChkActive.BackColor = System.Drawing.Color.Transparent
		Me.ChkActive.Checked = True
		Me.ChkActive.CheckState = System.Windows.Forms.CheckState.Checked
		Me.ChkActive.Cursor = System.Windows.Forms.Cursors.Default
		Me.ChkActive.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.ChkActive.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ChkActive.Location = New System.Drawing.Point(166, 118)
		Me.ChkActive.Name = "ChkActive"
		Me.ChkActive.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.ChkActive.Size = New System.Drawing.Size(83, 17)
		Me.ChkActive.TabIndex = 16
		Me.ChkActive.Text = "تكميل نشده"
		Me.ChkActive.UseVisualStyleBackColor = False
		Me.fraBase.BackColor = System.Drawing.Color.Transparent
		Me.fraBase.Controls.Add(Me.optBase1)
		Me.fraBase.Controls.Add(Me.optBase2)
		Me.fraBase.ForeColor = System.Drawing.Color.Yellow
		Me.fraBase.Location = New System.Drawing.Point(12, 40)
		Me.fraBase.Name = "fraBase"
		Me.fraBase.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.fraBase.Size = New System.Drawing.Size(281, 65)
		Me.fraBase.TabIndex = 4
		Me.fraBase.TabStop = False
		Me.fraBase.Text = "  جستجو بر اساس "
		Me.optBase1.BackColor = System.Drawing.Color.Transparent
		Me.optBase1.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.optBase1.Checked = True
		Me.optBase1.Cursor = System.Windows.Forms.Cursors.Default
		Me.optBase1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.optBase1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optBase1.Location = New System.Drawing.Point(118, 15)
		Me.optBase1.Name = "optBase1"
		Me.optBase1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.optBase1.Size = New System.Drawing.Size(157, 19)
		Me.optBase1.TabIndex = 14
		Me.optBase1.TabStop = True
		Me.optBase1.Text = "ارزيابي شده ها"
		Me.optBase1.UseVisualStyleBackColor = False
		Me.optBase2.BackColor = System.Drawing.Color.Transparent
		Me.optBase2.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.optBase2.Cursor = System.Windows.Forms.Cursors.Default
		Me.optBase2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.optBase2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optBase2.Location = New System.Drawing.Point(118, 40)
		Me.optBase2.Name = "optBase2"
		Me.optBase2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.optBase2.Size = New System.Drawing.Size(156, 17)
		Me.optBase2.TabIndex = 15
		Me.optBase2.TabStop = True
		Me.optBase2.Text = "ارزيابي نشده ها"
		Me.optBase2.UseVisualStyleBackColor = False
		Me.txtDetailcode1.AcceptsReturn = True
		Me.txtDetailcode1.BackColor = System.Drawing.SystemColors.Window
		Me.txtDetailcode1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.txtDetailcode1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtDetailcode1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.txtDetailcode1.ForeColor = System.Drawing.Color.Black
		Me.txtDetailcode1.Location = New System.Drawing.Point(304, 88)
		Me.txtDetailcode1.MaxLength = 20
		Me.txtDetailcode1.Name = "txtDetailcode1"
		Me.txtDetailcode1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtDetailcode1.Size = New System.Drawing.Size(106, 22)
		Me.txtDetailcode1.TabIndex = 3
		Me.TxtPBatchNo.AcceptsReturn = True
		Me.TxtPBatchNo.BackColor = System.Drawing.SystemColors.Window
		Me.TxtPBatchNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.TxtPBatchNo.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TxtPBatchNo.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.TxtPBatchNo.ForeColor = System.Drawing.Color.Black
		Me.TxtPBatchNo.Location = New System.Drawing.Point(304, 64)
		Me.TxtPBatchNo.MaxLength = 20
		Me.TxtPBatchNo.Name = "TxtPBatchNo"
		Me.TxtPBatchNo.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TxtPBatchNo.Size = New System.Drawing.Size(106, 22)
		Me.TxtPBatchNo.TabIndex = 2
		Me.TxtPbachYear.AcceptsReturn = True
		Me.TxtPbachYear.BackColor = System.Drawing.SystemColors.Window
		Me.TxtPbachYear.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.TxtPbachYear.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TxtPbachYear.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.TxtPbachYear.ForeColor = System.Drawing.Color.Black
		Me.TxtPbachYear.Location = New System.Drawing.Point(304, 40)
		Me.TxtPbachYear.MaxLength = 4
		Me.TxtPbachYear.Name = "TxtPbachYear"
		Me.TxtPbachYear.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TxtPbachYear.Size = New System.Drawing.Size(106, 22)
		Me.TxtPbachYear.TabIndex = 1
		Me.lblprodcode.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.lblprodcode.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblprodcode.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblprodcode.Location = New System.Drawing.Point(12, 16)
		Me.lblprodcode.Name = "lblprodcode"
		Me.lblprodcode.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblprodcode.Size = New System.Drawing.Size(279, 17)
		Me.lblprodcode.TabIndex = 12
		Me.lblprodcode.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me.Label3.AutoSize = True
		Me.Label3.BackColor = System.Drawing.Color.Transparent
		Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Label3.ForeColor = System.Drawing.Color.Black
		Me.Label3.Location = New System.Drawing.Point(416, 88)
		Me.Label3.Name = "Label3"
		Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label3.Size = New System.Drawing.Size(57, 13)
		Me.Label3.TabIndex = 11
		Me.Label3.Text = "مركز هزينه"
		Me.Label2.AutoSize = True
		Me.Label2.BackColor = System.Drawing.Color.Transparent
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Label2.ForeColor = System.Drawing.Color.Black
		Me.Label2.Location = New System.Drawing.Point(416, 16)
		Me.Label2.Name = "Label2"
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.Size = New System.Drawing.Size(55, 13)
		Me.Label2.TabIndex = 10
		Me.Label2.Text = "كد محصول"
		Me.Label1.AutoSize = True
		Me.Label1.BackColor = System.Drawing.Color.Transparent
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Label1.ForeColor = System.Drawing.Color.Black
		Me.Label1.Location = New System.Drawing.Point(416, 40)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.Size = New System.Drawing.Size(94, 13)
		Me.Label1.TabIndex = 9
		Me.Label1.Text = "سال سري ساخت "
		Me.lblBaseName.AutoSize = True
		Me.lblBaseName.BackColor = System.Drawing.Color.Transparent
		Me.lblBaseName.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblBaseName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.lblBaseName.ForeColor = System.Drawing.Color.Black
		Me.lblBaseName.Location = New System.Drawing.Point(416, 64)
		Me.lblBaseName.Name = "lblBaseName"
		Me.lblBaseName.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblBaseName.Size = New System.Drawing.Size(107, 13)
		Me.lblBaseName.TabIndex = 8
		Me.lblBaseName.Text = "سري ساخت محصول "
		Me.PBflexg.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.XpThemes
		Me.PBflexg.Cols = 7
		Me.PBflexg.ColumnInfo = "7,1,0,0,0,90,Columns:0{Width:30;}"&Global.Microsoft.VisualBasic.ChrW(9)&""
		Me.PBflexg.Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDKbdMouse
		Me.PBflexg.ExplorerBar = C1.Win.C1FlexGrid.Classic.ExplorerBarSettings.flexExSortShow
		Me.PBflexg.ExtendLastCol = True
		Me.PBflexg.Font = New System.Drawing.Font("Tahoma", 8.25!)
		Me.PBflexg.GridColorFixed = System.Drawing.SystemColors.ControlDark
		Me.PBflexg.Location = New System.Drawing.Point(8, 143)
		Me.PBflexg.Name = "PBflexg"
		Me.PBflexg.NodeClosedPicture = Nothing
		Me.PBflexg.NodeOpenPicture = Nothing
		Me.PBflexg.OutlineCol = -1
		Me.PBflexg.Rows = 2
		Me.PBflexg.Size = New System.Drawing.Size(515, 163)
		Me.PBflexg.StyleInfo = resources.GetString("PBflexg.StyleInfo")
		Me.PBflexg.TabIndex = 18
		Me.PBflexg.TreeColor = System.Drawing.Color.DarkGray
		Me.PBflexg.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2007Silver
		Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Window
		Me.ClientSize = New System.Drawing.Size(529, 339)
		Me.Controls.Add(Me.PBflexg)
		Me.Controls.Add(Me.ChkActive)
		Me.Controls.Add(Me.fraBase)
		Me.Controls.Add(Me.txtDetailcode1)
		Me.Controls.Add(Me.TxtPBatchNo)
		Me.Controls.Add(Me.TxtPbachYear)
		Me.Controls.Add(Me.TxtProdeCode)
		Me.Controls.Add(Me.CmdSrch)
		Me.Controls.Add(Me.cmdCancel)
		Me.Controls.Add(Me.cmdOk)
		Me.Controls.Add(Me.lblprodcode)
		Me.Controls.Add(Me.Label3)
		Me.Controls.Add(Me.Label2)
		Me.Controls.Add(Me.Label1)
		Me.Controls.Add(Me.lblBaseName)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.KeyPreview = True
		Me.Location = New System.Drawing.Point(133, 108)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmBaseProdBatchSearch"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = "جستجو روي مبنا"
		Me.fraBase.ResumeLayout(False)
		CType(Me.PBflexg, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
#End Region 
End Class
