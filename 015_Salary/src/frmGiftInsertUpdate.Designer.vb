<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmGiftInsertUpdate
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
    Public WithEvents cmdDel As System.Windows.Forms.Button
    Public WithEvents cmdExit As System.Windows.Forms.Button
    Public WithEvents cmdSave As System.Windows.Forms.Button
    Public WithEvents cmdDelAll As System.Windows.Forms.Button
    Public WithEvents Frame2 As System.Windows.Forms.GroupBox
    Public WithEvents cmdRetrieve As System.Windows.Forms.Button
    Public WithEvents cbmonth As System.Windows.Forms.ComboBox
    Public WithEvents txtYear As System.Windows.Forms.TextBox
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    'Required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGiftInsertUpdate))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cbmonth = New System.Windows.Forms.ComboBox()
        Me.cmdRetrieve = New System.Windows.Forms.Button()
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me.cmdDel = New System.Windows.Forms.Button()
        Me.cmdExit = New System.Windows.Forms.Button()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.cmdDelAll = New System.Windows.Forms.Button()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ChkGiftStored = New System.Windows.Forms.CheckBox()
        Me.txtYear = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.vsfQ_Gift = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.Frame2.SuspendLayout()
        Me.Frame1.SuspendLayout()
        CType(Me.vsfQ_Gift, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cbmonth
        '
        Me.cbmonth.BackColor = System.Drawing.SystemColors.Window
        Me.cbmonth.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbmonth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbmonth.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cbmonth.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbmonth.Location = New System.Drawing.Point(391, 17)
        Me.cbmonth.Name = "cbmonth"
        Me.cbmonth.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbmonth.Size = New System.Drawing.Size(142, 21)
        Me.cbmonth.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.cbmonth, "تاريخ روز")
        '
        'cmdRetrieve
        '
        Me.cmdRetrieve.BackColor = System.Drawing.SystemColors.Control
        Me.cmdRetrieve.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdRetrieve.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdRetrieve.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdRetrieve.Image = CType(resources.GetObject("cmdRetrieve.Image"), System.Drawing.Image)
        Me.cmdRetrieve.Location = New System.Drawing.Point(20, 14)
        Me.cmdRetrieve.Name = "cmdRetrieve"
        Me.cmdRetrieve.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdRetrieve.Size = New System.Drawing.Size(57, 35)
        Me.cmdRetrieve.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.cmdRetrieve, "بازيابي")
        Me.cmdRetrieve.UseVisualStyleBackColor = False
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.cmdDel)
        Me.Frame2.Controls.Add(Me.cmdExit)
        Me.Frame2.Controls.Add(Me.cmdSave)
        Me.Frame2.Controls.Add(Me.cmdDelAll)
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(4, 284)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(732, 49)
        Me.Frame2.TabIndex = 7
        Me.Frame2.TabStop = False
        '
        'cmdDel
        '
        Me.cmdDel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdDel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDel.Image = CType(resources.GetObject("cmdDel.Image"), System.Drawing.Image)
        Me.cmdDel.Location = New System.Drawing.Point(436, 12)
        Me.cmdDel.Name = "cmdDel"
        Me.cmdDel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDel.Size = New System.Drawing.Size(93, 31)
        Me.cmdDel.TabIndex = 11
        Me.cmdDel.Text = "حذف"
        Me.cmdDel.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.cmdDel.UseVisualStyleBackColor = False
        '
        'cmdExit
        '
        Me.cmdExit.BackColor = System.Drawing.SystemColors.Control
        Me.cmdExit.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdExit.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdExit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdExit.Image = CType(resources.GetObject("cmdExit.Image"), System.Drawing.Image)
        Me.cmdExit.Location = New System.Drawing.Point(8, 12)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdExit.Size = New System.Drawing.Size(90, 31)
        Me.cmdExit.TabIndex = 10
        Me.cmdExit.Text = "خروج"
        Me.cmdExit.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.cmdExit.UseVisualStyleBackColor = False
        '
        'cmdSave
        '
        Me.cmdSave.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSave.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSave.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdSave.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSave.Image = CType(resources.GetObject("cmdSave.Image"), System.Drawing.Image)
        Me.cmdSave.Location = New System.Drawing.Point(630, 12)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSave.Size = New System.Drawing.Size(93, 31)
        Me.cmdSave.TabIndex = 9
        Me.cmdSave.Text = "ثبت"
        Me.cmdSave.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.cmdSave.UseVisualStyleBackColor = False
        '
        'cmdDelAll
        '
        Me.cmdDelAll.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDelAll.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDelAll.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdDelAll.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDelAll.Image = CType(resources.GetObject("cmdDelAll.Image"), System.Drawing.Image)
        Me.cmdDelAll.Location = New System.Drawing.Point(218, 12)
        Me.cmdDelAll.Name = "cmdDelAll"
        Me.cmdDelAll.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmdDelAll.Size = New System.Drawing.Size(93, 31)
        Me.cmdDelAll.TabIndex = 8
        Me.cmdDelAll.Text = "حذف همه"
        Me.cmdDelAll.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.cmdDelAll.UseVisualStyleBackColor = False
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.Label5)
        Me.Frame1.Controls.Add(Me.ChkGiftStored)
        Me.Frame1.Controls.Add(Me.cbmonth)
        Me.Frame1.Controls.Add(Me.cmdRetrieve)
        Me.Frame1.Controls.Add(Me.txtYear)
        Me.Frame1.Controls.Add(Me.Label6)
        Me.Frame1.Controls.Add(Me.Label1)
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(0, 0)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(736, 57)
        Me.Frame1.TabIndex = 0
        Me.Frame1.TabStop = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(219, 20)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(103, 13)
        Me.Label5.TabIndex = 13
        Me.Label5.Text = ": نمایش ذخیره عیدی"
        '
        'ChkGiftStored
        '
        Me.ChkGiftStored.BackColor = System.Drawing.SystemColors.Control
        Me.ChkGiftStored.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkGiftStored.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChkGiftStored.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ChkGiftStored.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkGiftStored.Location = New System.Drawing.Point(190, 15)
        Me.ChkGiftStored.Name = "ChkGiftStored"
        Me.ChkGiftStored.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkGiftStored.Size = New System.Drawing.Size(22, 25)
        Me.ChkGiftStored.TabIndex = 14
        Me.ChkGiftStored.Text = "Check1"
        Me.ChkGiftStored.UseVisualStyleBackColor = False
        '
        'txtYear
        '
        Me.txtYear.AcceptsReturn = True
        Me.txtYear.BackColor = System.Drawing.SystemColors.Window
        Me.txtYear.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtYear.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtYear.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtYear.Location = New System.Drawing.Point(634, 15)
        Me.txtYear.MaxLength = 4
        Me.txtYear.Name = "txtYear"
        Me.txtYear.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtYear.Size = New System.Drawing.Size(57, 23)
        Me.txtYear.TabIndex = 3
        Me.txtYear.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(551, 20)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(33, 17)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = ":ماه "
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(697, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(33, 25)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = ":سال "
        '
        'vsfQ_Gift
        '
        Me.vsfQ_Gift.AllowFiltering = True
        Me.vsfQ_Gift.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.XpThemes
        Me.vsfQ_Gift.ColumnInfo = resources.GetString("vsfQ_Gift.ColumnInfo")
        Me.vsfQ_Gift.Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDKbdMouse
        Me.vsfQ_Gift.ExplorerBar = C1.Win.C1FlexGrid.Classic.ExplorerBarSettings.flexExSortShow
        Me.vsfQ_Gift.ExtendLastCol = True
        Me.vsfQ_Gift.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.vsfQ_Gift.GridColorFixed = System.Drawing.SystemColors.ControlDark
        Me.vsfQ_Gift.Location = New System.Drawing.Point(4, 63)
        Me.vsfQ_Gift.Name = "vsfQ_Gift"
        Me.vsfQ_Gift.NodeClosedPicture = Nothing
        Me.vsfQ_Gift.NodeOpenPicture = Nothing
        Me.vsfQ_Gift.OutlineCol = -1
        Me.vsfQ_Gift.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.vsfQ_Gift.Size = New System.Drawing.Size(732, 227)
        Me.vsfQ_Gift.StyleInfo = resources.GetString("vsfQ_Gift.StyleInfo")
        Me.vsfQ_Gift.TabIndex = 8
        Me.vsfQ_Gift.TreeColor = System.Drawing.Color.DarkGray
        Me.vsfQ_Gift.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2010Silver
        '
        'frmGiftInsertUpdate
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(748, 336)
        Me.Controls.Add(Me.vsfQ_Gift)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.Frame1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmGiftInsertUpdate"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "فرم اصلاح عيدي"
        Me.Frame2.ResumeLayout(False)
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        CType(Me.vsfQ_Gift, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents vsfQ_Gift As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents ChkGiftStored As System.Windows.Forms.CheckBox
#End Region 
End Class
