<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDeltag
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
	Public WithEvents delButton As System.Windows.Forms.Button
	Public WithEvents exitButton As System.Windows.Forms.Button
	Public WithEvents Month_Renamed As System.Windows.Forms.ComboBox
	Public WithEvents Financyear As System.Windows.Forms.TextBox
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents Frame2 As System.Windows.Forms.GroupBox
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDeltag))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.delButton = New System.Windows.Forms.Button()
        Me.exitButton = New System.Windows.Forms.Button()
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me.DataCombo1 = New System.Windows.Forms.ComboBox()
        Me.Month_Renamed = New System.Windows.Forms.ComboBox()
        Me.Financyear = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Frame2.SuspendLayout()
        Me.SuspendLayout()
        '
        'delButton
        '
        Me.delButton.BackColor = System.Drawing.SystemColors.Control
        Me.delButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.delButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.delButton.Image = CType(resources.GetObject("delButton.Image"), System.Drawing.Image)
        Me.delButton.Location = New System.Drawing.Point(88, 76)
        Me.delButton.Name = "delButton"
        Me.delButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.delButton.Size = New System.Drawing.Size(73, 25)
        Me.delButton.TabIndex = 3
        Me.delButton.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.delButton, "حذف")
        Me.delButton.UseVisualStyleBackColor = False
        '
        'exitButton
        '
        Me.exitButton.BackColor = System.Drawing.SystemColors.Control
        Me.exitButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.exitButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.exitButton.Image = CType(resources.GetObject("exitButton.Image"), System.Drawing.Image)
        Me.exitButton.Location = New System.Drawing.Point(7, 77)
        Me.exitButton.Name = "exitButton"
        Me.exitButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.exitButton.Size = New System.Drawing.Size(73, 25)
        Me.exitButton.TabIndex = 4
        Me.exitButton.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.exitButton, "خروج")
        Me.exitButton.UseVisualStyleBackColor = False
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.Color.Transparent
        Me.Frame2.Controls.Add(Me.DataCombo1)
        Me.Frame2.Controls.Add(Me.Month_Renamed)
        Me.Frame2.Controls.Add(Me.Financyear)
        Me.Frame2.Controls.Add(Me.Label3)
        Me.Frame2.Controls.Add(Me.Label2)
        Me.Frame2.Controls.Add(Me.Label1)
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(1, - 4)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Frame2.Size = New System.Drawing.Size(273, 75)
        Me.Frame2.TabIndex = 5
        Me.Frame2.TabStop = False
        '
        'DataCombo1
        '
        Me.DataCombo1.DisplayMember = "InvName"
        Me.DataCombo1.FormattingEnabled = True
        Me.DataCombo1.Location = New System.Drawing.Point(8, 45)
        Me.DataCombo1.Name = "DataCombo1"
        Me.DataCombo1.Size = New System.Drawing.Size(201, 21)
        Me.DataCombo1.TabIndex = 9
        Me.DataCombo1.ValueMember = "InvCode"
        '
        'Month_Renamed
        '
        Me.Month_Renamed.BackColor = System.Drawing.SystemColors.Info
        Me.Month_Renamed.Cursor = System.Windows.Forms.Cursors.Default
        Me.Month_Renamed.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Month_Renamed.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Month_Renamed.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Month_Renamed.Items.AddRange(New Object() {"فروردين", "ارديبهشت", " خرداد", "تير ", "مرداد", "شهريور", "مهر", "آبان", "آذر", "دي", "بهمن", "اسفند"})
        Me.Month_Renamed.Location = New System.Drawing.Point(8, 16)
        Me.Month_Renamed.Name = "Month_Renamed"
        Me.Month_Renamed.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Month_Renamed.Size = New System.Drawing.Size(86, 21)
        Me.Month_Renamed.TabIndex = 1
        '
        'Financyear
        '
        Me.Financyear.AcceptsReturn = True
        Me.Financyear.BackColor = System.Drawing.SystemColors.Menu
        Me.Financyear.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Financyear.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Financyear.Enabled = False
        Me.Financyear.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Financyear.Location = New System.Drawing.Point(168, 16)
        Me.Financyear.MaxLength = 0
        Me.Financyear.Name = "Financyear"
        Me.Financyear.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Financyear.Size = New System.Drawing.Size(41, 21)
        Me.Financyear.TabIndex = 0
        Me.Financyear.TabStop = False
        Me.Financyear.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(100, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label3.Size = New System.Drawing.Size(29, 17)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "ماه:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(216, 45)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label2.Size = New System.Drawing.Size(29, 17)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "انبار:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(212, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label1.Size = New System.Drawing.Size(53, 21)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "سال مالي:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'frmDeltag
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(275, 106)
        Me.Controls.Add(Me.delButton)
        Me.Controls.Add(Me.exitButton)
        Me.Controls.Add(Me.Frame2)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDeltag"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = " حذف تگ"
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
#End Region
    Friend WithEvents DataCombo1 As System.Windows.Forms.ComboBox
End Class
