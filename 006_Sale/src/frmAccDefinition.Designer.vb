<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAccDefinition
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
	Public WithEvents cmdSearchDetail As System.Windows.Forms.Button
	Public WithEvents cmdSearchTotal As System.Windows.Forms.Button
	Public WithEvents _cmdDel_3 As System.Windows.Forms.Button
	Public WithEvents _cmdAdd_3 As System.Windows.Forms.Button
	Public WithEvents _cmdUpdate_3 As System.Windows.Forms.Button
	Public WithEvents _cmdDown_1 As System.Windows.Forms.Button
	Public WithEvents _cmdDown_0 As System.Windows.Forms.Button
	Public WithEvents _cmdUp_1 As System.Windows.Forms.Button
	Public WithEvents _cmdUp_0 As System.Windows.Forms.Button
	Public WithEvents _cmdUpdate_2 As System.Windows.Forms.Button
	Public WithEvents _cmdAdd_2 As System.Windows.Forms.Button
	Public WithEvents _cmdDel_2 As System.Windows.Forms.Button
	Public WithEvents _cmdUpdate_1 As System.Windows.Forms.Button
	Public WithEvents _cmdAdd_1 As System.Windows.Forms.Button
	Public WithEvents _cmdDel_1 As System.Windows.Forms.Button
	Public WithEvents _cmdDel_0 As System.Windows.Forms.Button
	Public WithEvents _cmdAdd_0 As System.Windows.Forms.Button
	Public WithEvents _cmdUpdate_0 As System.Windows.Forms.Button
	Public WithEvents _cmdGrpType_0 As System.Windows.Forms.RadioButton
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	Public WithEvents _cmdSubGroup_0 As System.Windows.Forms.RadioButton
	Public WithEvents Frame2 As System.Windows.Forms.GroupBox
	Public WithEvents _cmdCat_2 As System.Windows.Forms.RadioButton
	Public WithEvents _cmdCat_1 As System.Windows.Forms.RadioButton
	Public WithEvents _cmdCat_0 As System.Windows.Forms.RadioButton
	Public WithEvents Frame3 As System.Windows.Forms.GroupBox
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents Label7 As System.Windows.Forms.Label
	Public WithEvents Label6 As System.Windows.Forms.Label
	Public WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents fgAccTotal As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
    Friend WithEvents fgAccDetails As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAccDefinition))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdSearchDetail = New System.Windows.Forms.Button()
        Me.cmdSearchTotal = New System.Windows.Forms.Button()
        Me._cmdDel_3 = New System.Windows.Forms.Button()
        Me._cmdAdd_3 = New System.Windows.Forms.Button()
        Me._cmdUpdate_3 = New System.Windows.Forms.Button()
        Me._cmdDown_1 = New System.Windows.Forms.Button()
        Me._cmdDown_0 = New System.Windows.Forms.Button()
        Me._cmdUp_1 = New System.Windows.Forms.Button()
        Me._cmdUp_0 = New System.Windows.Forms.Button()
        Me._cmdUpdate_2 = New System.Windows.Forms.Button()
        Me._cmdAdd_2 = New System.Windows.Forms.Button()
        Me._cmdDel_2 = New System.Windows.Forms.Button()
        Me._cmdUpdate_1 = New System.Windows.Forms.Button()
        Me._cmdAdd_1 = New System.Windows.Forms.Button()
        Me._cmdDel_1 = New System.Windows.Forms.Button()
        Me._cmdDel_0 = New System.Windows.Forms.Button()
        Me._cmdAdd_0 = New System.Windows.Forms.Button()
        Me._cmdUpdate_0 = New System.Windows.Forms.Button()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me._cmdGrpType_0 = New System.Windows.Forms.RadioButton()
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me._cmdSubGroup_0 = New System.Windows.Forms.RadioButton()
        Me.Frame3 = New System.Windows.Forms.GroupBox()
        Me._cmdCat_2 = New System.Windows.Forms.RadioButton()
        Me._cmdCat_1 = New System.Windows.Forms.RadioButton()
        Me._cmdCat_0 = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.fgAccTotal = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.fgAccDetails = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.Frame1.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me.Frame3.SuspendLayout()
        CType(Me.fgAccTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fgAccDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdSearchDetail
        '
        Me.cmdSearchDetail.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmdSearchDetail.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSearchDetail.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSearchDetail.Location = New System.Drawing.Point(68, 392)
        Me.cmdSearchDetail.Name = "cmdSearchDetail"
        Me.cmdSearchDetail.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmdSearchDetail.Size = New System.Drawing.Size(21, 17)
        Me.cmdSearchDetail.TabIndex = 32
        Me.cmdSearchDetail.Text = "..."
        Me.cmdSearchDetail.UseVisualStyleBackColor = False
        '
        'cmdSearchTotal
        '
        Me.cmdSearchTotal.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmdSearchTotal.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSearchTotal.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSearchTotal.Location = New System.Drawing.Point(72, 247)
        Me.cmdSearchTotal.Name = "cmdSearchTotal"
        Me.cmdSearchTotal.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmdSearchTotal.Size = New System.Drawing.Size(21, 17)
        Me.cmdSearchTotal.TabIndex = 31
        Me.cmdSearchTotal.Text = "..."
        Me.cmdSearchTotal.UseVisualStyleBackColor = False
        '
        '_cmdDel_3
        '
        Me._cmdDel_3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._cmdDel_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdDel_3.Font = New System.Drawing.Font("Webdings", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me._cmdDel_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdDel_3.Location = New System.Drawing.Point(24, 392)
        Me._cmdDel_3.Name = "_cmdDel_3"
        Me._cmdDel_3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._cmdDel_3.Size = New System.Drawing.Size(21, 17)
        Me._cmdDel_3.TabIndex = 21
        Me._cmdDel_3.Text = "r"
        Me._cmdDel_3.UseVisualStyleBackColor = False
        '
        '_cmdAdd_3
        '
        Me._cmdAdd_3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._cmdAdd_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdAdd_3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmdAdd_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdAdd_3.Location = New System.Drawing.Point(46, 392)
        Me._cmdAdd_3.Name = "_cmdAdd_3"
        Me._cmdAdd_3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._cmdAdd_3.Size = New System.Drawing.Size(21, 17)
        Me._cmdAdd_3.TabIndex = 20
        Me._cmdAdd_3.Text = "+"
        Me._cmdAdd_3.UseVisualStyleBackColor = False
        '
        '_cmdUpdate_3
        '
        Me._cmdUpdate_3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._cmdUpdate_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdUpdate_3.Font = New System.Drawing.Font("Webdings", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me._cmdUpdate_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdUpdate_3.Location = New System.Drawing.Point(3, 392)
        Me._cmdUpdate_3.Name = "_cmdUpdate_3"
        Me._cmdUpdate_3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._cmdUpdate_3.Size = New System.Drawing.Size(21, 17)
        Me._cmdUpdate_3.TabIndex = 22
        Me._cmdUpdate_3.Text = "q"
        Me._cmdUpdate_3.UseVisualStyleBackColor = False
        '
        '_cmdDown_1
        '
        Me._cmdDown_1.BackColor = System.Drawing.SystemColors.Control
        Me._cmdDown_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdDown_1.Enabled = False
        Me._cmdDown_1.Font = New System.Drawing.Font("Wingdings 3", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me._cmdDown_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdDown_1.Location = New System.Drawing.Point(199, 140)
        Me._cmdDown_1.Name = "_cmdDown_1"
        Me._cmdDown_1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._cmdDown_1.Size = New System.Drawing.Size(12, 12)
        Me._cmdDown_1.TabIndex = 11
        Me._cmdDown_1.Text = "q"
        Me._cmdDown_1.UseVisualStyleBackColor = False
        '
        '_cmdDown_0
        '
        Me._cmdDown_0.BackColor = System.Drawing.SystemColors.Control
        Me._cmdDown_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdDown_0.Enabled = False
        Me._cmdDown_0.Font = New System.Drawing.Font("Wingdings 3", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me._cmdDown_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdDown_0.Location = New System.Drawing.Point(413, 140)
        Me._cmdDown_0.Name = "_cmdDown_0"
        Me._cmdDown_0.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._cmdDown_0.Size = New System.Drawing.Size(12, 12)
        Me._cmdDown_0.TabIndex = 5
        Me._cmdDown_0.Text = "q"
        Me._cmdDown_0.UseVisualStyleBackColor = False
        '
        '_cmdUp_1
        '
        Me._cmdUp_1.BackColor = System.Drawing.SystemColors.Control
        Me._cmdUp_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdUp_1.Enabled = False
        Me._cmdUp_1.Font = New System.Drawing.Font("Wingdings 3", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me._cmdUp_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdUp_1.Location = New System.Drawing.Point(200, 6)
        Me._cmdUp_1.Name = "_cmdUp_1"
        Me._cmdUp_1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._cmdUp_1.Size = New System.Drawing.Size(12, 12)
        Me._cmdUp_1.TabIndex = 9
        Me._cmdUp_1.Text = "p"
        Me._cmdUp_1.UseVisualStyleBackColor = False
        '
        '_cmdUp_0
        '
        Me._cmdUp_0.BackColor = System.Drawing.SystemColors.Control
        Me._cmdUp_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdUp_0.Enabled = False
        Me._cmdUp_0.Font = New System.Drawing.Font("Wingdings 3", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me._cmdUp_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdUp_0.Location = New System.Drawing.Point(412, 6)
        Me._cmdUp_0.Name = "_cmdUp_0"
        Me._cmdUp_0.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._cmdUp_0.Size = New System.Drawing.Size(12, 12)
        Me._cmdUp_0.TabIndex = 3
        Me._cmdUp_0.Text = "p"
        Me._cmdUp_0.UseVisualStyleBackColor = False
        '
        '_cmdUpdate_2
        '
        Me._cmdUpdate_2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._cmdUpdate_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdUpdate_2.Font = New System.Drawing.Font("Webdings", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me._cmdUpdate_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdUpdate_2.Location = New System.Drawing.Point(5, 247)
        Me._cmdUpdate_2.Name = "_cmdUpdate_2"
        Me._cmdUpdate_2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._cmdUpdate_2.Size = New System.Drawing.Size(21, 17)
        Me._cmdUpdate_2.TabIndex = 18
        Me._cmdUpdate_2.Text = "q"
        Me._cmdUpdate_2.UseVisualStyleBackColor = False
        '
        '_cmdAdd_2
        '
        Me._cmdAdd_2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._cmdAdd_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdAdd_2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmdAdd_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdAdd_2.Location = New System.Drawing.Point(48, 247)
        Me._cmdAdd_2.Name = "_cmdAdd_2"
        Me._cmdAdd_2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._cmdAdd_2.Size = New System.Drawing.Size(21, 17)
        Me._cmdAdd_2.TabIndex = 16
        Me._cmdAdd_2.Text = "+"
        Me._cmdAdd_2.UseVisualStyleBackColor = False
        '
        '_cmdDel_2
        '
        Me._cmdDel_2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._cmdDel_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdDel_2.Font = New System.Drawing.Font("Webdings", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me._cmdDel_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdDel_2.Location = New System.Drawing.Point(26, 247)
        Me._cmdDel_2.Name = "_cmdDel_2"
        Me._cmdDel_2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._cmdDel_2.Size = New System.Drawing.Size(21, 17)
        Me._cmdDel_2.TabIndex = 17
        Me._cmdDel_2.Text = "r"
        Me._cmdDel_2.UseVisualStyleBackColor = False
        '
        '_cmdUpdate_1
        '
        Me._cmdUpdate_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._cmdUpdate_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdUpdate_1.Font = New System.Drawing.Font("Webdings", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me._cmdUpdate_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdUpdate_1.Location = New System.Drawing.Point(6, 140)
        Me._cmdUpdate_1.Name = "_cmdUpdate_1"
        Me._cmdUpdate_1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._cmdUpdate_1.Size = New System.Drawing.Size(21, 17)
        Me._cmdUpdate_1.TabIndex = 14
        Me._cmdUpdate_1.Text = "q"
        Me._cmdUpdate_1.UseVisualStyleBackColor = False
        '
        '_cmdAdd_1
        '
        Me._cmdAdd_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._cmdAdd_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdAdd_1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmdAdd_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdAdd_1.Location = New System.Drawing.Point(48, 140)
        Me._cmdAdd_1.Name = "_cmdAdd_1"
        Me._cmdAdd_1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._cmdAdd_1.Size = New System.Drawing.Size(21, 17)
        Me._cmdAdd_1.TabIndex = 12
        Me._cmdAdd_1.Text = "+"
        Me._cmdAdd_1.UseVisualStyleBackColor = False
        '
        '_cmdDel_1
        '
        Me._cmdDel_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._cmdDel_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdDel_1.Font = New System.Drawing.Font("Webdings", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me._cmdDel_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdDel_1.Location = New System.Drawing.Point(26, 140)
        Me._cmdDel_1.Name = "_cmdDel_1"
        Me._cmdDel_1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._cmdDel_1.Size = New System.Drawing.Size(21, 17)
        Me._cmdDel_1.TabIndex = 13
        Me._cmdDel_1.Text = "r"
        Me._cmdDel_1.UseVisualStyleBackColor = False
        '
        '_cmdDel_0
        '
        Me._cmdDel_0.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._cmdDel_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdDel_0.Font = New System.Drawing.Font("Webdings", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me._cmdDel_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdDel_0.Location = New System.Drawing.Point(242, 140)
        Me._cmdDel_0.Name = "_cmdDel_0"
        Me._cmdDel_0.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._cmdDel_0.Size = New System.Drawing.Size(21, 17)
        Me._cmdDel_0.TabIndex = 7
        Me._cmdDel_0.Text = "r"
        Me._cmdDel_0.UseVisualStyleBackColor = False
        '
        '_cmdAdd_0
        '
        Me._cmdAdd_0.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._cmdAdd_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdAdd_0.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmdAdd_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdAdd_0.Location = New System.Drawing.Point(262, 140)
        Me._cmdAdd_0.Name = "_cmdAdd_0"
        Me._cmdAdd_0.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._cmdAdd_0.Size = New System.Drawing.Size(21, 17)
        Me._cmdAdd_0.TabIndex = 6
        Me._cmdAdd_0.Text = "+"
        Me._cmdAdd_0.UseVisualStyleBackColor = False
        '
        '_cmdUpdate_0
        '
        Me._cmdUpdate_0.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._cmdUpdate_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdUpdate_0.Font = New System.Drawing.Font("Webdings", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me._cmdUpdate_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdUpdate_0.Location = New System.Drawing.Point(218, 140)
        Me._cmdUpdate_0.Name = "_cmdUpdate_0"
        Me._cmdUpdate_0.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._cmdUpdate_0.Size = New System.Drawing.Size(21, 17)
        Me._cmdUpdate_0.TabIndex = 8
        Me._cmdUpdate_0.Text = "q"
        Me._cmdUpdate_0.UseVisualStyleBackColor = False
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me._cmdGrpType_0)
        Me.Frame1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(216, 16)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Frame1.Size = New System.Drawing.Size(209, 121)
        Me.Frame1.TabIndex = 27
        Me.Frame1.TabStop = False
        '
        '_cmdGrpType_0
        '
        Me._cmdGrpType_0.Appearance = System.Windows.Forms.Appearance.Button
        Me._cmdGrpType_0.BackColor = System.Drawing.SystemColors.Control
        Me._cmdGrpType_0.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me._cmdGrpType_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdGrpType_0.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._cmdGrpType_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdGrpType_0.Location = New System.Drawing.Point(8, 8)
        Me._cmdGrpType_0.Name = "_cmdGrpType_0"
        Me._cmdGrpType_0.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._cmdGrpType_0.Size = New System.Drawing.Size(193, 25)
        Me._cmdGrpType_0.TabIndex = 4
        Me._cmdGrpType_0.TabStop = True
        Me._cmdGrpType_0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me._cmdGrpType_0.UseVisualStyleBackColor = False
        Me._cmdGrpType_0.Visible = False
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me._cmdSubGroup_0)
        Me.Frame2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(6, 16)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Frame2.Size = New System.Drawing.Size(209, 121)
        Me.Frame2.TabIndex = 28
        Me.Frame2.TabStop = False
        '
        '_cmdSubGroup_0
        '
        Me._cmdSubGroup_0.Appearance = System.Windows.Forms.Appearance.Button
        Me._cmdSubGroup_0.BackColor = System.Drawing.SystemColors.Control
        Me._cmdSubGroup_0.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me._cmdSubGroup_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdSubGroup_0.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._cmdSubGroup_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdSubGroup_0.Location = New System.Drawing.Point(9, 8)
        Me._cmdSubGroup_0.Name = "_cmdSubGroup_0"
        Me._cmdSubGroup_0.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._cmdSubGroup_0.Size = New System.Drawing.Size(193, 25)
        Me._cmdSubGroup_0.TabIndex = 10
        Me._cmdSubGroup_0.TabStop = True
        Me._cmdSubGroup_0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me._cmdSubGroup_0.UseVisualStyleBackColor = False
        Me._cmdSubGroup_0.Visible = False
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.SystemColors.Control
        Me.Frame3.Controls.Add(Me._cmdCat_2)
        Me.Frame3.Controls.Add(Me._cmdCat_1)
        Me.Frame3.Controls.Add(Me._cmdCat_0)
        Me.Frame3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.Location = New System.Drawing.Point(428, 16)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Frame3.Size = New System.Drawing.Size(129, 121)
        Me.Frame3.TabIndex = 29
        Me.Frame3.TabStop = False
        '
        '_cmdCat_2
        '
        Me._cmdCat_2.Appearance = System.Windows.Forms.Appearance.Button
        Me._cmdCat_2.BackColor = System.Drawing.SystemColors.Control
        Me._cmdCat_2.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me._cmdCat_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdCat_2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._cmdCat_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdCat_2.Location = New System.Drawing.Point(9, 64)
        Me._cmdCat_2.Name = "_cmdCat_2"
        Me._cmdCat_2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._cmdCat_2.Size = New System.Drawing.Size(113, 25)
        Me._cmdCat_2.TabIndex = 2
        Me._cmdCat_2.TabStop = True
        Me._cmdCat_2.Text = "آماري انتظامي"
        Me._cmdCat_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me._cmdCat_2.UseVisualStyleBackColor = False
        '
        '_cmdCat_1
        '
        Me._cmdCat_1.Appearance = System.Windows.Forms.Appearance.Button
        Me._cmdCat_1.BackColor = System.Drawing.SystemColors.Control
        Me._cmdCat_1.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me._cmdCat_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdCat_1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._cmdCat_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdCat_1.Location = New System.Drawing.Point(9, 38)
        Me._cmdCat_1.Name = "_cmdCat_1"
        Me._cmdCat_1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._cmdCat_1.Size = New System.Drawing.Size(113, 25)
        Me._cmdCat_1.TabIndex = 1
        Me._cmdCat_1.TabStop = True
        Me._cmdCat_1.Text = "سود و زياني"
        Me._cmdCat_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me._cmdCat_1.UseVisualStyleBackColor = False
        '
        '_cmdCat_0
        '
        Me._cmdCat_0.Appearance = System.Windows.Forms.Appearance.Button
        Me._cmdCat_0.BackColor = System.Drawing.SystemColors.Control
        Me._cmdCat_0.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me._cmdCat_0.Checked = True
        Me._cmdCat_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdCat_0.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._cmdCat_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdCat_0.Location = New System.Drawing.Point(8, 12)
        Me._cmdCat_0.Name = "_cmdCat_0"
        Me._cmdCat_0.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._cmdCat_0.Size = New System.Drawing.Size(113, 25)
        Me._cmdCat_0.TabIndex = 0
        Me._cmdCat_0.TabStop = True
        Me._cmdCat_0.Text = "تراز نامه اي"
        Me._cmdCat_0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me._cmdCat_0.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(498, 250)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label1.Size = New System.Drawing.Size(65, 13)
        Me.Label1.TabIndex = 30
        Me.Label1.Text = "حساب معين"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(284, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label5.Size = New System.Drawing.Size(61, 13)
        Me.Label5.TabIndex = 24
        Me.Label5.Text = "گروه حساب"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(510, 140)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label7.Size = New System.Drawing.Size(54, 13)
        Me.Label7.TabIndex = 26
        Me.Label7.Text = "حساب کل"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(78, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label6.Size = New System.Drawing.Size(73, 13)
        Me.Label6.TabIndex = 25
        Me.Label6.Text = "زيرگروه حساب"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(468, 2)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label4.Size = New System.Drawing.Size(64, 13)
        Me.Label4.TabIndex = 23
        Me.Label4.Text = "طبقه حساب"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'fgAccTotal
        '
        Me.fgAccTotal.Cols = 3
        Me.fgAccTotal.ColumnInfo = "3,1,0,0,0,90,Columns:0{Name:""TotalAccCode"";Caption:""کد حساب"";}" & vbTab & "1{Width:331;Name:""TotalAccD" & _
    "esc"";Caption:""شرح حساب"";}" & vbTab & "2{Width:128;Name:""AccNature"";Caption:""ماهيت حساب"";}" & vbTab
        Me.fgAccTotal.GridColorFixed = System.Drawing.SystemColors.ControlDark
        Me.fgAccTotal.Location = New System.Drawing.Point(6, 159)
        Me.fgAccTotal.Name = "fgAccTotal"
        Me.fgAccTotal.NodeClosedPicture = Nothing
        Me.fgAccTotal.NodeOpenPicture = Nothing
        Me.fgAccTotal.OutlineCol = -1
        Me.fgAccTotal.Rows = 1
        Me.fgAccTotal.Size = New System.Drawing.Size(554, 84)
        Me.fgAccTotal.StyleInfo = resources.GetString("fgAccTotal.StyleInfo")
        Me.fgAccTotal.TabIndex = 33
        Me.fgAccTotal.TreeColor = System.Drawing.Color.DarkGray
        '
        'fgAccDetails
        '
        Me.fgAccDetails.Cols = 6
        Me.fgAccDetails.ColumnInfo = resources.GetString("fgAccDetails.ColumnInfo")
        Me.fgAccDetails.GridColorFixed = System.Drawing.SystemColors.ControlDark
        Me.fgAccDetails.Location = New System.Drawing.Point(6, 267)
        Me.fgAccDetails.Name = "fgAccDetails"
        Me.fgAccDetails.NodeClosedPicture = Nothing
        Me.fgAccDetails.NodeOpenPicture = Nothing
        Me.fgAccDetails.OutlineCol = -1
        Me.fgAccDetails.Rows = 1
        Me.fgAccDetails.Size = New System.Drawing.Size(551, 119)
        Me.fgAccDetails.StyleInfo = resources.GetString("fgAccDetails.StyleInfo")
        Me.fgAccDetails.TabIndex = 34
        Me.fgAccDetails.TreeColor = System.Drawing.Color.DarkGray
        '
        'frmAccDefinition
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(561, 412)
        Me.Controls.Add(Me.fgAccDetails)
        Me.Controls.Add(Me.fgAccTotal)
        Me.Controls.Add(Me.cmdSearchDetail)
        Me.Controls.Add(Me.cmdSearchTotal)
        Me.Controls.Add(Me._cmdDel_3)
        Me.Controls.Add(Me._cmdAdd_3)
        Me.Controls.Add(Me._cmdUpdate_3)
        Me.Controls.Add(Me._cmdDown_1)
        Me.Controls.Add(Me._cmdDown_0)
        Me.Controls.Add(Me._cmdUp_1)
        Me.Controls.Add(Me._cmdUp_0)
        Me.Controls.Add(Me._cmdUpdate_2)
        Me.Controls.Add(Me._cmdAdd_2)
        Me.Controls.Add(Me._cmdDel_2)
        Me.Controls.Add(Me._cmdUpdate_1)
        Me.Controls.Add(Me._cmdAdd_1)
        Me.Controls.Add(Me._cmdDel_1)
        Me.Controls.Add(Me._cmdDel_0)
        Me.Controls.Add(Me._cmdAdd_0)
        Me.Controls.Add(Me._cmdUpdate_0)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.Frame3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label4)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Location = New System.Drawing.Point(3, 29)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAccDefinition"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "فرم معرفي حسابها"
        Me.Frame1.ResumeLayout(False)
        Me.Frame2.ResumeLayout(False)
        Me.Frame3.ResumeLayout(False)
        CType(Me.fgAccTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fgAccDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region 
End Class
