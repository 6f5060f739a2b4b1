<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmConvertFinance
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
    Public WithEvents tmrAlarm As System.Windows.Forms.Timer
    Public WithEvents TxtInv As System.Windows.Forms.TextBox
    Public WithEvents TxtFinancyear As System.Windows.Forms.TextBox
    Public WithEvents _SkinlblAlarm_1 As System.Windows.Forms.Label
    Public WithEvents _SkinlblAlarm_0 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents shpAlarm As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents framBase As System.Windows.Forms.GroupBox
    Public WithEvents _cmdAction_2 As System.Windows.Forms.Button
    Public WithEvents _cmdAction_1 As System.Windows.Forms.Button
    Public WithEvents _cmdAction_0 As System.Windows.Forms.Button
    Public WithEvents framAction As System.Windows.Forms.GroupBox
    Public WithEvents SkinlblAlarm As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents cmdAction As Microsoft.VisualBasic.Compatibility.VB6.ButtonArray
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmConvertFinance))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me._cmdAction_2 = New System.Windows.Forms.Button()
        Me._cmdAction_1 = New System.Windows.Forms.Button()
        Me._cmdAction_0 = New System.Windows.Forms.Button()
        Me.framBase = New System.Windows.Forms.GroupBox()
        Me.cmbObject = New System.Windows.Forms.ComboBox()
        Me.TxtInv = New System.Windows.Forms.TextBox()
        Me.TxtFinancyear = New System.Windows.Forms.TextBox()
        Me._SkinlblAlarm_1 = New System.Windows.Forms.Label()
        Me._SkinlblAlarm_0 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.shpAlarm = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.tmrAlarm = New System.Windows.Forms.Timer(Me.components)
        Me.framAction = New System.Windows.Forms.GroupBox()
        Me.TreeView1 = New System.Windows.Forms.TreeView()
        Me.SkinlblAlarm = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.cmdAction = New Microsoft.VisualBasic.Compatibility.VB6.ButtonArray(Me.components)
        Me.framBase.SuspendLayout()
        Me.framAction.SuspendLayout()
        CType(Me.SkinlblAlarm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdAction, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        '_cmdAction_2
        '
        Me._cmdAction_2.BackColor = System.Drawing.SystemColors.Control
        Me._cmdAction_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdAction_2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._cmdAction_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdAction_2.Image = CType(resources.GetObject("_cmdAction_2.Image"), System.Drawing.Image)
        Me.cmdAction.SetIndex(Me._cmdAction_2, CType(2, Short))
        Me._cmdAction_2.Location = New System.Drawing.Point(6, 10)
        Me._cmdAction_2.Name = "_cmdAction_2"
        Me._cmdAction_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdAction_2.Size = New System.Drawing.Size(112, 33)
        Me._cmdAction_2.TabIndex = 5
        Me._cmdAction_2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me._cmdAction_2, "خــــروج")
        Me._cmdAction_2.UseVisualStyleBackColor = False
        '
        '_cmdAction_1
        '
        Me._cmdAction_1.BackColor = System.Drawing.SystemColors.Control
        Me._cmdAction_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdAction_1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._cmdAction_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdAction_1.Image = CType(resources.GetObject("_cmdAction_1.Image"), System.Drawing.Image)
        Me.cmdAction.SetIndex(Me._cmdAction_1, CType(1, Short))
        Me._cmdAction_1.Location = New System.Drawing.Point(119, 10)
        Me._cmdAction_1.Name = "_cmdAction_1"
        Me._cmdAction_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdAction_1.Size = New System.Drawing.Size(115, 33)
        Me._cmdAction_1.TabIndex = 4
        Me._cmdAction_1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me._cmdAction_1, "حذف سند پايان دوره")
        Me._cmdAction_1.UseVisualStyleBackColor = False
        '
        '_cmdAction_0
        '
        Me._cmdAction_0.BackColor = System.Drawing.SystemColors.Control
        Me._cmdAction_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdAction_0.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._cmdAction_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdAction_0.Image = CType(resources.GetObject("_cmdAction_0.Image"), System.Drawing.Image)
        Me.cmdAction.SetIndex(Me._cmdAction_0, CType(0, Short))
        Me._cmdAction_0.Location = New System.Drawing.Point(238, 10)
        Me._cmdAction_0.Name = "_cmdAction_0"
        Me._cmdAction_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdAction_0.Size = New System.Drawing.Size(110, 33)
        Me._cmdAction_0.TabIndex = 3
        Me._cmdAction_0.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me._cmdAction_0, "ثبت سند پايان دوره")
        Me._cmdAction_0.UseVisualStyleBackColor = False
        '
        'framBase
        '
        Me.framBase.BackColor = System.Drawing.SystemColors.Control
        Me.framBase.Controls.Add(Me.cmbObject)
        Me.framBase.Controls.Add(Me.TxtInv)
        Me.framBase.Controls.Add(Me.TxtFinancyear)
        Me.framBase.Controls.Add(Me._SkinlblAlarm_1)
        Me.framBase.Controls.Add(Me._SkinlblAlarm_0)
        Me.framBase.Controls.Add(Me.Label1)
        Me.framBase.Controls.Add(Me.shpAlarm)
        Me.framBase.Controls.Add(Me.Label2)
        Me.framBase.ForeColor = System.Drawing.SystemColors.ControlText
        Me.framBase.Location = New System.Drawing.Point(1, 0)
        Me.framBase.Name = "framBase"
        Me.framBase.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.framBase.Size = New System.Drawing.Size(353, 89)
        Me.framBase.TabIndex = 6
        Me.framBase.TabStop = False
        '
        'cmbObject
        '
        Me.cmbObject.DisplayMember = "InvName"
        Me.cmbObject.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmbObject.FormattingEnabled = True
        Me.cmbObject.Location = New System.Drawing.Point(11, 56)
        Me.cmbObject.Name = "cmbObject"
        Me.cmbObject.Size = New System.Drawing.Size(216, 21)
        Me.cmbObject.TabIndex = 13
        Me.cmbObject.ValueMember = "InvCode"
        '
        'TxtInv
        '
        Me.TxtInv.AcceptsReturn = True
        Me.TxtInv.BackColor = System.Drawing.SystemColors.Window
        Me.TxtInv.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtInv.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtInv.Enabled = False
        Me.TxtInv.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TxtInv.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtInv.Location = New System.Drawing.Point(233, 56)
        Me.TxtInv.MaxLength = 0
        Me.TxtInv.Name = "TxtInv"
        Me.TxtInv.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TxtInv.Size = New System.Drawing.Size(57, 22)
        Me.TxtInv.TabIndex = 1
        Me.TxtInv.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtFinancyear
        '
        Me.TxtFinancyear.AcceptsReturn = True
        Me.TxtFinancyear.BackColor = System.Drawing.SystemColors.Control
        Me.TxtFinancyear.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtFinancyear.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtFinancyear.Enabled = False
        Me.TxtFinancyear.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TxtFinancyear.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtFinancyear.Location = New System.Drawing.Point(186, 16)
        Me.TxtFinancyear.MaxLength = 0
        Me.TxtFinancyear.Name = "TxtFinancyear"
        Me.TxtFinancyear.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TxtFinancyear.Size = New System.Drawing.Size(63, 22)
        Me.TxtFinancyear.TabIndex = 0
        Me.TxtFinancyear.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_SkinlblAlarm_1
        '
        Me._SkinlblAlarm_1.BackColor = System.Drawing.SystemColors.Control
        Me._SkinlblAlarm_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._SkinlblAlarm_1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._SkinlblAlarm_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SkinlblAlarm.SetIndex(Me._SkinlblAlarm_1, CType(1, Short))
        Me._SkinlblAlarm_1.Location = New System.Drawing.Point(98, 35)
        Me._SkinlblAlarm_1.Name = "_SkinlblAlarm_1"
        Me._SkinlblAlarm_1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._SkinlblAlarm_1.Size = New System.Drawing.Size(82, 17)
        Me._SkinlblAlarm_1.TabIndex = 11
        Me._SkinlblAlarm_1.Text = "شماره تحويل:"
        '
        '_SkinlblAlarm_0
        '
        Me._SkinlblAlarm_0.BackColor = System.Drawing.SystemColors.Control
        Me._SkinlblAlarm_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._SkinlblAlarm_0.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._SkinlblAlarm_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SkinlblAlarm.SetIndex(Me._SkinlblAlarm_0, CType(0, Short))
        Me._SkinlblAlarm_0.Location = New System.Drawing.Point(95, 11)
        Me._SkinlblAlarm_0.Name = "_SkinlblAlarm_0"
        Me._SkinlblAlarm_0.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._SkinlblAlarm_0.Size = New System.Drawing.Size(82, 17)
        Me._SkinlblAlarm_0.TabIndex = 10
        Me._SkinlblAlarm_0.Text = "شماره رسيد:"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(255, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label1.Size = New System.Drawing.Size(95, 21)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "سال مالى جارى:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'shpAlarm
        '
        Me.shpAlarm.BackColor = System.Drawing.Color.Red
        Me.shpAlarm.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.shpAlarm.ForeColor = System.Drawing.Color.Black
        Me.shpAlarm.Location = New System.Drawing.Point(8, 16)
        Me.shpAlarm.Name = "shpAlarm"
        Me.shpAlarm.Size = New System.Drawing.Size(17, 17)
        Me.shpAlarm.TabIndex = 12
        Me.shpAlarm.Text = "shpAlarm"
        Me.shpAlarm.Visible = False
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(296, 56)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(47, 17)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = ": انبار"
        '
        'tmrAlarm
        '
        Me.tmrAlarm.Interval = 1000
        '
        'framAction
        '
        Me.framAction.BackColor = System.Drawing.SystemColors.Control
        Me.framAction.Controls.Add(Me.TreeView1)
        Me.framAction.Controls.Add(Me._cmdAction_2)
        Me.framAction.Controls.Add(Me._cmdAction_1)
        Me.framAction.Controls.Add(Me._cmdAction_0)
        Me.framAction.ForeColor = System.Drawing.SystemColors.ControlText
        Me.framAction.Location = New System.Drawing.Point(1, 88)
        Me.framAction.Name = "framAction"
        Me.framAction.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.framAction.Size = New System.Drawing.Size(353, 47)
        Me.framAction.TabIndex = 7
        Me.framAction.TabStop = False
        '
        'TreeView1
        '
        Me.TreeView1.Location = New System.Drawing.Point(290, 74)
        Me.TreeView1.Name = "TreeView1"
        Me.TreeView1.Size = New System.Drawing.Size(121, 49)
        Me.TreeView1.TabIndex = 6
        '
        'SkinlblAlarm
        '
        '
        'cmdAction
        '
        '
        'frmConvertFinance
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(356, 136)
        Me.Controls.Add(Me.framBase)
        Me.Controls.Add(Me.framAction)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Location = New System.Drawing.Point(242, 233)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmConvertFinance"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "انتقال موجودى از سال مالى جارى به سال آينده"
        Me.framBase.ResumeLayout(False)
        Me.framBase.PerformLayout()
        Me.framAction.ResumeLayout(False)
        CType(Me.SkinlblAlarm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdAction, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

	End Sub
    Friend WithEvents cmbObject As System.Windows.Forms.ComboBox
    Friend WithEvents TreeView1 As System.Windows.Forms.TreeView
#End Region
End Class
