<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAssetBuyDef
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAssetBuyDef))
        Me.CmdFilter = New System.Windows.Forms.Button()
        Me.cmdOk = New System.Windows.Forms.Button()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.txtGoodCode = New System.Windows.Forms.TextBox()
        Me.txtGoodName = New System.Windows.Forms.TextBox()
        Me.mskFromDate = New System.Windows.Forms.MaskedTextBox()
        Me.mskToDate = New System.Windows.Forms.MaskedTextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.fgList = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        CType(Me.fgList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CmdFilter
        '
        Me.CmdFilter.BackColor = System.Drawing.SystemColors.Control
        Me.CmdFilter.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdFilter.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CmdFilter.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdFilter.Image = CType(resources.GetObject("CmdFilter.Image"), System.Drawing.Image)
        Me.CmdFilter.Location = New System.Drawing.Point(25, 3)
        Me.CmdFilter.Name = "CmdFilter"
        Me.CmdFilter.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CmdFilter.Size = New System.Drawing.Size(68, 43)
        Me.CmdFilter.TabIndex = 19
        Me.CmdFilter.UseVisualStyleBackColor = False
        '
        'cmdOk
        '
        Me.cmdOk.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOk.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOk.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdOk.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOk.Image = CType(resources.GetObject("cmdOk.Image"), System.Drawing.Image)
        Me.cmdOk.Location = New System.Drawing.Point(12, 7)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmdOk.Size = New System.Drawing.Size(59, 45)
        Me.cmdOk.TabIndex = 20
        Me.cmdOk.UseVisualStyleBackColor = False
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.SplitContainer1.IsSplitterFixed = True
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.SplitContainer2)
        Me.SplitContainer1.Panel1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.cmdOk)
        Me.SplitContainer1.Panel2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.SplitContainer1.Size = New System.Drawing.Size(956, 369)
        Me.SplitContainer1.SplitterDistance = 305
        Me.SplitContainer1.TabIndex = 22
        '
        'SplitContainer2
        '
        Me.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer2.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer2.IsSplitterFixed = True
        Me.SplitContainer2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer2.Name = "SplitContainer2"
        Me.SplitContainer2.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.Controls.Add(Me.CmdFilter)
        Me.SplitContainer2.Panel1.Controls.Add(Me.txtGoodCode)
        Me.SplitContainer2.Panel1.Controls.Add(Me.txtGoodName)
        Me.SplitContainer2.Panel1.Controls.Add(Me.mskFromDate)
        Me.SplitContainer2.Panel1.Controls.Add(Me.mskToDate)
        Me.SplitContainer2.Panel1.Controls.Add(Me.Label1)
        Me.SplitContainer2.Panel1.Controls.Add(Me.Label4)
        Me.SplitContainer2.Panel1.Controls.Add(Me.Label5)
        Me.SplitContainer2.Panel1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.Controls.Add(Me.fgList)
        Me.SplitContainer2.Panel2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.SplitContainer2.Size = New System.Drawing.Size(956, 305)
        Me.SplitContainer2.SplitterDistance = 52
        Me.SplitContainer2.TabIndex = 47
        '
        'txtGoodCode
        '
        Me.txtGoodCode.AcceptsReturn = True
        Me.txtGoodCode.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtGoodCode.BackColor = System.Drawing.SystemColors.Window
        Me.txtGoodCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtGoodCode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtGoodCode.ForeColor = System.Drawing.Color.Black
        Me.txtGoodCode.Location = New System.Drawing.Point(764, 13)
        Me.txtGoodCode.MaxLength = 20
        Me.txtGoodCode.Name = "txtGoodCode"
        Me.txtGoodCode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtGoodCode.Size = New System.Drawing.Size(96, 20)
        Me.txtGoodCode.TabIndex = 43
        '
        'txtGoodName
        '
        Me.txtGoodName.AcceptsReturn = True
        Me.txtGoodName.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtGoodName.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtGoodName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtGoodName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtGoodName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtGoodName.ForeColor = System.Drawing.Color.Black
        Me.txtGoodName.Location = New System.Drawing.Point(467, 13)
        Me.txtGoodName.MaxLength = 200
        Me.txtGoodName.Name = "txtGoodName"
        Me.txtGoodName.ReadOnly = True
        Me.txtGoodName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtGoodName.Size = New System.Drawing.Size(291, 21)
        Me.txtGoodName.TabIndex = 44
        Me.txtGoodName.TabStop = False
        '
        'mskFromDate
        '
        Me.mskFromDate.AllowPromptAsInput = False
        Me.mskFromDate.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.mskFromDate.Location = New System.Drawing.Point(266, 10)
        Me.mskFromDate.Mask = "####/##/##"
        Me.mskFromDate.Name = "mskFromDate"
        Me.mskFromDate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.mskFromDate.Size = New System.Drawing.Size(89, 22)
        Me.mskFromDate.TabIndex = 41
        Me.mskFromDate.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'mskToDate
        '
        Me.mskToDate.AllowPromptAsInput = False
        Me.mskToDate.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.mskToDate.Location = New System.Drawing.Point(145, 11)
        Me.mskToDate.Mask = "####/##/##"
        Me.mskToDate.Name = "mskToDate"
        Me.mskToDate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.mskToDate.Size = New System.Drawing.Size(89, 22)
        Me.mskToDate.TabIndex = 42
        Me.mskToDate.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(361, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label1.Size = New System.Drawing.Size(75, 13)
        Me.Label1.TabIndex = 47
        Me.Label1.Text = "محدوده تاريخ : "
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(240, 14)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label4.Size = New System.Drawing.Size(20, 13)
        Me.Label4.TabIndex = 46
        Me.Label4.Text = "تا :"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(866, 15)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(26, 13)
        Me.Label5.TabIndex = 45
        Me.Label5.Text = ":كالا"
        '
        'fgList
        '
        Me.fgList.AllowBigSelection = False
        Me.fgList.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.XpThemes
        Me.fgList.Cols = 17
        Me.fgList.ColumnInfo = resources.GetString("fgList.ColumnInfo")
        Me.fgList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fgList.Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDKbdMouse
        Me.fgList.ExplorerBar = C1.Win.C1FlexGrid.Classic.ExplorerBarSettings.flexExSortShow
        Me.fgList.ExtendLastCol = True
        Me.fgList.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fgList.GridColorFixed = System.Drawing.SystemColors.ControlDark
        Me.fgList.Location = New System.Drawing.Point(0, 0)
        Me.fgList.Name = "fgList"
        Me.fgList.NodeClosedPicture = Nothing
        Me.fgList.NodeOpenPicture = Nothing
        Me.fgList.OutlineCol = -1
        Me.fgList.Rows = 1
        Me.fgList.Size = New System.Drawing.Size(956, 249)
        Me.fgList.StyleInfo = resources.GetString("fgList.StyleInfo")
        Me.fgList.TabIndex = 46
        Me.fgList.TreeColor = System.Drawing.Color.DarkGray
        Me.fgList.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2007Silver
        '
        'frmAssetBuyDef
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(956, 369)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Name = "frmAssetBuyDef"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Text = "تعیین صورتحساب خرید اموال"
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel1.PerformLayout()
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        Me.SplitContainer2.ResumeLayout(False)
        CType(Me.fgList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents CmdFilter As System.Windows.Forms.Button
    Public WithEvents cmdOk As System.Windows.Forms.Button
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents fgList As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
    Friend WithEvents SplitContainer2 As System.Windows.Forms.SplitContainer
    Public WithEvents txtGoodCode As System.Windows.Forms.TextBox
    Public WithEvents txtGoodName As System.Windows.Forms.TextBox
    Public WithEvents mskFromDate As System.Windows.Forms.MaskedTextBox
    Public WithEvents mskToDate As System.Windows.Forms.MaskedTextBox
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
End Class
