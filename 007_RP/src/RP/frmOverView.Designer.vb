Namespace RP
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOverView
    Inherits C1.Win.C1Input.DropDownForm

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOverView))
        Me.Fglist = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.mskDate = New System.Windows.Forms.MaskedTextBox()
        Me.RadType = New DevExpress.XtraEditors.RadioGroup()
        Me.AccDesc = New System.Windows.Forms.Label()
        Me.SumDebtPrice = New System.Windows.Forms.TextBox()
        Me.SumCredPrice = New System.Windows.Forms.TextBox()
        Me.Remain = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.ChkCircute = New System.Windows.Forms.CheckBox()
        CType(Me.Fglist, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.RadType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Fglist
        '
        Me.Fglist.AllowFiltering = True
        Me.Fglist.AllowFreezing = C1.Win.C1FlexGrid.AllowFreezingEnum.Columns
        Me.Fglist.AutoResize = True
        Me.Fglist.AutoSearch = C1.Win.C1FlexGrid.AutoSearchEnum.FromTop
        Me.Fglist.Cols = 6
        Me.Fglist.ColumnInfo = resources.GetString("Fglist.ColumnInfo")
        Me.Fglist.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Fglist.ExtendLastCol = True
        Me.Fglist.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Fglist.GridColorFixed = System.Drawing.SystemColors.ControlDark
        Me.Fglist.Location = New System.Drawing.Point(0, 0)
        Me.Fglist.Name = "Fglist"
        Me.Fglist.NodeClosedPicture = Nothing
        Me.Fglist.NodeOpenPicture = Nothing
        Me.Fglist.OutlineCol = -1
        Me.Fglist.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Fglist.Rows = 2
        Me.Fglist.ScrollOptions = C1.Win.C1FlexGrid.ScrollFlags.ScrollByRowColumn
        Me.Fglist.Size = New System.Drawing.Size(551, 198)
        Me.Fglist.StyleInfo = resources.GetString("Fglist.StyleInfo")
        Me.Fglist.TabIndex = 0
        Me.Fglist.TreeColor = System.Drawing.Color.DarkGray
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.ChkCircute)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Fglist)
        Me.SplitContainer1.Panel1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.mskDate)
        Me.SplitContainer1.Panel2.Controls.Add(Me.RadType)
        Me.SplitContainer1.Panel2.Controls.Add(Me.AccDesc)
        Me.SplitContainer1.Panel2.Controls.Add(Me.SumDebtPrice)
        Me.SplitContainer1.Panel2.Controls.Add(Me.SumCredPrice)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Remain)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label8)
        Me.SplitContainer1.Panel2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.SplitContainer1.Size = New System.Drawing.Size(551, 230)
        Me.SplitContainer1.SplitterDistance = 198
        Me.SplitContainer1.TabIndex = 1
        '
        'mskDate
        '
        Me.mskDate.AllowPromptAsInput = False
        Me.mskDate.BackColor = System.Drawing.Color.White
        Me.mskDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.mskDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.mskDate.ForeColor = System.Drawing.Color.Black
        Me.mskDate.Location = New System.Drawing.Point(355, 3)
        Me.mskDate.Mask = "####/##/##"
        Me.mskDate.Name = "mskDate"
        Me.mskDate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.mskDate.Size = New System.Drawing.Size(74, 21)
        Me.mskDate.TabIndex = 33
        Me.mskDate.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'RadType
        '
        Me.RadType.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadType.EditValue = CType(0, Byte)
        Me.RadType.EnterMoveNextControl = True
        Me.RadType.Location = New System.Drawing.Point(428, 2)
        Me.RadType.Name = "RadType"
        Me.RadType.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.RadType.Properties.Appearance.Options.UseBackColor = True
        Me.RadType.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.RadType.Properties.Columns = 2
        Me.RadType.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(CType(0, Byte), "تاکنون"), New DevExpress.XtraEditors.Controls.RadioGroupItem(CType(1, Byte), "تاتاریخ")})
        Me.RadType.Properties.ItemsLayout = DevExpress.XtraEditors.RadioGroupItemsLayout.Column
        Me.RadType.Size = New System.Drawing.Size(111, 22)
        Me.RadType.TabIndex = 32
        Me.RadType.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Warning
        '
        'AccDesc
        '
        Me.AccDesc.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AccDesc.AutoSize = True
        Me.AccDesc.BackColor = System.Drawing.SystemColors.Control
        Me.AccDesc.Cursor = System.Windows.Forms.Cursors.Default
        Me.AccDesc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.AccDesc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.AccDesc.Location = New System.Drawing.Point(324, 6)
        Me.AccDesc.Name = "AccDesc"
        Me.AccDesc.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.AccDesc.Size = New System.Drawing.Size(0, 13)
        Me.AccDesc.TabIndex = 31
        Me.AccDesc.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.AccDesc.Visible = False
        '
        'SumDebtPrice
        '
        Me.SumDebtPrice.AcceptsReturn = True
        Me.SumDebtPrice.BackColor = System.Drawing.SystemColors.Window
        Me.SumDebtPrice.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.SumDebtPrice.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.SumDebtPrice.ForeColor = System.Drawing.Color.Blue
        Me.SumDebtPrice.Location = New System.Drawing.Point(220, 3)
        Me.SumDebtPrice.MaxLength = 0
        Me.SumDebtPrice.Name = "SumDebtPrice"
        Me.SumDebtPrice.ReadOnly = True
        Me.SumDebtPrice.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SumDebtPrice.Size = New System.Drawing.Size(94, 21)
        Me.SumDebtPrice.TabIndex = 26
        Me.SumDebtPrice.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'SumCredPrice
        '
        Me.SumCredPrice.AcceptsReturn = True
        Me.SumCredPrice.BackColor = System.Drawing.SystemColors.Window
        Me.SumCredPrice.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.SumCredPrice.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.SumCredPrice.ForeColor = System.Drawing.Color.Blue
        Me.SumCredPrice.Location = New System.Drawing.Point(113, 3)
        Me.SumCredPrice.MaxLength = 0
        Me.SumCredPrice.Name = "SumCredPrice"
        Me.SumCredPrice.ReadOnly = True
        Me.SumCredPrice.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SumCredPrice.Size = New System.Drawing.Size(101, 21)
        Me.SumCredPrice.TabIndex = 27
        Me.SumCredPrice.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Remain
        '
        Me.Remain.AcceptsReturn = True
        Me.Remain.BackColor = System.Drawing.Color.White
        Me.Remain.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Remain.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Remain.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Remain.ForeColor = System.Drawing.Color.Red
        Me.Remain.Location = New System.Drawing.Point(3, 3)
        Me.Remain.MaxLength = 0
        Me.Remain.Name = "Remain"
        Me.Remain.ReadOnly = True
        Me.Remain.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Remain.Size = New System.Drawing.Size(104, 21)
        Me.Remain.TabIndex = 28
        Me.Remain.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(320, 6)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(29, 14)
        Me.Label8.TabIndex = 29
        Me.Label8.Text = ": جمع"
        '
        'ChkCircute
        '
        Me.ChkCircute.Location = New System.Drawing.Point(526, 24)
        Me.ChkCircute.Name = "ChkCircute"
        Me.ChkCircute.Size = New System.Drawing.Size(15, 16)
        Me.ChkCircute.TabIndex = 34
        Me.ChkCircute.UseVisualStyleBackColor = True
        '
        'frmOverView
        '
        Me.AllowDrop = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(551, 230)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Name = "frmOverView"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RightToLeftLayout = True
        Me.Text = "گردش"
        CType(Me.Fglist, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel2.PerformLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.RadType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Fglist As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Public WithEvents SumDebtPrice As System.Windows.Forms.TextBox
    Public WithEvents SumCredPrice As System.Windows.Forms.TextBox
    Public WithEvents Remain As System.Windows.Forms.TextBox
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents AccDesc As System.Windows.Forms.Label
    Friend WithEvents RadType As DevExpress.XtraEditors.RadioGroup
    Public WithEvents mskDate As System.Windows.Forms.MaskedTextBox
    Friend WithEvents ChkCircute As System.Windows.Forms.CheckBox
End Class
End Namespace
