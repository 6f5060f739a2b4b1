<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmImportRecPayItems
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmImportRecPayItems))
        Me.fgList = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.SplitContainer = New System.Windows.Forms.SplitContainer()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.CmbAstCode = New System.Windows.Forms.ComboBox()
        Me.LblAst = New System.Windows.Forms.Label()
        Me.LblFinancyear = New System.Windows.Forms.Label()
        Me.LblDocNo = New System.Windows.Forms.Label()
        Me.txtFinancyear = New System.Windows.Forms.TextBox()
        Me.TxtDocNo = New System.Windows.Forms.TextBox()
        Me.RdState = New DevExpress.XtraEditors.RadioGroup()
        Me.CmdHelp = New System.Windows.Forms.Button()
        Me.cmdRet = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.RchQuery = New System.Windows.Forms.RichTextBox()
        Me.cmdRowSave = New System.Windows.Forms.Button()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.OpenFileDialogExcel = New System.Windows.Forms.OpenFileDialog()
        CType(Me.fgList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer.Panel1.SuspendLayout()
        Me.SplitContainer.Panel2.SuspendLayout()
        Me.SplitContainer.SuspendLayout()
        CType(Me.RdState.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'fgList
        '
        Me.fgList.AutoClipboard = True
        Me.fgList.BackColor = System.Drawing.Color.Ivory
        Me.fgList.BackColorAlternate = System.Drawing.Color.Ivory
        Me.fgList.BorderStyle = CType(4, C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum)
        Me.fgList.Cols = 18
        Me.fgList.ColumnInfo = resources.GetString("fgList.ColumnInfo")
        Me.fgList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fgList.ExplorerBar = CType(5, C1.Win.C1FlexGrid.Classic.ExplorerBarSettings)
        Me.fgList.ExtendLastCol = True
        Me.fgList.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.fgList.GridColorFixed = System.Drawing.SystemColors.ControlDark
        Me.fgList.Location = New System.Drawing.Point(0, 0)
        Me.fgList.Name = "fgList"
        Me.fgList.NodeClosedPicture = Nothing
        Me.fgList.NodeOpenPicture = Nothing
        Me.fgList.OutlineCol = -1
        Me.fgList.Rows = 2
        Me.fgList.Size = New System.Drawing.Size(967, 220)
        Me.fgList.StyleInfo = resources.GetString("fgList.StyleInfo")
        Me.fgList.TabIndex = 4
        Me.fgList.TreeColor = System.Drawing.Color.DarkGray
        Me.fgList.UseCompatibleTextRendering = False
        Me.fgList.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2010Silver
        '
        'SplitContainer
        '
        Me.SplitContainer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer.Name = "SplitContainer"
        Me.SplitContainer.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer.Panel1
        '
        Me.SplitContainer.Panel1.Controls.Add(Me.fgList)
        Me.SplitContainer.Panel1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        '
        'SplitContainer.Panel2
        '
        Me.SplitContainer.Panel2.Controls.Add(Me.Label2)
        Me.SplitContainer.Panel2.Controls.Add(Me.CmbAstCode)
        Me.SplitContainer.Panel2.Controls.Add(Me.LblAst)
        Me.SplitContainer.Panel2.Controls.Add(Me.LblFinancyear)
        Me.SplitContainer.Panel2.Controls.Add(Me.LblDocNo)
        Me.SplitContainer.Panel2.Controls.Add(Me.txtFinancyear)
        Me.SplitContainer.Panel2.Controls.Add(Me.TxtDocNo)
        Me.SplitContainer.Panel2.Controls.Add(Me.RdState)
        Me.SplitContainer.Panel2.Controls.Add(Me.CmdHelp)
        Me.SplitContainer.Panel2.Controls.Add(Me.cmdRet)
        Me.SplitContainer.Panel2.Controls.Add(Me.cmdCancel)
        Me.SplitContainer.Panel2.Controls.Add(Me.RchQuery)
        Me.SplitContainer.Panel2.Controls.Add(Me.cmdRowSave)
        Me.SplitContainer.Panel2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.SplitContainer.Size = New System.Drawing.Size(967, 395)
        Me.SplitContainer.SplitterDistance = 220
        Me.SplitContainer.TabIndex = 5
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(717, 11)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(45, 15)
        Me.Label2.TabIndex = 37
        Me.Label2.Text = "کوئری:"
        '
        'CmbAstCode
        '
        Me.CmbAstCode.BackColor = System.Drawing.Color.Ivory
        Me.CmbAstCode.DisplayMember = "AstAccDesc"
        Me.CmbAstCode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbAstCode.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmbAstCode.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CmbAstCode.FormattingEnabled = True
        Me.CmbAstCode.Location = New System.Drawing.Point(717, 134)
        Me.CmbAstCode.Name = "CmbAstCode"
        Me.CmbAstCode.Size = New System.Drawing.Size(166, 19)
        Me.CmbAstCode.TabIndex = 36
        Me.CmbAstCode.ValueMember = "AstAccCode"
        '
        'LblAst
        '
        Me.LblAst.Location = New System.Drawing.Point(888, 133)
        Me.LblAst.Name = "LblAst"
        Me.LblAst.Size = New System.Drawing.Size(67, 15)
        Me.LblAst.TabIndex = 35
        Me.LblAst.Text = "معین:"
        Me.LblAst.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LblFinancyear
        '
        Me.LblFinancyear.Location = New System.Drawing.Point(888, 82)
        Me.LblFinancyear.Name = "LblFinancyear"
        Me.LblFinancyear.Size = New System.Drawing.Size(67, 15)
        Me.LblFinancyear.TabIndex = 31
        Me.LblFinancyear.Text = "سال سند:"
        Me.LblFinancyear.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LblDocNo
        '
        Me.LblDocNo.Location = New System.Drawing.Point(888, 110)
        Me.LblDocNo.Name = "LblDocNo"
        Me.LblDocNo.Size = New System.Drawing.Size(67, 15)
        Me.LblDocNo.TabIndex = 30
        Me.LblDocNo.Text = "شماره سند:"
        Me.LblDocNo.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtFinancyear
        '
        Me.txtFinancyear.BackColor = System.Drawing.Color.Ivory
        Me.txtFinancyear.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFinancyear.Location = New System.Drawing.Point(717, 80)
        Me.txtFinancyear.Name = "txtFinancyear"
        Me.txtFinancyear.Size = New System.Drawing.Size(166, 21)
        Me.txtFinancyear.TabIndex = 29
        Me.txtFinancyear.Text = "0"
        '
        'TxtDocNo
        '
        Me.TxtDocNo.BackColor = System.Drawing.Color.Ivory
        Me.TxtDocNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtDocNo.Location = New System.Drawing.Point(717, 107)
        Me.TxtDocNo.Name = "TxtDocNo"
        Me.TxtDocNo.Size = New System.Drawing.Size(166, 21)
        Me.TxtDocNo.TabIndex = 28
        Me.TxtDocNo.Text = "0"
        '
        'RdState
        '
        Me.RdState.Location = New System.Drawing.Point(768, -1)
        Me.RdState.Name = "RdState"
        Me.RdState.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.RdState.Properties.Appearance.Options.UseBackColor = True
        Me.RdState.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "دریافت از فایل اکسل"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "دریافت با کوئری")})
        Me.RdState.Size = New System.Drawing.Size(199, 61)
        Me.RdState.TabIndex = 27
        '
        'CmdHelp
        '
        Me.CmdHelp.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.CmdHelp.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdHelp.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CmdHelp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdHelp.Image = CType(resources.GetObject("CmdHelp.Image"), System.Drawing.Image)
        Me.CmdHelp.Location = New System.Drawing.Point(7, 42)
        Me.CmdHelp.Name = "CmdHelp"
        Me.CmdHelp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdHelp.Size = New System.Drawing.Size(49, 28)
        Me.CmdHelp.TabIndex = 26
        Me.ToolTip.SetToolTip(Me.CmdHelp, "انتقال")
        Me.CmdHelp.UseVisualStyleBackColor = False
        '
        'cmdRet
        '
        Me.cmdRet.BackColor = System.Drawing.SystemColors.Control
        Me.cmdRet.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdRet.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdRet.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdRet.Image = CType(resources.GetObject("cmdRet.Image"), System.Drawing.Image)
        Me.cmdRet.Location = New System.Drawing.Point(7, 8)
        Me.cmdRet.Name = "cmdRet"
        Me.cmdRet.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmdRet.Size = New System.Drawing.Size(49, 30)
        Me.cmdRet.TabIndex = 5
        Me.ToolTip.SetToolTip(Me.cmdRet, "بازیابی")
        Me.cmdRet.UseVisualStyleBackColor = False
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel.Image = CType(resources.GetObject("cmdCancel.Image"), System.Drawing.Image)
        Me.cmdCancel.Location = New System.Drawing.Point(7, 104)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(49, 28)
        Me.cmdCancel.TabIndex = 25
        Me.ToolTip.SetToolTip(Me.cmdCancel, "بستن")
        Me.cmdCancel.UseVisualStyleBackColor = False
        '
        'RchQuery
        '
        Me.RchQuery.AutoWordSelection = True
        Me.RchQuery.BackColor = System.Drawing.Color.Ivory
        Me.RchQuery.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.RchQuery.EnableAutoDragDrop = True
        Me.RchQuery.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.RchQuery.ForeColor = System.Drawing.Color.Navy
        Me.RchQuery.Location = New System.Drawing.Point(83, 11)
        Me.RchQuery.Name = "RchQuery"
        Me.RchQuery.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RchQuery.Size = New System.Drawing.Size(628, 148)
        Me.RchQuery.TabIndex = 1
        Me.RchQuery.Text = ""
        '
        'cmdRowSave
        '
        Me.cmdRowSave.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.cmdRowSave.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdRowSave.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdRowSave.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdRowSave.Image = CType(resources.GetObject("cmdRowSave.Image"), System.Drawing.Image)
        Me.cmdRowSave.Location = New System.Drawing.Point(7, 73)
        Me.cmdRowSave.Name = "cmdRowSave"
        Me.cmdRowSave.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdRowSave.Size = New System.Drawing.Size(49, 28)
        Me.cmdRowSave.TabIndex = 24
        Me.ToolTip.SetToolTip(Me.cmdRowSave, "انتقال")
        Me.cmdRowSave.UseVisualStyleBackColor = False
        '
        'OpenFileDialogExcel
        '
        Me.OpenFileDialogExcel.DefaultExt = "xlsx"
        Me.OpenFileDialogExcel.Filter = "Excel|*.Xls|Excel 2007|*.Xlsx"
        Me.OpenFileDialogExcel.Title = "تعیین مسیر فایل اکسل"
        '
        'FrmImportRecPayItems
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(967, 395)
        Me.Controls.Add(Me.SplitContainer)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Name = "FrmImportRecPayItems"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "دریافت اطلاعات دریافت یا پرداخت"
        CType(Me.fgList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer.Panel1.ResumeLayout(False)
        Me.SplitContainer.Panel2.ResumeLayout(False)
        Me.SplitContainer.Panel2.PerformLayout()
        CType(Me.SplitContainer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer.ResumeLayout(False)
        CType(Me.RdState.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents fgList As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
    Private WithEvents SplitContainer As System.Windows.Forms.SplitContainer
    Private WithEvents RchQuery As System.Windows.Forms.RichTextBox
    Public WithEvents cmdRet As System.Windows.Forms.Button
    Public WithEvents cmdRowSave As System.Windows.Forms.Button
    Public WithEvents cmdCancel As System.Windows.Forms.Button
    Private WithEvents ToolTip As System.Windows.Forms.ToolTip
    Public WithEvents CmdHelp As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialogExcel As System.Windows.Forms.OpenFileDialog
    Private WithEvents RdState As DevExpress.XtraEditors.RadioGroup
    Private WithEvents LblFinancyear As System.Windows.Forms.Label
    Private WithEvents LblDocNo As System.Windows.Forms.Label
    Private WithEvents txtFinancyear As System.Windows.Forms.TextBox
    Private WithEvents TxtDocNo As System.Windows.Forms.TextBox
    Private WithEvents Label2 As System.Windows.Forms.Label
    Private WithEvents CmbAstCode As System.Windows.Forms.ComboBox
    Private WithEvents LblAst As System.Windows.Forms.Label
End Class
