<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPersonelSets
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents cmdRetrieve As System.Windows.Forms.Button
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Frame2 As System.Windows.Forms.GroupBox
    Public WithEvents cmdDel As System.Windows.Forms.Button
    Public WithEvents Command2 As System.Windows.Forms.Button
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPersonelSets))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdRetrieve = New System.Windows.Forms.Button()
        Me.cmdDel = New System.Windows.Forms.Button()
        Me.Command2 = New System.Windows.Forms.Button()
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me.dbcSets = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.vsfSetsPersonels = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.Frame2.SuspendLayout()
        Me.Frame1.SuspendLayout()
        CType(Me.vsfSetsPersonels, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdRetrieve
        '
        Me.cmdRetrieve.BackColor = System.Drawing.SystemColors.Control
        Me.cmdRetrieve.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdRetrieve.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdRetrieve.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdRetrieve.Image = CType(resources.GetObject("cmdRetrieve.Image"), System.Drawing.Image)
        Me.cmdRetrieve.Location = New System.Drawing.Point(12, 45)
        Me.cmdRetrieve.Name = "cmdRetrieve"
        Me.cmdRetrieve.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdRetrieve.Size = New System.Drawing.Size(57, 31)
        Me.cmdRetrieve.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.cmdRetrieve, "بازيابي")
        Me.cmdRetrieve.UseVisualStyleBackColor = False
        '
        'cmdDel
        '
        Me.cmdDel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdDel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDel.Image = CType(resources.GetObject("cmdDel.Image"), System.Drawing.Image)
        Me.cmdDel.Location = New System.Drawing.Point(248, 18)
        Me.cmdDel.Name = "cmdDel"
        Me.cmdDel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDel.Size = New System.Drawing.Size(109, 31)
        Me.cmdDel.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.cmdDel, "حذف")
        Me.cmdDel.UseVisualStyleBackColor = False
        '
        'Command2
        '
        Me.Command2.BackColor = System.Drawing.SystemColors.Control
        Me.Command2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Command2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command2.Image = CType(resources.GetObject("Command2.Image"), System.Drawing.Image)
        Me.Command2.Location = New System.Drawing.Point(64, 18)
        Me.Command2.Name = "Command2"
        Me.Command2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command2.Size = New System.Drawing.Size(106, 31)
        Me.Command2.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.Command2, "خروج")
        Me.Command2.UseVisualStyleBackColor = False
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.Color.Transparent
        Me.Frame2.Controls.Add(Me.dbcSets)
        Me.Frame2.Controls.Add(Me.cmdRetrieve)
        Me.Frame2.Controls.Add(Me.Label1)
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(0, -3)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(403, 82)
        Me.Frame2.TabIndex = 6
        Me.Frame2.TabStop = False
        '
        'dbcSets
        '
        Me.dbcSets.BackColor = System.Drawing.Color.Ivory
        Me.dbcSets.DisplayMember = "SetDesc"
        Me.dbcSets.FormattingEnabled = True
        Me.dbcSets.Location = New System.Drawing.Point(97, 15)
        Me.dbcSets.Name = "dbcSets"
        Me.dbcSets.Size = New System.Drawing.Size(220, 21)
        Me.dbcSets.TabIndex = 8
        Me.dbcSets.ValueMember = "SetID"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(323, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(70, 16)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = ":نام مجموعه"
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.Color.Transparent
        Me.Frame1.Controls.Add(Me.cmdDel)
        Me.Frame1.Controls.Add(Me.Command2)
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(3, 297)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(400, 61)
        Me.Frame1.TabIndex = 5
        Me.Frame1.TabStop = False
        '
        'vsfSetsPersonels
        '
        Me.vsfSetsPersonels.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.XpThemes
        Me.vsfSetsPersonels.Cols = 6
        Me.vsfSetsPersonels.ColumnInfo = resources.GetString("vsfSetsPersonels.ColumnInfo")
        Me.vsfSetsPersonels.Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDKbdMouse
        Me.vsfSetsPersonels.ExplorerBar = C1.Win.C1FlexGrid.Classic.ExplorerBarSettings.flexExSortShow
        Me.vsfSetsPersonels.ExtendLastCol = True
        Me.vsfSetsPersonels.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.vsfSetsPersonels.GridColorFixed = System.Drawing.SystemColors.ControlDark
        Me.vsfSetsPersonels.Location = New System.Drawing.Point(12, 85)
        Me.vsfSetsPersonels.Name = "vsfSetsPersonels"
        Me.vsfSetsPersonels.NodeClosedPicture = Nothing
        Me.vsfSetsPersonels.NodeOpenPicture = Nothing
        Me.vsfSetsPersonels.OutlineCol = -1
        Me.vsfSetsPersonels.Rows = 2
        Me.vsfSetsPersonels.Size = New System.Drawing.Size(391, 206)
        Me.vsfSetsPersonels.StyleInfo = resources.GetString("vsfSetsPersonels.StyleInfo")
        Me.vsfSetsPersonels.TabIndex = 7
        Me.vsfSetsPersonels.TreeColor = System.Drawing.Color.DarkGray
        Me.vsfSetsPersonels.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2010Silver
        '
        'frmPersonelSets
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(406, 373)
        Me.Controls.Add(Me.vsfSetsPersonels)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.Frame1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Location = New System.Drawing.Point(4, 23)
        Me.Name = "frmPersonelSets"
        Me.Text = "Form2"
        Me.Frame2.ResumeLayout(False)
        Me.Frame1.ResumeLayout(False)
        CType(Me.vsfSetsPersonels, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents vsfSetsPersonels As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
    Friend WithEvents dbcSets As System.Windows.Forms.ComboBox
End Class
