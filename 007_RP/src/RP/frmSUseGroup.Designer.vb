Namespace RP
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSUseGroup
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
	Public WithEvents _obRPCode_1 As System.Windows.Forms.RadioButton
	Public WithEvents _obRPCode_0 As System.Windows.Forms.RadioButton
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	Public WithEvents txtGroupCode As System.Windows.Forms.TextBox
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents Frame3 As System.Windows.Forms.GroupBox
	Public WithEvents txtParentDesc As System.Windows.Forms.TextBox
	Public WithEvents txtParentCode As System.Windows.Forms.TextBox
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Frame2 As System.Windows.Forms.GroupBox
	Public WithEvents cmdExit As System.Windows.Forms.Button
	Public WithEvents cmdDel As System.Windows.Forms.Button
	Public WithEvents cmdIns As System.Windows.Forms.Button
	Public WithEvents cmdSave As System.Windows.Forms.Button
	Public WithEvents Frame4 As System.Windows.Forms.GroupBox
	Public WithEvents obRPCode As Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSUseGroup))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip()
        Me.Frame3 = New System.Windows.Forms.GroupBox()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me._obRPCode_1 = New System.Windows.Forms.RadioButton()
        Me._obRPCode_0 = New System.Windows.Forms.RadioButton()
        Me.txtGroupCode = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me.txtRPGroupDsc = New System.Windows.Forms.TextBox()
        Me.txtParentDesc = New System.Windows.Forms.TextBox()
        Me.txtParentCode = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Frame4 = New System.Windows.Forms.GroupBox()
        Me.cmdExit = New System.Windows.Forms.Button()
        Me.cmdDel = New System.Windows.Forms.Button()
        Me.cmdIns = New System.Windows.Forms.Button()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.obRPCode = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray()
        Me.adcRPTypeSource = New System.Windows.Forms.BindingSource()
        Me.adcRPType = New System.Windows.Forms.BindingNavigator()
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.BindingNavigatorMoveFirstItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMovePreviousItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorPositionItem = New System.Windows.Forms.ToolStripTextBox()
        Me.BindingNavigatorSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorMoveNextItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMoveLastItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.Frame3.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me.Frame4.SuspendLayout()
        CType(Me.obRPCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.adcRPTypeSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.adcRPType, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.adcRPType.SuspendLayout()
        Me.SuspendLayout()
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.SystemColors.Control
        Me.Frame3.Controls.Add(Me.Frame1)
        Me.Frame3.Controls.Add(Me.txtGroupCode)
        Me.Frame3.Controls.Add(Me.Label1)
        Me.Frame3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.Location = New System.Drawing.Point(0, 0)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Frame3.Size = New System.Drawing.Size(361, 41)
        Me.Frame3.TabIndex = 9
        Me.Frame3.TabStop = False
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me._obRPCode_1)
        Me.Frame1.Controls.Add(Me._obRPCode_0)
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(0, 0)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Frame1.Size = New System.Drawing.Size(217, 41)
        Me.Frame1.TabIndex = 14
        Me.Frame1.TabStop = False
        '
        '_obRPCode_1
        '
        Me._obRPCode_1.BackColor = System.Drawing.SystemColors.Control
        Me._obRPCode_1.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me._obRPCode_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._obRPCode_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.obRPCode.SetIndex(Me._obRPCode_1, CType(1, Short))
        Me._obRPCode_1.Location = New System.Drawing.Point(48, 12)
        Me._obRPCode_1.Name = "_obRPCode_1"
        Me._obRPCode_1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._obRPCode_1.Size = New System.Drawing.Size(57, 22)
        Me._obRPCode_1.TabIndex = 16
        Me._obRPCode_1.TabStop = True
        Me._obRPCode_1.Text = "مصرف"
        Me._obRPCode_1.UseVisualStyleBackColor = False
        '
        '_obRPCode_0
        '
        Me._obRPCode_0.BackColor = System.Drawing.SystemColors.Control
        Me._obRPCode_0.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me._obRPCode_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._obRPCode_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.obRPCode.SetIndex(Me._obRPCode_0, CType(0, Short))
        Me._obRPCode_0.Location = New System.Drawing.Point(136, 12)
        Me._obRPCode_0.Name = "_obRPCode_0"
        Me._obRPCode_0.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._obRPCode_0.Size = New System.Drawing.Size(49, 22)
        Me._obRPCode_0.TabIndex = 15
        Me._obRPCode_0.TabStop = True
        Me._obRPCode_0.Text = "منبع"
        Me._obRPCode_0.UseVisualStyleBackColor = False
        '
        'txtGroupCode
        '
        Me.txtGroupCode.AcceptsReturn = True
        Me.txtGroupCode.BackColor = System.Drawing.SystemColors.Window
        Me.txtGroupCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtGroupCode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtGroupCode.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtGroupCode.ForeColor = System.Drawing.Color.Black
        Me.txtGroupCode.Location = New System.Drawing.Point(240, 16)
        Me.txtGroupCode.MaxLength = 0
        Me.txtGroupCode.Name = "txtGroupCode"
        Me.txtGroupCode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtGroupCode.Size = New System.Drawing.Size(65, 22)
        Me.txtGroupCode.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(312, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(33, 17)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = ": كد"
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.txtRPGroupDsc)
        Me.Frame2.Controls.Add(Me.txtParentDesc)
        Me.Frame2.Controls.Add(Me.txtParentCode)
        Me.Frame2.Controls.Add(Me.Label5)
        Me.Frame2.Controls.Add(Me.Label2)
        Me.Frame2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(0, 40)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Frame2.Size = New System.Drawing.Size(361, 89)
        Me.Frame2.TabIndex = 8
        Me.Frame2.TabStop = False
        '
        'txtRPGroupDsc
        '
        Me.txtRPGroupDsc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRPGroupDsc.Location = New System.Drawing.Point(16, 22)
        Me.txtRPGroupDsc.Name = "txtRPGroupDsc"
        Me.txtRPGroupDsc.Size = New System.Drawing.Size(249, 22)
        Me.txtRPGroupDsc.TabIndex = 14
        '
        'txtParentDesc
        '
        Me.txtParentDesc.AcceptsReturn = True
        Me.txtParentDesc.BackColor = System.Drawing.Color.White
        Me.txtParentDesc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtParentDesc.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtParentDesc.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtParentDesc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtParentDesc.Location = New System.Drawing.Point(16, 48)
        Me.txtParentDesc.MaxLength = 30
        Me.txtParentDesc.Name = "txtParentDesc"
        Me.txtParentDesc.ReadOnly = True
        Me.txtParentDesc.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtParentDesc.Size = New System.Drawing.Size(201, 22)
        Me.txtParentDesc.TabIndex = 12
        Me.txtParentDesc.TabStop = False
        Me.txtParentDesc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtParentCode
        '
        Me.txtParentCode.AcceptsReturn = True
        Me.txtParentCode.BackColor = System.Drawing.SystemColors.Window
        Me.txtParentCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtParentCode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtParentCode.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtParentCode.ForeColor = System.Drawing.Color.Black
        Me.txtParentCode.Location = New System.Drawing.Point(216, 48)
        Me.txtParentCode.MaxLength = 6
        Me.txtParentCode.Name = "txtParentCode"
        Me.txtParentCode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtParentCode.Size = New System.Drawing.Size(49, 22)
        Me.txtParentCode.TabIndex = 2
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(272, 48)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(81, 17)
        Me.Label5.TabIndex = 13
        Me.Label5.Text = ": گروه پدر"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(272, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(50, 16)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = ":   شرح "
        '
        'Frame4
        '
        Me.Frame4.BackColor = System.Drawing.SystemColors.Control
        Me.Frame4.Controls.Add(Me.cmdExit)
        Me.Frame4.Controls.Add(Me.cmdDel)
        Me.Frame4.Controls.Add(Me.cmdIns)
        Me.Frame4.Controls.Add(Me.cmdSave)
        Me.Frame4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame4.Location = New System.Drawing.Point(0, 136)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Frame4.Size = New System.Drawing.Size(361, 49)
        Me.Frame4.TabIndex = 7
        Me.Frame4.TabStop = False
        '
        'cmdExit
        '
        Me.cmdExit.BackColor = System.Drawing.SystemColors.Control
        Me.cmdExit.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdExit.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdExit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdExit.Image = CType(resources.GetObject("cmdExit.Image"), System.Drawing.Image)
        Me.cmdExit.Location = New System.Drawing.Point(16, 16)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdExit.Size = New System.Drawing.Size(65, 27)
        Me.cmdExit.TabIndex = 6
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
        Me.cmdDel.Location = New System.Drawing.Point(111, 16)
        Me.cmdDel.Name = "cmdDel"
        Me.cmdDel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDel.Size = New System.Drawing.Size(65, 27)
        Me.cmdDel.TabIndex = 5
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
        Me.cmdIns.Location = New System.Drawing.Point(200, 16)
        Me.cmdIns.Name = "cmdIns"
        Me.cmdIns.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdIns.Size = New System.Drawing.Size(65, 27)
        Me.cmdIns.TabIndex = 4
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
        Me.cmdSave.Location = New System.Drawing.Point(280, 16)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSave.Size = New System.Drawing.Size(65, 27)
        Me.cmdSave.TabIndex = 3
        Me.cmdSave.Text = "ثبت "
        Me.cmdSave.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.cmdSave.UseVisualStyleBackColor = False
        '
        'adcRPTypeSource
        '
        '
        'adcRPType
        '
        Me.adcRPType.AddNewItem = Nothing
        Me.adcRPType.AutoSize = False
        Me.adcRPType.BindingSource = Me.adcRPTypeSource
        Me.adcRPType.CountItem = Me.BindingNavigatorCountItem
        Me.adcRPType.DeleteItem = Nothing
        Me.adcRPType.Dock = System.Windows.Forms.DockStyle.None
        Me.adcRPType.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorMoveFirstItem, Me.BindingNavigatorMovePreviousItem, Me.BindingNavigatorSeparator, Me.BindingNavigatorPositionItem, Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator1, Me.BindingNavigatorMoveNextItem, Me.BindingNavigatorMoveLastItem, Me.BindingNavigatorSeparator2})
        Me.adcRPType.Location = New System.Drawing.Point(0, 188)
        Me.adcRPType.MoveFirstItem = Me.BindingNavigatorMoveFirstItem
        Me.adcRPType.MoveLastItem = Me.BindingNavigatorMoveLastItem
        Me.adcRPType.MoveNextItem = Me.BindingNavigatorMoveNextItem
        Me.adcRPType.MovePreviousItem = Me.BindingNavigatorMovePreviousItem
        Me.adcRPType.Name = "adcRPType"
        Me.adcRPType.PositionItem = Me.BindingNavigatorPositionItem
        Me.adcRPType.Size = New System.Drawing.Size(361, 25)
        Me.adcRPType.TabIndex = 10
        Me.adcRPType.Text = "BindingNavigator1"
        '
        'BindingNavigatorCountItem
        '
        Me.BindingNavigatorCountItem.Name = "BindingNavigatorCountItem"
        Me.BindingNavigatorCountItem.Size = New System.Drawing.Size(35, 22)
        Me.BindingNavigatorCountItem.Text = "of {0}"
        Me.BindingNavigatorCountItem.ToolTipText = "Total number of items"
        '
        'BindingNavigatorMoveFirstItem
        '
        Me.BindingNavigatorMoveFirstItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveFirstItem.Image = CType(resources.GetObject("BindingNavigatorMoveFirstItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMoveFirstItem.Name = "BindingNavigatorMoveFirstItem"
        Me.BindingNavigatorMoveFirstItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveFirstItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorMoveFirstItem.Text = "Move first"
        '
        'BindingNavigatorMovePreviousItem
        '
        Me.BindingNavigatorMovePreviousItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMovePreviousItem.Image = CType(resources.GetObject("BindingNavigatorMovePreviousItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMovePreviousItem.Name = "BindingNavigatorMovePreviousItem"
        Me.BindingNavigatorMovePreviousItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMovePreviousItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorMovePreviousItem.Text = "Move previous"
        '
        'BindingNavigatorSeparator
        '
        Me.BindingNavigatorSeparator.Name = "BindingNavigatorSeparator"
        Me.BindingNavigatorSeparator.Size = New System.Drawing.Size(6, 25)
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
        Me.BindingNavigatorSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'BindingNavigatorMoveNextItem
        '
        Me.BindingNavigatorMoveNextItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveNextItem.Image = CType(resources.GetObject("BindingNavigatorMoveNextItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMoveNextItem.Name = "BindingNavigatorMoveNextItem"
        Me.BindingNavigatorMoveNextItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveNextItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorMoveNextItem.Text = "Move next"
        '
        'BindingNavigatorMoveLastItem
        '
        Me.BindingNavigatorMoveLastItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveLastItem.Image = CType(resources.GetObject("BindingNavigatorMoveLastItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMoveLastItem.Name = "BindingNavigatorMoveLastItem"
        Me.BindingNavigatorMoveLastItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveLastItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorMoveLastItem.Text = "Move last"
        '
        'BindingNavigatorSeparator2
        '
        Me.BindingNavigatorSeparator2.Name = "BindingNavigatorSeparator2"
        Me.BindingNavigatorSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'frmSUseGroup
        '
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdExit
        Me.ClientSize = New System.Drawing.Size(365, 213)
        Me.ControlBox = False
        Me.Controls.Add(Me.adcRPType)
        Me.Controls.Add(Me.Frame3)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.Frame4)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(102, 141)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSUseGroup"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "معرفي گروه منابع مصارف"
        Me.Frame3.ResumeLayout(False)
        Me.Frame3.PerformLayout()
        Me.Frame1.ResumeLayout(False)
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        Me.Frame4.ResumeLayout(False)
        CType(Me.obRPCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.adcRPTypeSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.adcRPType, System.ComponentModel.ISupportInitialize).EndInit()
        Me.adcRPType.ResumeLayout(False)
        Me.adcRPType.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents adcRPTypeSource As System.Windows.Forms.BindingSource
    Friend WithEvents adcRPType As System.Windows.Forms.BindingNavigator
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BindingNavigatorMoveFirstItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMovePreviousItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorPositionItem As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents BindingNavigatorSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorMoveNextItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMoveLastItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents txtRPGroupDsc As System.Windows.Forms.TextBox
#End Region
End Class
End Namespace
