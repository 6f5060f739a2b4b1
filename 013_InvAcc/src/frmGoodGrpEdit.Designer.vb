<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGoodGrpEdit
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
    Public WithEvents GName As System.Windows.Forms.TextBox
    Public WithEvents GCode As System.Windows.Forms.TextBox
    Public WithEvents txtParent As System.Windows.Forms.TextBox
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents cmdCancel As System.Windows.Forms.Button
    Public WithEvents cmdOk As System.Windows.Forms.Button
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGoodGrpEdit))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdOk = New System.Windows.Forms.Button()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.ChkAState = New System.Windows.Forms.CheckBox()
        Me.txtLogo = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.DetailDesc = New System.Windows.Forms.TextBox()
        Me.Capacity = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.GName = New System.Windows.Forms.TextBox()
        Me.GCode = New System.Windows.Forms.TextBox()
        Me.txtParent = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.ChkHodling = New System.Windows.Forms.CheckBox()
        Me.Frame1.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel.Image = CType(resources.GetObject("cmdCancel.Image"), System.Drawing.Image)
        Me.cmdCancel.Location = New System.Drawing.Point(10, 201)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCancel.Size = New System.Drawing.Size(54, 38)
        Me.cmdCancel.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.cmdCancel, "انصراف")
        Me.cmdCancel.UseVisualStyleBackColor = False
        '
        'cmdOk
        '
        Me.cmdOk.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOk.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOk.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdOk.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOk.Image = CType(resources.GetObject("cmdOk.Image"), System.Drawing.Image)
        Me.cmdOk.Location = New System.Drawing.Point(70, 201)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOk.Size = New System.Drawing.Size(54, 38)
        Me.cmdOk.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.cmdOk, "تاييد")
        Me.cmdOk.UseVisualStyleBackColor = False
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.Color.Transparent
        Me.Frame1.Controls.Add(Me.ChkHodling)
        Me.Frame1.Controls.Add(Me.Label7)
        Me.Frame1.Controls.Add(Me.Label6)
        Me.Frame1.Controls.Add(Me.ChkAState)
        Me.Frame1.Controls.Add(Me.txtLogo)
        Me.Frame1.Controls.Add(Me.Label5)
        Me.Frame1.Controls.Add(Me.DetailDesc)
        Me.Frame1.Controls.Add(Me.Capacity)
        Me.Frame1.Controls.Add(Me.Label4)
        Me.Frame1.Controls.Add(Me.GName)
        Me.Frame1.Controls.Add(Me.GCode)
        Me.Frame1.Controls.Add(Me.txtParent)
        Me.Frame1.Controls.Add(Me.Label1)
        Me.Frame1.Controls.Add(Me.Label2)
        Me.Frame1.Controls.Add(Me.Label3)
        Me.Frame1.ForeColor = System.Drawing.SystemColors.Control
        Me.Frame1.Location = New System.Drawing.Point(6, 0)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Frame1.Size = New System.Drawing.Size(343, 195)
        Me.Frame1.TabIndex = 2
        Me.Frame1.TabStop = False
        '
        'ChkAState
        '
        Me.ChkAState.AutoSize = True
        Me.ChkAState.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ChkAState.Location = New System.Drawing.Point(187, 115)
        Me.ChkAState.Name = "ChkAState"
        Me.ChkAState.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkAState.Size = New System.Drawing.Size(55, 17)
        Me.ChkAState.TabIndex = 15
        Me.ChkAState.Text = "امانی "
        Me.ChkAState.UseVisualStyleBackColor = True
        '
        'txtLogo
        '
        Me.txtLogo.AcceptsReturn = True
        Me.txtLogo.BackColor = System.Drawing.SystemColors.Window
        Me.txtLogo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtLogo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtLogo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtLogo.Location = New System.Drawing.Point(172, 86)
        Me.txtLogo.MaxLength = 6
        Me.txtLogo.Name = "txtLogo"
        Me.txtLogo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtLogo.Size = New System.Drawing.Size(70, 21)
        Me.txtLogo.TabIndex = 12
        Me.txtLogo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(243, 89)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(88, 13)
        Me.Label5.TabIndex = 13
        Me.Label5.Text = ": علامت اختصاری"
        '
        'DetailDesc
        '
        Me.DetailDesc.AcceptsReturn = True
        Me.DetailDesc.BackColor = System.Drawing.SystemColors.Window
        Me.DetailDesc.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DetailDesc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.DetailDesc.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DetailDesc.Location = New System.Drawing.Point(6, 60)
        Me.DetailDesc.MaxLength = 100
        Me.DetailDesc.Name = "DetailDesc"
        Me.DetailDesc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DetailDesc.Size = New System.Drawing.Size(161, 21)
        Me.DetailDesc.TabIndex = 11
        Me.DetailDesc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Capacity
        '
        Me.Capacity.AcceptsReturn = True
        Me.Capacity.BackColor = System.Drawing.SystemColors.Window
        Me.Capacity.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Capacity.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Capacity.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Capacity.Location = New System.Drawing.Point(173, 60)
        Me.Capacity.MaxLength = 10
        Me.Capacity.Name = "Capacity"
        Me.Capacity.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Capacity.Size = New System.Drawing.Size(68, 21)
        Me.Capacity.TabIndex = 10
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(242, 63)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(55, 13)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = ":کد تفصیل"
        '
        'GName
        '
        Me.GName.AcceptsReturn = True
        Me.GName.BackColor = System.Drawing.SystemColors.Window
        Me.GName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.GName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.GName.ForeColor = System.Drawing.SystemColors.WindowText
        Me.GName.Location = New System.Drawing.Point(6, 36)
        Me.GName.MaxLength = 100
        Me.GName.Name = "GName"
        Me.GName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GName.Size = New System.Drawing.Size(235, 21)
        Me.GName.TabIndex = 5
        Me.GName.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GCode
        '
        Me.GCode.AcceptsReturn = True
        Me.GCode.BackColor = System.Drawing.SystemColors.Window
        Me.GCode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.GCode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.GCode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.GCode.Location = New System.Drawing.Point(172, 13)
        Me.GCode.MaxLength = 10
        Me.GCode.Name = "GCode"
        Me.GCode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GCode.Size = New System.Drawing.Size(68, 21)
        Me.GCode.TabIndex = 4
        '
        'txtParent
        '
        Me.txtParent.AcceptsReturn = True
        Me.txtParent.BackColor = System.Drawing.SystemColors.Menu
        Me.txtParent.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtParent.Enabled = False
        Me.txtParent.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtParent.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtParent.Location = New System.Drawing.Point(6, 166)
        Me.txtParent.MaxLength = 100
        Me.txtParent.Name = "txtParent"
        Me.txtParent.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtParent.Size = New System.Drawing.Size(235, 21)
        Me.txtParent.TabIndex = 3
        Me.txtParent.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(242, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(28, 13)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = ":  كد"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(242, 39)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(37, 13)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = ": شرح"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(242, 169)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(72, 13)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = " : گروه مافوق "
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(243, 115)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(40, 13)
        Me.Label6.TabIndex = 16
        Me.Label6.Text = ": امانی"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(242, 142)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(85, 13)
        Me.Label7.TabIndex = 17
        Me.Label7.Text = ": خاص(هولدینگ)"
        '
        'ChkHodling
        '
        Me.ChkHodling.AutoSize = True
        Me.ChkHodling.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ChkHodling.Location = New System.Drawing.Point(187, 138)
        Me.ChkHodling.Name = "ChkHodling"
        Me.ChkHodling.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkHodling.Size = New System.Drawing.Size(55, 17)
        Me.ChkHodling.TabIndex = 18
        Me.ChkHodling.Text = "امانی "
        Me.ChkHodling.UseVisualStyleBackColor = True
        '
        'frmGoodGrpEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(361, 243)
        Me.ControlBox = False
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOk)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(170, 208)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmGoodGrpEdit"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = " اطلاعات گروها"
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents Capacity As System.Windows.Forms.TextBox
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents DetailDesc As System.Windows.Forms.TextBox
    Public WithEvents txtLogo As System.Windows.Forms.TextBox
    Public WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ChkAState As System.Windows.Forms.CheckBox
    Friend WithEvents ChkHodling As System.Windows.Forms.CheckBox
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
#End Region
End Class
