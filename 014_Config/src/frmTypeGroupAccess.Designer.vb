<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmTypeGroupAccess
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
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
    Public WithEvents CmdSave As System.Windows.Forms.Button
    Public WithEvents CmdExit As System.Windows.Forms.Button
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTypeGroupAccess))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.CmdSave = New System.Windows.Forms.Button()
        Me.CmdExit = New System.Windows.Forms.Button()
        Me.flxTypeAccessGroup = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.optNo = New System.Windows.Forms.RadioButton()
        Me.cmbType = New System.Windows.Forms.ComboBox()
        Me.txtType = New System.Windows.Forms.TextBox()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.optYes = New System.Windows.Forms.RadioButton()
        Me.optBoth = New System.Windows.Forms.RadioButton()
        Me.CmdRet = New System.Windows.Forms.Button()
        Me.cmbMode = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        CType(Me.flxTypeAccessGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame1.SuspendLayout()
        Me.SuspendLayout()
        '
        'CmdSave
        '
        Me.CmdSave.BackColor = System.Drawing.SystemColors.Control
        Me.CmdSave.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdSave.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CmdSave.Enabled = False
        Me.CmdSave.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CmdSave.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdSave.Image = CType(resources.GetObject("CmdSave.Image"), System.Drawing.Image)
        Me.CmdSave.Location = New System.Drawing.Point(106, 421)
        Me.CmdSave.Name = "CmdSave"
        Me.CmdSave.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CmdSave.Size = New System.Drawing.Size(88, 33)
        Me.CmdSave.TabIndex = 1
        Me.CmdSave.Tag = "4"
        Me.CmdSave.Text = "ثبت"
        Me.CmdSave.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.CmdSave.UseVisualStyleBackColor = False
        '
        'CmdExit
        '
        Me.CmdExit.BackColor = System.Drawing.SystemColors.Control
        Me.CmdExit.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdExit.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CmdExit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdExit.Image = CType(resources.GetObject("CmdExit.Image"), System.Drawing.Image)
        Me.CmdExit.Location = New System.Drawing.Point(12, 421)
        Me.CmdExit.Name = "CmdExit"
        Me.CmdExit.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CmdExit.Size = New System.Drawing.Size(88, 33)
        Me.CmdExit.TabIndex = 0
        Me.CmdExit.Tag = "4"
        Me.CmdExit.Text = "خروج"
        Me.CmdExit.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.CmdExit.UseVisualStyleBackColor = False
        '
        'flxTypeAccessGroup
        '
        Me.flxTypeAccessGroup.AutoSearch = C1.Win.C1FlexGrid.AutoSearchEnum.FromTop
        Me.flxTypeAccessGroup.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.XpThemes
        Me.flxTypeAccessGroup.Cols = 6
        Me.flxTypeAccessGroup.ColumnInfo = resources.GetString("flxTypeAccessGroup.ColumnInfo")
        Me.flxTypeAccessGroup.Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDKbdMouse
        Me.flxTypeAccessGroup.ExplorerBar = C1.Win.C1FlexGrid.Classic.ExplorerBarSettings.flexExSortShow
        Me.flxTypeAccessGroup.ExtendLastCol = True
        Me.flxTypeAccessGroup.FixedCols = 0
        Me.flxTypeAccessGroup.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.flxTypeAccessGroup.GridColorFixed = System.Drawing.SystemColors.ControlDark
        Me.flxTypeAccessGroup.Location = New System.Drawing.Point(12, 63)
        Me.flxTypeAccessGroup.Name = "flxTypeAccessGroup"
        Me.flxTypeAccessGroup.NodeClosedPicture = Nothing
        Me.flxTypeAccessGroup.NodeOpenPicture = Nothing
        Me.flxTypeAccessGroup.OutlineCol = -1
        Me.flxTypeAccessGroup.Rows = 2
        Me.flxTypeAccessGroup.Size = New System.Drawing.Size(696, 352)
        Me.flxTypeAccessGroup.StyleInfo = resources.GetString("flxTypeAccessGroup.StyleInfo")
        Me.flxTypeAccessGroup.TabIndex = 5
        Me.flxTypeAccessGroup.TreeColor = System.Drawing.Color.DarkGray
        Me.flxTypeAccessGroup.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2007Silver
        '
        'optNo
        '
        Me.optNo.BackColor = System.Drawing.SystemColors.Control
        Me.optNo.Cursor = System.Windows.Forms.Cursors.Default
        Me.optNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.optNo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optNo.Location = New System.Drawing.Point(6, 19)
        Me.optNo.Name = "optNo"
        Me.optNo.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.optNo.Size = New System.Drawing.Size(97, 19)
        Me.optNo.TabIndex = 13
        Me.optNo.TabStop = True
        Me.optNo.Text = "دسترسي ندارد"
        Me.optNo.UseVisualStyleBackColor = False
        '
        'cmbType
        '
        Me.cmbType.DisplayMember = "TypeDsc"
        Me.cmbType.FormattingEnabled = True
        Me.cmbType.Location = New System.Drawing.Point(412, 36)
        Me.cmbType.Name = "cmbType"
        Me.cmbType.Size = New System.Drawing.Size(210, 21)
        Me.cmbType.TabIndex = 22
        Me.cmbType.ValueMember = "Typeno"
        '
        'txtType
        '
        Me.txtType.AcceptsReturn = True
        Me.txtType.BackColor = System.Drawing.SystemColors.Window
        Me.txtType.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtType.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtType.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtType.Location = New System.Drawing.Point(628, 36)
        Me.txtType.MaxLength = 0
        Me.txtType.Name = "txtType"
        Me.txtType.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtType.Size = New System.Drawing.Size(49, 21)
        Me.txtType.TabIndex = 19
        Me.txtType.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.optNo)
        Me.Frame1.Controls.Add(Me.optYes)
        Me.Frame1.Controls.Add(Me.optBoth)
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(100, 6)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Frame1.Size = New System.Drawing.Size(305, 49)
        Me.Frame1.TabIndex = 20
        Me.Frame1.TabStop = False
        '
        'optYes
        '
        Me.optYes.BackColor = System.Drawing.SystemColors.Control
        Me.optYes.Cursor = System.Windows.Forms.Cursors.Default
        Me.optYes.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.optYes.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optYes.Location = New System.Drawing.Point(109, 19)
        Me.optYes.Name = "optYes"
        Me.optYes.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.optYes.Size = New System.Drawing.Size(108, 19)
        Me.optYes.TabIndex = 12
        Me.optYes.TabStop = True
        Me.optYes.Text = "دسترسي دارد"
        Me.optYes.UseVisualStyleBackColor = False
        '
        'optBoth
        '
        Me.optBoth.BackColor = System.Drawing.SystemColors.Control
        Me.optBoth.Checked = True
        Me.optBoth.Cursor = System.Windows.Forms.Cursors.Default
        Me.optBoth.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.optBoth.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optBoth.Location = New System.Drawing.Point(223, 19)
        Me.optBoth.Name = "optBoth"
        Me.optBoth.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.optBoth.Size = New System.Drawing.Size(74, 18)
        Me.optBoth.TabIndex = 11
        Me.optBoth.TabStop = True
        Me.optBoth.Text = "هردو"
        Me.optBoth.UseVisualStyleBackColor = False
        '
        'CmdRet
        '
        Me.CmdRet.BackColor = System.Drawing.SystemColors.Control
        Me.CmdRet.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdRet.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CmdRet.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdRet.Image = CType(resources.GetObject("CmdRet.Image"), System.Drawing.Image)
        Me.CmdRet.Location = New System.Drawing.Point(12, 13)
        Me.CmdRet.Name = "CmdRet"
        Me.CmdRet.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CmdRet.Size = New System.Drawing.Size(84, 41)
        Me.CmdRet.TabIndex = 18
        Me.CmdRet.Text = "بازيابي"
        Me.CmdRet.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.CmdRet.UseVisualStyleBackColor = False
        '
        'cmbMode
        '
        Me.cmbMode.BackColor = System.Drawing.SystemColors.Window
        Me.cmbMode.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmbMode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbMode.Items.AddRange(New Object() {"مبنا", "رسيد", "تحويل", "فاكتور"})
        Me.cmbMode.Location = New System.Drawing.Point(412, 12)
        Me.cmbMode.Name = "cmbMode"
        Me.cmbMode.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmbMode.Size = New System.Drawing.Size(265, 21)
        Me.cmbMode.TabIndex = 17
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(684, 36)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label2.Size = New System.Drawing.Size(22, 13)
        Me.Label2.TabIndex = 21
        Me.Label2.Text = "نوع"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(684, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label1.Size = New System.Drawing.Size(27, 13)
        Me.Label1.TabIndex = 16
        Me.Label1.Text = "منبع"
        '
        'frmTypeGroupAccess
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(716, 459)
        Me.Controls.Add(Me.cmbType)
        Me.Controls.Add(Me.txtType)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.CmdRet)
        Me.Controls.Add(Me.cmbMode)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.flxTypeAccessGroup)
        Me.Controls.Add(Me.CmdSave)
        Me.Controls.Add(Me.CmdExit)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Location = New System.Drawing.Point(3, 29)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmTypeGroupAccess"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "دسترسي به گروهها"
        CType(Me.flxTypeAccessGroup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents flxTypeAccessGroup As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
    Public WithEvents optNo As System.Windows.Forms.RadioButton
    Friend WithEvents cmbType As System.Windows.Forms.ComboBox
    Public WithEvents txtType As System.Windows.Forms.TextBox
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents optYes As System.Windows.Forms.RadioButton
    Public WithEvents optBoth As System.Windows.Forms.RadioButton
    Public WithEvents CmdRet As System.Windows.Forms.Button
    Public WithEvents cmbMode As System.Windows.Forms.ComboBox
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
End Class
