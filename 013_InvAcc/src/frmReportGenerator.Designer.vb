<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReportGenerator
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
    Public WithEvents txtDesc As System.Windows.Forms.TextBox
    Public WithEvents returnButton As System.Windows.Forms.Button
    Public WithEvents exitButton As System.Windows.Forms.Button
    Public WithEvents Frame2 As DevExpress.XtraEditors.GroupControl
    Public WithEvents txtRecordNumber As System.Windows.Forms.TextBox
    Public WithEvents Check1 As System.Windows.Forms.CheckBox
    Public WithEvents viewButton As System.Windows.Forms.Button
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Frame1 As DevExpress.XtraEditors.GroupControl
    Public WithEvents crystalReport As AxCrystal.AxCrystalReport
    Public WithEvents cmdDefault As System.Windows.Forms.Button
    Public WithEvents reportButton As System.Windows.Forms.Button
    Public WithEvents chkSuppDetail As System.Windows.Forms.CheckBox
    Public WithEvents cmdQShow As System.Windows.Forms.Button
    Public WithEvents reportTitle As System.Windows.Forms.TextBox
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents fraCommands As DevExpress.XtraEditors.GroupControl
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmReportGenerator))
        Me.reportField = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.viewButton = New System.Windows.Forms.Button()
        Me.cmdDefault = New System.Windows.Forms.Button()
        Me.reportButton = New System.Windows.Forms.Button()
        Me.cmdQShow = New System.Windows.Forms.Button()
        Me.returnButton = New System.Windows.Forms.Button()
        Me.exitButton = New System.Windows.Forms.Button()
        Me.viewButtonRaw = New System.Windows.Forms.Button()
        Me.OLAPViewButton = New System.Windows.Forms.Button()
        Me.CmdDash = New System.Windows.Forms.Button()
        Me.txtDesc = New System.Windows.Forms.TextBox()
        Me.Frame2 = New DevExpress.XtraEditors.GroupControl()
        Me.Frame1 = New DevExpress.XtraEditors.GroupControl()
        Me.GroupBox1 = New DevExpress.XtraEditors.GroupControl()
        Me.txtRecordNumber = New System.Windows.Forms.TextBox()
        Me.Check1 = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.crystalReport = New AxCrystal.AxCrystalReport()
        Me.fraCommands = New DevExpress.XtraEditors.GroupControl()
        Me.chkSuppDetail = New System.Windows.Forms.CheckBox()
        Me.reportTitle = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.DefaultLookAndFeel1 = New DevExpress.LookAndFeel.DefaultLookAndFeel(Me.components)
        CType(Me.reportField, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Frame2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame2.SuspendLayout()
        CType(Me.Frame1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame1.SuspendLayout()
        CType(Me.GroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.crystalReport, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fraCommands, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraCommands.SuspendLayout()
        Me.SuspendLayout()
        '
        'reportField
        '
        Me.reportField.BackColor = System.Drawing.Color.GhostWhite
        Me.reportField.BackColorAlternate = System.Drawing.Color.Lavender
        Me.reportField.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.XpThemes
        Me.reportField.Cols = 20
        Me.reportField.ColumnInfo = resources.GetString("reportField.ColumnInfo")
        Me.reportField.Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDKbdMouse
        Me.reportField.ExplorerBar = C1.Win.C1FlexGrid.Classic.ExplorerBarSettings.flexExSortShow
        Me.reportField.ExtendLastCol = True
        Me.reportField.FixedCols = 0
        Me.reportField.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.reportField.GridColorFixed = System.Drawing.SystemColors.ControlDark
        Me.reportField.Location = New System.Drawing.Point(4, 4)
        Me.reportField.Name = "reportField"
        Me.reportField.NodeClosedPicture = Nothing
        Me.reportField.NodeOpenPicture = Nothing
        Me.reportField.OutlineCol = -1
        Me.reportField.Rows = 2
        Me.reportField.Size = New System.Drawing.Size(946, 379)
        Me.reportField.StyleInfo = resources.GetString("reportField.StyleInfo")
        Me.reportField.TabIndex = 13
        Me.reportField.TreeColor = System.Drawing.Color.DarkGray
        Me.reportField.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2010Silver
        '
        'viewButton
        '
        Me.viewButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.viewButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.viewButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.viewButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.viewButton.Image = CType(resources.GetObject("viewButton.Image"), System.Drawing.Image)
        Me.viewButton.Location = New System.Drawing.Point(126, 27)
        Me.viewButton.Name = "viewButton"
        Me.viewButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.viewButton.Size = New System.Drawing.Size(65, 27)
        Me.viewButton.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.viewButton, "آنالیز گزارش(OLAP)")
        Me.viewButton.UseVisualStyleBackColor = False
        '
        'cmdDefault
        '
        Me.cmdDefault.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.cmdDefault.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDefault.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDefault.Image = CType(resources.GetObject("cmdDefault.Image"), System.Drawing.Image)
        Me.cmdDefault.Location = New System.Drawing.Point(396, 65)
        Me.cmdDefault.Name = "cmdDefault"
        Me.cmdDefault.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDefault.Size = New System.Drawing.Size(32, 30)
        Me.cmdDefault.TabIndex = 16
        Me.ToolTip1.SetToolTip(Me.cmdDefault, "بازگشت شرايط قبلي")
        Me.cmdDefault.UseVisualStyleBackColor = False
        '
        'reportButton
        '
        Me.reportButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.reportButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.reportButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.reportButton.Image = CType(resources.GetObject("reportButton.Image"), System.Drawing.Image)
        Me.reportButton.Location = New System.Drawing.Point(18, 56)
        Me.reportButton.Name = "reportButton"
        Me.reportButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.reportButton.Size = New System.Drawing.Size(200, 49)
        Me.reportButton.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.reportButton, "اجرای گزارش")
        Me.reportButton.UseVisualStyleBackColor = False
        Me.reportButton.Visible = False
        '
        'cmdQShow
        '
        Me.cmdQShow.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.cmdQShow.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdQShow.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdQShow.Image = CType(resources.GetObject("cmdQShow.Image"), System.Drawing.Image)
        Me.cmdQShow.Location = New System.Drawing.Point(248, 60)
        Me.cmdQShow.Name = "cmdQShow"
        Me.cmdQShow.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdQShow.Size = New System.Drawing.Size(41, 35)
        Me.cmdQShow.TabIndex = 14
        Me.cmdQShow.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.cmdQShow, " Query نمايش ")
        Me.cmdQShow.UseVisualStyleBackColor = False
        '
        'returnButton
        '
        Me.returnButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.returnButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.returnButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.returnButton.Image = CType(resources.GetObject("returnButton.Image"), System.Drawing.Image)
        Me.returnButton.Location = New System.Drawing.Point(31, 15)
        Me.returnButton.Name = "returnButton"
        Me.returnButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.returnButton.Size = New System.Drawing.Size(57, 30)
        Me.returnButton.TabIndex = 13
        Me.ToolTip1.SetToolTip(Me.returnButton, "اعمال شرایط")
        Me.returnButton.UseVisualStyleBackColor = False
        Me.returnButton.Visible = False
        '
        'exitButton
        '
        Me.exitButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.exitButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.exitButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.exitButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.exitButton.Image = CType(resources.GetObject("exitButton.Image"), System.Drawing.Image)
        Me.exitButton.Location = New System.Drawing.Point(31, 54)
        Me.exitButton.Name = "exitButton"
        Me.exitButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.exitButton.Size = New System.Drawing.Size(57, 30)
        Me.exitButton.TabIndex = 12
        Me.ToolTip1.SetToolTip(Me.exitButton, "خروج")
        Me.exitButton.UseVisualStyleBackColor = False
        '
        'viewButtonRaw
        '
        Me.viewButtonRaw.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.viewButtonRaw.Cursor = System.Windows.Forms.Cursors.Default
        Me.viewButtonRaw.ForeColor = System.Drawing.SystemColors.ControlText
        Me.viewButtonRaw.Image = CType(resources.GetObject("viewButtonRaw.Image"), System.Drawing.Image)
        Me.viewButtonRaw.Location = New System.Drawing.Point(126, 63)
        Me.viewButtonRaw.Name = "viewButtonRaw"
        Me.viewButtonRaw.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.viewButtonRaw.Size = New System.Drawing.Size(65, 27)
        Me.viewButtonRaw.TabIndex = 10
        Me.ToolTip1.SetToolTip(Me.viewButtonRaw, "نمایش خام اطلاعات برای تهیه خروجی اکسل")
        Me.viewButtonRaw.UseVisualStyleBackColor = False
        '
        'OLAPViewButton
        '
        Me.OLAPViewButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.OLAPViewButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.OLAPViewButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.OLAPViewButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OLAPViewButton.Image = CType(resources.GetObject("OLAPViewButton.Image"), System.Drawing.Image)
        Me.OLAPViewButton.Location = New System.Drawing.Point(15, 63)
        Me.OLAPViewButton.Name = "OLAPViewButton"
        Me.OLAPViewButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OLAPViewButton.Size = New System.Drawing.Size(65, 27)
        Me.OLAPViewButton.TabIndex = 11
        Me.ToolTip1.SetToolTip(Me.OLAPViewButton, "تحلیل گر داده")
        Me.OLAPViewButton.UseVisualStyleBackColor = False
        Me.OLAPViewButton.Visible = False
        '
        'CmdDash
        '
        Me.CmdDash.BackColor = System.Drawing.SystemColors.Control
        Me.CmdDash.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdDash.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CmdDash.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CmdDash.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdDash.Image = CType(resources.GetObject("CmdDash.Image"), System.Drawing.Image)
        Me.CmdDash.Location = New System.Drawing.Point(15, 27)
        Me.CmdDash.Name = "CmdDash"
        Me.CmdDash.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdDash.Size = New System.Drawing.Size(65, 27)
        Me.CmdDash.TabIndex = 45
        Me.CmdDash.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.ToolTip1.SetToolTip(Me.CmdDash, "داشبورد")
        Me.CmdDash.UseVisualStyleBackColor = False
        Me.CmdDash.Visible = False
        '
        'txtDesc
        '
        Me.txtDesc.AcceptsReturn = True
        Me.txtDesc.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.txtDesc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDesc.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDesc.ForeColor = System.Drawing.Color.Blue
        Me.txtDesc.Location = New System.Drawing.Point(0, 505)
        Me.txtDesc.MaxLength = 0
        Me.txtDesc.Multiline = True
        Me.txtDesc.Name = "txtDesc"
        Me.txtDesc.ReadOnly = True
        Me.txtDesc.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtDesc.Size = New System.Drawing.Size(951, 43)
        Me.txtDesc.TabIndex = 11
        Me.txtDesc.TabStop = False
        Me.txtDesc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Frame2
        '
        Me.Frame2.Appearance.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Appearance.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Appearance.Options.UseBackColor = True
        Me.Frame2.Appearance.Options.UseForeColor = True
        Me.Frame2.Controls.Add(Me.returnButton)
        Me.Frame2.Controls.Add(Me.exitButton)
        Me.Frame2.Location = New System.Drawing.Point(0, 389)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Frame2.ShowCaption = False
        Me.Frame2.Size = New System.Drawing.Size(116, 110)
        Me.Frame2.TabIndex = 10
        '
        'Frame1
        '
        Me.Frame1.Appearance.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Appearance.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Appearance.Options.UseBackColor = True
        Me.Frame1.Appearance.Options.UseForeColor = True
        Me.Frame1.Controls.Add(Me.GroupBox1)
        Me.Frame1.Controls.Add(Me.txtRecordNumber)
        Me.Frame1.Controls.Add(Me.Check1)
        Me.Frame1.Controls.Add(Me.Label2)
        Me.Frame1.Location = New System.Drawing.Point(122, 389)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Frame1.ShowCaption = False
        Me.Frame1.Size = New System.Drawing.Size(383, 110)
        Me.Frame1.TabIndex = 5
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.CmdDash)
        Me.GroupBox1.Controls.Add(Me.viewButton)
        Me.GroupBox1.Controls.Add(Me.viewButtonRaw)
        Me.GroupBox1.Controls.Add(Me.OLAPViewButton)
        Me.GroupBox1.Location = New System.Drawing.Point(7, 5)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(226, 100)
        Me.GroupBox1.TabIndex = 12
        Me.GroupBox1.Text = "تحلیل"
        '
        'txtRecordNumber
        '
        Me.txtRecordNumber.AcceptsReturn = True
        Me.txtRecordNumber.BackColor = System.Drawing.SystemColors.Window
        Me.txtRecordNumber.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRecordNumber.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtRecordNumber.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRecordNumber.Location = New System.Drawing.Point(254, 7)
        Me.txtRecordNumber.MaxLength = 0
        Me.txtRecordNumber.Name = "txtRecordNumber"
        Me.txtRecordNumber.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtRecordNumber.Size = New System.Drawing.Size(61, 21)
        Me.txtRecordNumber.TabIndex = 8
        '
        'Check1
        '
        Me.Check1.BackColor = System.Drawing.Color.Transparent
        Me.Check1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Check1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check1.Location = New System.Drawing.Point(250, 55)
        Me.Check1.Name = "Check1"
        Me.Check1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Check1.Size = New System.Drawing.Size(102, 17)
        Me.Check1.TabIndex = 7
        Me.Check1.Text = "حذف ركورد تكرار"
        Me.Check1.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(321, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label2.Size = New System.Drawing.Size(57, 13)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "تعدادركورد:"
        '
        'crystalReport
        '
        Me.crystalReport.Enabled = True
        Me.crystalReport.Location = New System.Drawing.Point(88, 176)
        Me.crystalReport.Name = "crystalReport"
        Me.crystalReport.OcxState = CType(resources.GetObject("crystalReport.OcxState"), System.Windows.Forms.AxHost.State)
        Me.crystalReport.Size = New System.Drawing.Size(28, 28)
        Me.crystalReport.TabIndex = 12
        '
        'fraCommands
        '
        Me.fraCommands.Appearance.BackColor = System.Drawing.SystemColors.Control
        Me.fraCommands.Appearance.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraCommands.Appearance.Options.UseBackColor = True
        Me.fraCommands.Appearance.Options.UseForeColor = True
        Me.fraCommands.Controls.Add(Me.cmdDefault)
        Me.fraCommands.Controls.Add(Me.reportButton)
        Me.fraCommands.Controls.Add(Me.chkSuppDetail)
        Me.fraCommands.Controls.Add(Me.cmdQShow)
        Me.fraCommands.Controls.Add(Me.reportTitle)
        Me.fraCommands.Controls.Add(Me.Label1)
        Me.fraCommands.Location = New System.Drawing.Point(511, 389)
        Me.fraCommands.Name = "fraCommands"
        Me.fraCommands.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.fraCommands.ShowCaption = False
        Me.fraCommands.Size = New System.Drawing.Size(440, 110)
        Me.fraCommands.TabIndex = 2
        '
        'chkSuppDetail
        '
        Me.chkSuppDetail.BackColor = System.Drawing.Color.Transparent
        Me.chkSuppDetail.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkSuppDetail.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSuppDetail.Location = New System.Drawing.Point(295, 71)
        Me.chkSuppDetail.Name = "chkSuppDetail"
        Me.chkSuppDetail.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkSuppDetail.Size = New System.Drawing.Size(85, 17)
        Me.chkSuppDetail.TabIndex = 15
        Me.chkSuppDetail.Text = "حذف جزئيات"
        Me.chkSuppDetail.UseVisualStyleBackColor = False
        '
        'reportTitle
        '
        Me.reportTitle.AcceptsReturn = True
        Me.reportTitle.BackColor = System.Drawing.SystemColors.Window
        Me.reportTitle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.reportTitle.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.reportTitle.ForeColor = System.Drawing.SystemColors.WindowText
        Me.reportTitle.Location = New System.Drawing.Point(18, 7)
        Me.reportTitle.MaxLength = 0
        Me.reportTitle.Multiline = True
        Me.reportTitle.Name = "reportTitle"
        Me.reportTitle.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.reportTitle.Size = New System.Drawing.Size(331, 38)
        Me.reportTitle.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(355, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label1.Size = New System.Drawing.Size(76, 13)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "عنوان گزارش : "
        '
        'DefaultLookAndFeel1
        '
        Me.DefaultLookAndFeel1.LookAndFeel.SkinName = "Caramel"
        '
        'frmReportGenerator
        '
        Me.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.Appearance.Options.UseBackColor = True
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.exitButton
        Me.ClientSize = New System.Drawing.Size(954, 551)
        Me.Controls.Add(Me.reportField)
        Me.Controls.Add(Me.txtDesc)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.crystalReport)
        Me.Controls.Add(Me.fraCommands)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(11, 30)
        Me.MaximizeBox = False
        Me.Name = "frmReportGenerator"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "اجرای گزارش"
        CType(Me.reportField, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Frame2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame2.ResumeLayout(False)
        CType(Me.Frame1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        CType(Me.GroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.crystalReport, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fraCommands, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraCommands.ResumeLayout(False)
        Me.fraCommands.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents reportField As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
    Public WithEvents viewButtonRaw As System.Windows.Forms.Button
    Public WithEvents OLAPViewButton As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents DefaultLookAndFeel1 As DevExpress.LookAndFeel.DefaultLookAndFeel
    Public WithEvents CmdDash As System.Windows.Forms.Button
End Class
