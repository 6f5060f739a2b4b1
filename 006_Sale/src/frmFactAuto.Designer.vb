<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFactAuto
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

    Private components As System.ComponentModel.IContainer

    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents cmdExit As System.Windows.Forms.Button
    Public WithEvents cmdCalculate As System.Windows.Forms.Button
    Public WithEvents txtInvcode As System.Windows.Forms.TextBox
    Public WithEvents cmdLoadData As System.Windows.Forms.Button
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents framTop As System.Windows.Forms.GroupBox
    Public WithEvents framBody As System.Windows.Forms.GroupBox
    Public WithEvents Frame3 As System.Windows.Forms.GroupBox
    Public WithEvents cmdPause As System.Windows.Forms.Button
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFactAuto))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdExit = New System.Windows.Forms.Button()
        Me.cmdCalculate = New System.Windows.Forms.Button()
        Me.cmdLoadData = New System.Windows.Forms.Button()
        Me.cmdPause = New System.Windows.Forms.Button()
        Me.cmdExport = New System.Windows.Forms.Button()
        Me.CmdRefresh = New System.Windows.Forms.Button()
        Me.framTop = New System.Windows.Forms.GroupBox()
        Me.txtFinancYear = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmbInvCode = New System.Windows.Forms.ComboBox()
        Me.txtInvcode = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.framBody = New System.Windows.Forms.GroupBox()
        Me.flxGRDB = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.Frame3 = New System.Windows.Forms.GroupBox()
        Me.flxGoodDays = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.prgCalculate = New System.Windows.Forms.ProgressBar()
        Me.framTop.SuspendLayout()
        Me.framBody.SuspendLayout()
        CType(Me.flxGRDB, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.cmdExit.Location = New System.Drawing.Point(3, 432)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdExit.Size = New System.Drawing.Size(73, 30)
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
        Me.cmdCalculate.Location = New System.Drawing.Point(82, 432)
        Me.cmdCalculate.Name = "cmdCalculate"
        Me.cmdCalculate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCalculate.Size = New System.Drawing.Size(89, 30)
        Me.cmdCalculate.TabIndex = 6
        Me.cmdCalculate.Tag = "1"
        Me.cmdCalculate.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.cmdCalculate, "صدور فاکتور ...")
        Me.cmdCalculate.UseVisualStyleBackColor = False
        '
        'cmdLoadData
        '
        Me.cmdLoadData.BackColor = System.Drawing.SystemColors.Control
        Me.cmdLoadData.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdLoadData.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdLoadData.Image = CType(resources.GetObject("cmdLoadData.Image"), System.Drawing.Image)
        Me.cmdLoadData.Location = New System.Drawing.Point(62, 17)
        Me.cmdLoadData.Name = "cmdLoadData"
        Me.cmdLoadData.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdLoadData.Size = New System.Drawing.Size(72, 35)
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
        Me.cmdPause.Location = New System.Drawing.Point(82, 432)
        Me.cmdPause.Name = "cmdPause"
        Me.cmdPause.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdPause.Size = New System.Drawing.Size(89, 30)
        Me.cmdPause.TabIndex = 14
        Me.cmdPause.Tag = "1"
        Me.ToolTip1.SetToolTip(Me.cmdPause, "توقف محاسبه")
        Me.cmdPause.UseVisualStyleBackColor = False
        Me.cmdPause.Visible = False
        '
        'cmdExport
        '
        Me.cmdExport.BackColor = System.Drawing.SystemColors.Control
        Me.cmdExport.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdExport.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdExport.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdExport.Image = CType(resources.GetObject("cmdExport.Image"), System.Drawing.Image)
        Me.cmdExport.Location = New System.Drawing.Point(288, 432)
        Me.cmdExport.Name = "cmdExport"
        Me.cmdExport.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdExport.Size = New System.Drawing.Size(33, 30)
        Me.cmdExport.TabIndex = 25
        Me.cmdExport.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.cmdExport, "چاپ")
        Me.cmdExport.UseVisualStyleBackColor = False
        '
        'CmdRefresh
        '
        Me.CmdRefresh.BackColor = System.Drawing.SystemColors.Control
        Me.CmdRefresh.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdRefresh.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdRefresh.Image = CType(resources.GetObject("CmdRefresh.Image"), System.Drawing.Image)
        Me.CmdRefresh.Location = New System.Drawing.Point(18, 17)
        Me.CmdRefresh.Name = "CmdRefresh"
        Me.CmdRefresh.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdRefresh.Size = New System.Drawing.Size(38, 35)
        Me.CmdRefresh.TabIndex = 29
        Me.CmdRefresh.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.CmdRefresh, "بازگشت")
        Me.CmdRefresh.UseVisualStyleBackColor = False
        '
        'framTop
        '
        Me.framTop.BackColor = System.Drawing.Color.Transparent
        Me.framTop.Controls.Add(Me.CmdRefresh)
        Me.framTop.Controls.Add(Me.txtFinancYear)
        Me.framTop.Controls.Add(Me.Label1)
        Me.framTop.Controls.Add(Me.cmbInvCode)
        Me.framTop.Controls.Add(Me.txtInvcode)
        Me.framTop.Controls.Add(Me.cmdLoadData)
        Me.framTop.Controls.Add(Me.Label2)
        Me.framTop.ForeColor = System.Drawing.SystemColors.ControlText
        Me.framTop.Location = New System.Drawing.Point(0, -8)
        Me.framTop.Name = "framTop"
        Me.framTop.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.framTop.Size = New System.Drawing.Size(943, 61)
        Me.framTop.TabIndex = 10
        Me.framTop.TabStop = False
        '
        'txtFinancYear
        '
        Me.txtFinancYear.AcceptsReturn = True
        Me.txtFinancYear.BackColor = System.Drawing.SystemColors.Info
        Me.txtFinancYear.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFinancYear.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFinancYear.Enabled = False
        Me.txtFinancYear.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtFinancYear.ForeColor = System.Drawing.Color.Ivory
        Me.txtFinancYear.Location = New System.Drawing.Point(738, 23)
        Me.txtFinancYear.MaxLength = 0
        Me.txtFinancYear.Name = "txtFinancYear"
        Me.txtFinancYear.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtFinancYear.Size = New System.Drawing.Size(47, 21)
        Me.txtFinancYear.TabIndex = 27
        Me.txtFinancYear.TabStop = False
        Me.txtFinancYear.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(791, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(77, 17)
        Me.Label1.TabIndex = 28
        Me.Label1.Text = " :سال مالی"
        '
        'cmbInvCode
        '
        Me.cmbInvCode.DisplayMember = "InvName"
        Me.cmbInvCode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmbInvCode.FormattingEnabled = True
        Me.cmbInvCode.Location = New System.Drawing.Point(371, 22)
        Me.cmbInvCode.Name = "cmbInvCode"
        Me.cmbInvCode.Size = New System.Drawing.Size(154, 21)
        Me.cmbInvCode.TabIndex = 19
        Me.cmbInvCode.ValueMember = "InvCode"
        '
        'txtInvcode
        '
        Me.txtInvcode.AcceptsReturn = True
        Me.txtInvcode.BackColor = System.Drawing.SystemColors.Info
        Me.txtInvcode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtInvcode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtInvcode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtInvcode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtInvcode.Location = New System.Drawing.Point(531, 21)
        Me.txtInvcode.MaxLength = 0
        Me.txtInvcode.Name = "txtInvcode"
        Me.txtInvcode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtInvcode.Size = New System.Drawing.Size(47, 21)
        Me.txtInvcode.TabIndex = 1
        Me.txtInvcode.TabStop = False
        Me.txtInvcode.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(596, 25)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(63, 17)
        Me.Label2.TabIndex = 16
        Me.Label2.Text = " :شعبه"
        '
        'framBody
        '
        Me.framBody.BackColor = System.Drawing.Color.Transparent
        Me.framBody.Controls.Add(Me.flxGRDB)
        Me.framBody.ForeColor = System.Drawing.SystemColors.ControlText
        Me.framBody.Location = New System.Drawing.Point(0, 59)
        Me.framBody.Name = "framBody"
        Me.framBody.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.framBody.Size = New System.Drawing.Size(943, 265)
        Me.framBody.TabIndex = 11
        Me.framBody.TabStop = False
        '
        'flxGRDB
        '
        Me.flxGRDB.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.XpThemes
        Me.flxGRDB.Cols = 14
        Me.flxGRDB.ColumnInfo = resources.GetString("flxGRDB.ColumnInfo")
        Me.flxGRDB.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flxGRDB.Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDKbdMouse
        Me.flxGRDB.ExplorerBar = C1.Win.C1FlexGrid.Classic.ExplorerBarSettings.flexExSortShow
        Me.flxGRDB.ExtendLastCol = True
        Me.flxGRDB.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.flxGRDB.GridColorFixed = System.Drawing.SystemColors.ControlDark
        Me.flxGRDB.Location = New System.Drawing.Point(3, 18)
        Me.flxGRDB.Name = "flxGRDB"
        Me.flxGRDB.NodeClosedPicture = Nothing
        Me.flxGRDB.NodeOpenPicture = Nothing
        Me.flxGRDB.OutlineCol = -1
        Me.flxGRDB.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.flxGRDB.RowHeightMax = 30
        Me.flxGRDB.RowHeightMin = 25
        Me.flxGRDB.Rows = 1
        Me.flxGRDB.Size = New System.Drawing.Size(937, 244)
        Me.flxGRDB.StyleInfo = resources.GetString("flxGRDB.StyleInfo")
        Me.flxGRDB.TabIndex = 9
        Me.flxGRDB.TreeColor = System.Drawing.Color.DarkGray
        Me.flxGRDB.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2010Silver
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.Color.Transparent
        Me.Frame3.Controls.Add(Me.flxGoodDays)
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.Location = New System.Drawing.Point(0, 317)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame3.Size = New System.Drawing.Size(936, 113)
        Me.Frame3.TabIndex = 12
        Me.Frame3.TabStop = False
        '
        'flxGoodDays
        '
        Me.flxGoodDays.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.XpThemes
        Me.flxGoodDays.Cols = 8
        Me.flxGoodDays.ColumnInfo = resources.GetString("flxGoodDays.ColumnInfo")
        Me.flxGoodDays.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flxGoodDays.ExplorerBar = C1.Win.C1FlexGrid.Classic.ExplorerBarSettings.flexExSortShow
        Me.flxGoodDays.ExtendLastCol = True
        Me.flxGoodDays.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.flxGoodDays.GridColorFixed = System.Drawing.SystemColors.ControlDark
        Me.flxGoodDays.Location = New System.Drawing.Point(3, 18)
        Me.flxGoodDays.Name = "flxGoodDays"
        Me.flxGoodDays.NodeClosedPicture = Nothing
        Me.flxGoodDays.NodeOpenPicture = Nothing
        Me.flxGoodDays.OutlineCol = -1
        Me.flxGoodDays.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.flxGoodDays.Rows = 1
        Me.flxGoodDays.Size = New System.Drawing.Size(930, 92)
        Me.flxGoodDays.StyleInfo = resources.GetString("flxGoodDays.StyleInfo")
        Me.flxGoodDays.TabIndex = 10
        Me.flxGoodDays.TreeColor = System.Drawing.Color.DarkGray
        Me.flxGoodDays.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2010Silver
        '
        'prgCalculate
        '
        Me.prgCalculate.Location = New System.Drawing.Point(346, 433)
        Me.prgCalculate.Name = "prgCalculate"
        Me.prgCalculate.Size = New System.Drawing.Size(565, 27)
        Me.prgCalculate.TabIndex = 15
        Me.prgCalculate.Visible = False
        '
        'frmFactAuto
        '
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(948, 466)
        Me.Controls.Add(Me.cmdExport)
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
        Me.Name = "frmFactAuto"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "صدور فاکتور"
        Me.framTop.ResumeLayout(False)
        Me.framTop.PerformLayout()
        Me.framBody.ResumeLayout(False)
        CType(Me.flxGRDB, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame3.ResumeLayout(False)
        CType(Me.flxGoodDays, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents flxGoodDays As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
    Friend WithEvents flxGRDB As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
    Friend WithEvents cmbInvCode As System.Windows.Forms.ComboBox
    Friend WithEvents prgCalculate As System.Windows.Forms.ProgressBar
    Public WithEvents txtFinancYear As System.Windows.Forms.TextBox
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents cmdExport As Button
    Public WithEvents CmdRefresh As System.Windows.Forms.Button
End Class
