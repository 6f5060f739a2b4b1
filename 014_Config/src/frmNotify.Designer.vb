<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNotify
    Inherits DevExpress.XtraEditors.XtraForm

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents CmdSave As System.Windows.Forms.Button
    Public WithEvents CmdExit As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmNotify))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.CmdSave = New System.Windows.Forms.Button()
        Me.CmdExit = New System.Windows.Forms.Button()
        Me.flxNotify = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.cmbSys = New System.Windows.Forms.ComboBox()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.TxtTdate = New System.Windows.Forms.MaskedTextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TxtFdate = New System.Windows.Forms.MaskedTextBox()
        Me._Label1_1 = New System.Windows.Forms.Label()
        Me.CmdRet = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtSys = New System.Windows.Forms.TextBox()
        Me.CmdNew = New System.Windows.Forms.Button()
        Me.CmdDel = New System.Windows.Forms.Button()
        CType(Me.flxNotify, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame1.SuspendLayout()
        Me.SuspendLayout()
        '
        'CmdSave
        '
        Me.CmdSave.BackColor = System.Drawing.SystemColors.Control
        Me.CmdSave.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdSave.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CmdSave.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CmdSave.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdSave.Image = CType(resources.GetObject("CmdSave.Image"), System.Drawing.Image)
        Me.CmdSave.Location = New System.Drawing.Point(106, 421)
        Me.CmdSave.Name = "CmdSave"
        Me.CmdSave.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CmdSave.Size = New System.Drawing.Size(88, 33)
        Me.CmdSave.TabIndex = 5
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
        Me.CmdExit.TabIndex = 8
        Me.CmdExit.Tag = "4"
        Me.CmdExit.Text = "خروج"
        Me.CmdExit.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.CmdExit.UseVisualStyleBackColor = False
        '
        'flxNotify
        '
        Me.flxNotify.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.XpThemes
        Me.flxNotify.Cols = 7
        Me.flxNotify.ColumnInfo = resources.GetString("flxNotify.ColumnInfo")
        Me.flxNotify.Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDKbdMouse
        Me.flxNotify.ExplorerBar = C1.Win.C1FlexGrid.Classic.ExplorerBarSettings.flexExSortShow
        Me.flxNotify.ExtendLastCol = True
        Me.flxNotify.FixedCols = 0
        Me.flxNotify.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.flxNotify.GridColorFixed = System.Drawing.SystemColors.ControlDark
        Me.flxNotify.Location = New System.Drawing.Point(12, 63)
        Me.flxNotify.Name = "flxNotify"
        Me.flxNotify.NodeClosedPicture = Nothing
        Me.flxNotify.NodeOpenPicture = Nothing
        Me.flxNotify.OutlineCol = -1
        Me.flxNotify.Rows = 2
        Me.flxNotify.Size = New System.Drawing.Size(696, 352)
        Me.flxNotify.StyleInfo = resources.GetString("flxNotify.StyleInfo")
        Me.flxNotify.TabIndex = 4
        Me.flxNotify.TreeColor = System.Drawing.Color.DarkGray
        Me.flxNotify.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2007Silver
        '
        'cmbSys
        '
        Me.cmbSys.DisplayMember = "SysDesc"
        Me.cmbSys.FormattingEnabled = True
        Me.cmbSys.Location = New System.Drawing.Point(412, 22)
        Me.cmbSys.Name = "cmbSys"
        Me.cmbSys.Size = New System.Drawing.Size(210, 21)
        Me.cmbSys.TabIndex = 1
        Me.cmbSys.ValueMember = "SysCode"
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.TxtTdate)
        Me.Frame1.Controls.Add(Me.Label1)
        Me.Frame1.Controls.Add(Me.TxtFdate)
        Me.Frame1.Controls.Add(Me._Label1_1)
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(100, 6)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Frame1.Size = New System.Drawing.Size(305, 49)
        Me.Frame1.TabIndex = 2
        Me.Frame1.TabStop = False
        '
        'TxtTdate
        '
        Me.TxtTdate.AllowPromptAsInput = False
        Me.TxtTdate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TxtTdate.Location = New System.Drawing.Point(20, 16)
        Me.TxtTdate.Mask = "####/##/##"
        Me.TxtTdate.Name = "TxtTdate"
        Me.TxtTdate.Size = New System.Drawing.Size(74, 21)
        Me.TxtTdate.TabIndex = 1
        Me.TxtTdate.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(97, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(37, 13)
        Me.Label1.TabIndex = 49
        Me.Label1.Text = "تا تاریخ"
        '
        'TxtFdate
        '
        Me.TxtFdate.AllowPromptAsInput = False
        Me.TxtFdate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TxtFdate.Location = New System.Drawing.Point(167, 16)
        Me.TxtFdate.Mask = "####/##/##"
        Me.TxtFdate.Name = "TxtFdate"
        Me.TxtFdate.Size = New System.Drawing.Size(74, 21)
        Me.TxtFdate.TabIndex = 0
        Me.TxtFdate.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        '_Label1_1
        '
        Me._Label1_1.AutoSize = True
        Me._Label1_1.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._Label1_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label1_1.Location = New System.Drawing.Point(244, 16)
        Me._Label1_1.Name = "_Label1_1"
        Me._Label1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_1.Size = New System.Drawing.Size(38, 13)
        Me._Label1_1.TabIndex = 47
        Me._Label1_1.Text = "از تاریخ"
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
        Me.CmdRet.TabIndex = 3
        Me.CmdRet.Text = "بازيابي"
        Me.CmdRet.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.CmdRet.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(682, 25)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label2.Size = New System.Drawing.Size(22, 13)
        Me.Label2.TabIndex = 21
        Me.Label2.Text = "نوع"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtSys
        '
        Me.txtSys.AcceptsReturn = True
        Me.txtSys.BackColor = System.Drawing.SystemColors.Window
        Me.txtSys.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSys.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtSys.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSys.Location = New System.Drawing.Point(628, 22)
        Me.txtSys.MaxLength = 0
        Me.txtSys.Name = "txtSys"
        Me.txtSys.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtSys.Size = New System.Drawing.Size(49, 21)
        Me.txtSys.TabIndex = 0
        Me.txtSys.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CmdNew
        '
        Me.CmdNew.BackColor = System.Drawing.SystemColors.Control
        Me.CmdNew.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdNew.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CmdNew.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdNew.Image = CType(resources.GetObject("CmdNew.Image"), System.Drawing.Image)
        Me.CmdNew.Location = New System.Drawing.Point(577, 421)
        Me.CmdNew.Name = "CmdNew"
        Me.CmdNew.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CmdNew.Size = New System.Drawing.Size(63, 33)
        Me.CmdNew.TabIndex = 6
        Me.CmdNew.Text = "جديد"
        Me.CmdNew.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.CmdNew.UseVisualStyleBackColor = False
        '
        'CmdDel
        '
        Me.CmdDel.BackColor = System.Drawing.SystemColors.Control
        Me.CmdDel.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdDel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CmdDel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdDel.Image = CType(resources.GetObject("CmdDel.Image"), System.Drawing.Image)
        Me.CmdDel.Location = New System.Drawing.Point(645, 421)
        Me.CmdDel.Name = "CmdDel"
        Me.CmdDel.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CmdDel.Size = New System.Drawing.Size(63, 33)
        Me.CmdDel.TabIndex = 7
        Me.CmdDel.Text = "حذف"
        Me.CmdDel.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.CmdDel.UseVisualStyleBackColor = False
        '
        'frmNotify
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(716, 459)
        Me.Controls.Add(Me.CmdNew)
        Me.Controls.Add(Me.CmdDel)
        Me.Controls.Add(Me.cmbSys)
        Me.Controls.Add(Me.txtSys)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.CmdRet)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.flxNotify)
        Me.Controls.Add(Me.CmdSave)
        Me.Controls.Add(Me.CmdExit)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Location = New System.Drawing.Point(3, 29)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmNotify"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "کنترل پیغامها"
        CType(Me.flxNotify, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents flxNotify As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
    Friend WithEvents cmbSys As System.Windows.Forms.ComboBox
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents CmdRet As System.Windows.Forms.Button
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents TxtTdate As System.Windows.Forms.MaskedTextBox
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents TxtFdate As System.Windows.Forms.MaskedTextBox
    Public WithEvents _Label1_1 As System.Windows.Forms.Label
    Public WithEvents txtSys As System.Windows.Forms.TextBox
    Public WithEvents CmdNew As System.Windows.Forms.Button
    Public WithEvents CmdDel As System.Windows.Forms.Button
End Class
