<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmdetailgroupGoodFee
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
    Public WithEvents Groupcode As System.Windows.Forms.TextBox
    Public WithEvents GroupName As System.Windows.Forms.TextBox
    Public WithEvents GoodCode As System.Windows.Forms.TextBox
    Public WithEvents Fee As System.Windows.Forms.TextBox
    Public WithEvents GoodName As System.Windows.Forms.TextBox
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Frame2 As System.Windows.Forms.GroupBox
    Public WithEvents cmdExit As System.Windows.Forms.Button
    Public WithEvents cmdDel As System.Windows.Forms.Button
    Public WithEvents cmdIns As System.Windows.Forms.Button
    Public WithEvents cmdSave As System.Windows.Forms.Button
    Public WithEvents Frame4 As System.Windows.Forms.GroupBox
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmdetailgroupGoodFee))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdExit = New System.Windows.Forms.Button()
        Me.cmdDel = New System.Windows.Forms.Button()
        Me.cmdIns = New System.Windows.Forms.Button()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me.Groupcode = New System.Windows.Forms.TextBox()
        Me.GroupName = New System.Windows.Forms.TextBox()
        Me.GoodCode = New System.Windows.Forms.TextBox()
        Me.Fee = New System.Windows.Forms.TextBox()
        Me.GoodName = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Frame4 = New System.Windows.Forms.GroupBox()
        Me.adcDetailGroupGoodFeeSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.adcDetailGroupGoodFee = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.BindingNavigatorMoveFirstItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMovePreviousItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorPositionItem = New System.Windows.Forms.ToolStripTextBox()
        Me.BindingNavigatorSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorMoveNextItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMoveLastItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.Frame2.SuspendLayout()
        Me.Frame4.SuspendLayout()
        CType(Me.adcDetailGroupGoodFeeSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.adcDetailGroupGoodFee, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.adcDetailGroupGoodFee.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdExit
        '
        Me.cmdExit.BackColor = System.Drawing.SystemColors.Control
        Me.cmdExit.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdExit.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdExit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdExit.Image = CType(resources.GetObject("cmdExit.Image"), System.Drawing.Image)
        Me.cmdExit.Location = New System.Drawing.Point(7, 125)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdExit.Size = New System.Drawing.Size(64, 29)
        Me.cmdExit.TabIndex = 8
        Me.cmdExit.Text = "خروج"
        Me.cmdExit.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.cmdExit.UseVisualStyleBackColor = False
        '
        'cmdDel
        '
        Me.cmdDel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDel.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdDel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDel.Image = CType(resources.GetObject("cmdDel.Image"), System.Drawing.Image)
        Me.cmdDel.Location = New System.Drawing.Point(7, 87)
        Me.cmdDel.Name = "cmdDel"
        Me.cmdDel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDel.Size = New System.Drawing.Size(64, 29)
        Me.cmdDel.TabIndex = 7
        Me.cmdDel.Text = "حذف"
        Me.cmdDel.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.cmdDel.UseVisualStyleBackColor = False
        '
        'cmdIns
        '
        Me.cmdIns.BackColor = System.Drawing.SystemColors.Control
        Me.cmdIns.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdIns.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdIns.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdIns.Image = CType(resources.GetObject("cmdIns.Image"), System.Drawing.Image)
        Me.cmdIns.Location = New System.Drawing.Point(7, 49)
        Me.cmdIns.Name = "cmdIns"
        Me.cmdIns.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdIns.Size = New System.Drawing.Size(64, 29)
        Me.cmdIns.TabIndex = 6
        Me.cmdIns.Text = "اضافه"
        Me.cmdIns.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.cmdIns.UseVisualStyleBackColor = False
        '
        'cmdSave
        '
        Me.cmdSave.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSave.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSave.Enabled = False
        Me.cmdSave.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdSave.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSave.Image = CType(resources.GetObject("cmdSave.Image"), System.Drawing.Image)
        Me.cmdSave.Location = New System.Drawing.Point(7, 12)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSave.Size = New System.Drawing.Size(64, 29)
        Me.cmdSave.TabIndex = 5
        Me.cmdSave.Text = "ثبت "
        Me.cmdSave.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.cmdSave.UseVisualStyleBackColor = False
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.Color.Transparent
        Me.Frame2.Controls.Add(Me.Groupcode)
        Me.Frame2.Controls.Add(Me.GroupName)
        Me.Frame2.Controls.Add(Me.GoodCode)
        Me.Frame2.Controls.Add(Me.Fee)
        Me.Frame2.Controls.Add(Me.GoodName)
        Me.Frame2.Controls.Add(Me.Label3)
        Me.Frame2.Controls.Add(Me.Label1)
        Me.Frame2.Controls.Add(Me.Label4)
        Me.Frame2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(87, 0)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Frame2.Size = New System.Drawing.Size(354, 162)
        Me.Frame2.TabIndex = 9
        Me.Frame2.TabStop = False
        '
        'Groupcode
        '
        Me.Groupcode.AcceptsReturn = True
        Me.Groupcode.BackColor = System.Drawing.SystemColors.Window
        Me.Groupcode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Groupcode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Groupcode.Enabled = False
        Me.Groupcode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Groupcode.ForeColor = System.Drawing.Color.Black
        Me.Groupcode.Location = New System.Drawing.Point(224, 16)
        Me.Groupcode.MaxLength = 6
        Me.Groupcode.Name = "Groupcode"
        Me.Groupcode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Groupcode.Size = New System.Drawing.Size(50, 21)
        Me.Groupcode.TabIndex = 0
        '
        'GroupName
        '
        Me.GroupName.AcceptsReturn = True
        Me.GroupName.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GroupName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.GroupName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.GroupName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.GroupName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.GroupName.Location = New System.Drawing.Point(8, 16)
        Me.GroupName.MaxLength = 0
        Me.GroupName.Name = "GroupName"
        Me.GroupName.ReadOnly = True
        Me.GroupName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupName.Size = New System.Drawing.Size(217, 21)
        Me.GroupName.TabIndex = 1
        Me.GroupName.TabStop = False
        Me.GroupName.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GoodCode
        '
        Me.GoodCode.AcceptsReturn = True
        Me.GoodCode.BackColor = System.Drawing.SystemColors.Window
        Me.GoodCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.GoodCode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.GoodCode.Enabled = False
        Me.GoodCode.ForeColor = System.Drawing.Color.Black
        Me.GoodCode.Location = New System.Drawing.Point(183, 72)
        Me.GoodCode.MaxLength = 12
        Me.GoodCode.Name = "GoodCode"
        Me.GoodCode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GoodCode.Size = New System.Drawing.Size(90, 22)
        Me.GoodCode.TabIndex = 2
        '
        'Fee
        '
        Me.Fee.AcceptsReturn = True
        Me.Fee.BackColor = System.Drawing.SystemColors.Window
        Me.Fee.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Fee.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Fee.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Fee.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Fee.Location = New System.Drawing.Point(192, 120)
        Me.Fee.MaxLength = 50
        Me.Fee.Name = "Fee"
        Me.Fee.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Fee.Size = New System.Drawing.Size(81, 22)
        Me.Fee.TabIndex = 4
        Me.Fee.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GoodName
        '
        Me.GoodName.AcceptsReturn = True
        Me.GoodName.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GoodName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.GoodName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.GoodName.Enabled = False
        Me.GoodName.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.GoodName.ForeColor = System.Drawing.SystemColors.WindowText
        Me.GoodName.Location = New System.Drawing.Point(8, 72)
        Me.GoodName.MaxLength = 30
        Me.GoodName.Name = "GoodName"
        Me.GoodName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GoodName.Size = New System.Drawing.Size(177, 22)
        Me.GoodName.TabIndex = 3
        Me.GoodName.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(273, 18)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(74, 17)
        Me.Label3.TabIndex = 13
        Me.Label3.Text = ": گروه تفضيل"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(297, 76)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(50, 17)
        Me.Label1.TabIndex = 12
        Me.Label1.Text = ": كدكالا"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(309, 123)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label4.Size = New System.Drawing.Size(37, 17)
        Me.Label4.TabIndex = 11
        Me.Label4.Text = "نرخ :"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Frame4
        '
        Me.Frame4.BackColor = System.Drawing.Color.Transparent
        Me.Frame4.Controls.Add(Me.cmdExit)
        Me.Frame4.Controls.Add(Me.cmdDel)
        Me.Frame4.Controls.Add(Me.cmdIns)
        Me.Frame4.Controls.Add(Me.cmdSave)
        Me.Frame4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame4.Location = New System.Drawing.Point(6, 0)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Frame4.Size = New System.Drawing.Size(79, 162)
        Me.Frame4.TabIndex = 10
        Me.Frame4.TabStop = False
        '
        'adcDetailGroupGoodFee
        '
        Me.adcDetailGroupGoodFee.AddNewItem = Nothing
        Me.adcDetailGroupGoodFee.AutoSize = False
        Me.adcDetailGroupGoodFee.BindingSource = Me.adcDetailGroupGoodFeeSource
        Me.adcDetailGroupGoodFee.CountItem = Me.BindingNavigatorCountItem
        Me.adcDetailGroupGoodFee.DeleteItem = Nothing
        Me.adcDetailGroupGoodFee.Dock = System.Windows.Forms.DockStyle.None
        Me.adcDetailGroupGoodFee.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorMoveFirstItem, Me.BindingNavigatorMovePreviousItem, Me.BindingNavigatorSeparator, Me.BindingNavigatorPositionItem, Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator1, Me.BindingNavigatorMoveNextItem, Me.BindingNavigatorMoveLastItem, Me.BindingNavigatorSeparator2})
        Me.adcDetailGroupGoodFee.Location = New System.Drawing.Point(9, 165)
        Me.adcDetailGroupGoodFee.MoveFirstItem = Me.BindingNavigatorMoveFirstItem
        Me.adcDetailGroupGoodFee.MoveLastItem = Me.BindingNavigatorMoveLastItem
        Me.adcDetailGroupGoodFee.MoveNextItem = Me.BindingNavigatorMoveNextItem
        Me.adcDetailGroupGoodFee.MovePreviousItem = Me.BindingNavigatorMovePreviousItem
        Me.adcDetailGroupGoodFee.Name = "adcDetailGroupGoodFee"
        Me.adcDetailGroupGoodFee.PositionItem = Me.BindingNavigatorPositionItem
        Me.adcDetailGroupGoodFee.Size = New System.Drawing.Size(433, 24)
        Me.adcDetailGroupGoodFee.TabIndex = 14
        Me.adcDetailGroupGoodFee.Text = "BindingNavigator1"
        '
        'BindingNavigatorCountItem
        '
        Me.BindingNavigatorCountItem.Name = "BindingNavigatorCountItem"
        Me.BindingNavigatorCountItem.Size = New System.Drawing.Size(35, 21)
        Me.BindingNavigatorCountItem.Text = "of {0}"
        Me.BindingNavigatorCountItem.ToolTipText = "Total number of items"
        '
        'BindingNavigatorMoveFirstItem
        '
        Me.BindingNavigatorMoveFirstItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveFirstItem.Image = CType(resources.GetObject("BindingNavigatorMoveFirstItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMoveFirstItem.Name = "BindingNavigatorMoveFirstItem"
        Me.BindingNavigatorMoveFirstItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveFirstItem.Size = New System.Drawing.Size(23, 21)
        Me.BindingNavigatorMoveFirstItem.Text = "Move first"
        '
        'BindingNavigatorMovePreviousItem
        '
        Me.BindingNavigatorMovePreviousItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMovePreviousItem.Image = CType(resources.GetObject("BindingNavigatorMovePreviousItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMovePreviousItem.Name = "BindingNavigatorMovePreviousItem"
        Me.BindingNavigatorMovePreviousItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMovePreviousItem.Size = New System.Drawing.Size(23, 21)
        Me.BindingNavigatorMovePreviousItem.Text = "Move previous"
        '
        'BindingNavigatorSeparator
        '
        Me.BindingNavigatorSeparator.Name = "BindingNavigatorSeparator"
        Me.BindingNavigatorSeparator.Size = New System.Drawing.Size(6, 24)
        '
        'BindingNavigatorPositionItem
        '
        Me.BindingNavigatorPositionItem.AccessibleName = "Position"
        Me.BindingNavigatorPositionItem.AutoSize = False
        Me.BindingNavigatorPositionItem.Name = "BindingNavigatorPositionItem"
        Me.BindingNavigatorPositionItem.Size = New System.Drawing.Size(50, 21)
        Me.BindingNavigatorPositionItem.Text = "0"
        Me.BindingNavigatorPositionItem.ToolTipText = "Current position"
        '
        'BindingNavigatorSeparator1
        '
        Me.BindingNavigatorSeparator1.Name = "BindingNavigatorSeparator1"
        Me.BindingNavigatorSeparator1.Size = New System.Drawing.Size(6, 24)
        '
        'BindingNavigatorMoveNextItem
        '
        Me.BindingNavigatorMoveNextItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveNextItem.Image = CType(resources.GetObject("BindingNavigatorMoveNextItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMoveNextItem.Name = "BindingNavigatorMoveNextItem"
        Me.BindingNavigatorMoveNextItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveNextItem.Size = New System.Drawing.Size(23, 21)
        Me.BindingNavigatorMoveNextItem.Text = "Move next"
        '
        'BindingNavigatorMoveLastItem
        '
        Me.BindingNavigatorMoveLastItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveLastItem.Image = CType(resources.GetObject("BindingNavigatorMoveLastItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMoveLastItem.Name = "BindingNavigatorMoveLastItem"
        Me.BindingNavigatorMoveLastItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveLastItem.Size = New System.Drawing.Size(23, 21)
        Me.BindingNavigatorMoveLastItem.Text = "Move last"
        '
        'BindingNavigatorSeparator2
        '
        Me.BindingNavigatorSeparator2.Name = "BindingNavigatorSeparator2"
        Me.BindingNavigatorSeparator2.Size = New System.Drawing.Size(6, 24)
        '
        'frmdetailgroupGoodFee
        '
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdExit
        Me.ClientSize = New System.Drawing.Size(446, 189)
        Me.ControlBox = False
        Me.Controls.Add(Me.adcDetailGroupGoodFee)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.Frame4)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Location = New System.Drawing.Point(102, 141)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmdetailgroupGoodFee"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "معرفي قيمت محصول براي گروه مشتريان"
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        Me.Frame4.ResumeLayout(False)
        CType(Me.adcDetailGroupGoodFeeSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.adcDetailGroupGoodFee, System.ComponentModel.ISupportInitialize).EndInit()
        Me.adcDetailGroupGoodFee.ResumeLayout(False)
        Me.adcDetailGroupGoodFee.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents adcDetailGroupGoodFeeSource As System.Windows.Forms.BindingSource
    Friend WithEvents adcDetailGroupGoodFee As System.Windows.Forms.BindingNavigator
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BindingNavigatorMoveFirstItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMovePreviousItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorPositionItem As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents BindingNavigatorSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorMoveNextItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMoveLastItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator2 As System.Windows.Forms.ToolStripSeparator
#End Region
End Class
