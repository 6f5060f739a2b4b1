<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmCompanyPersonels
#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub
    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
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
    Public WithEvents txtCompanyCode As System.Windows.Forms.TextBox
    Public WithEvents TxtCompanyName As System.Windows.Forms.TextBox
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Frame2 As System.Windows.Forms.GroupBox
    Public WithEvents cmdDel As System.Windows.Forms.Button
    Public WithEvents Command2 As System.Windows.Forms.Button
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCompanyPersonels))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me.cmdDel = New System.Windows.Forms.Button()
        Me.Command2 = New System.Windows.Forms.Button()
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me.txtCompanyCode = New System.Windows.Forms.TextBox()
        Me.TxtCompanyName = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.vsfCompanyPersonels = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.Frame2.SuspendLayout()
        Me.Frame1.SuspendLayout()
        CType(Me.vsfCompanyPersonels, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdDel
        '
        Me.cmdDel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdDel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDel.Image = CType(resources.GetObject("cmdDel.Image"), System.Drawing.Image)
        Me.cmdDel.Location = New System.Drawing.Point(192, 15)
        Me.cmdDel.Name = "cmdDel"
        Me.cmdDel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDel.Size = New System.Drawing.Size(85, 31)
        Me.cmdDel.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.cmdDel, "حذف")
        Me.cmdDel.UseVisualStyleBackColor = False
        '
        'Command2
        '
        Me.Command2.BackColor = System.Drawing.SystemColors.Control
        Me.Command2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Command2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command2.Image = CType(resources.GetObject("Command2.Image"), System.Drawing.Image)
        Me.Command2.Location = New System.Drawing.Point(60, 15)
        Me.Command2.Name = "Command2"
        Me.Command2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command2.Size = New System.Drawing.Size(85, 31)
        Me.Command2.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.Command2, "خروج")
        Me.Command2.UseVisualStyleBackColor = False
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.Color.Transparent
        Me.Frame2.Controls.Add(Me.txtCompanyCode)
        Me.Frame2.Controls.Add(Me.TxtCompanyName)
        Me.Frame2.Controls.Add(Me.Label2)
        Me.Frame2.Controls.Add(Me.Label1)
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(3, -6)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(325, 67)
        Me.Frame2.TabIndex = 4
        Me.Frame2.TabStop = False
        '
        'txtCompanyCode
        '
        Me.txtCompanyCode.AcceptsReturn = True
        Me.txtCompanyCode.BackColor = System.Drawing.SystemColors.Window
        Me.txtCompanyCode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCompanyCode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCompanyCode.Location = New System.Drawing.Point(155, 12)
        Me.txtCompanyCode.MaxLength = 0
        Me.txtCompanyCode.Name = "txtCompanyCode"
        Me.txtCompanyCode.ReadOnly = True
        Me.txtCompanyCode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCompanyCode.Size = New System.Drawing.Size(65, 21)
        Me.txtCompanyCode.TabIndex = 6
        Me.txtCompanyCode.TabStop = False
        '
        'TxtCompanyName
        '
        Me.TxtCompanyName.AcceptsReturn = True
        Me.TxtCompanyName.BackColor = System.Drawing.SystemColors.Window
        Me.TxtCompanyName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtCompanyName.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtCompanyName.Location = New System.Drawing.Point(75, 39)
        Me.TxtCompanyName.MaxLength = 0
        Me.TxtCompanyName.Name = "TxtCompanyName"
        Me.TxtCompanyName.ReadOnly = True
        Me.TxtCompanyName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtCompanyName.Size = New System.Drawing.Size(145, 21)
        Me.TxtCompanyName.TabIndex = 5
        Me.TxtCompanyName.TabStop = False
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(227, 42)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(65, 16)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = ":نام شركت"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(227, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(89, 19)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = ":كد شركت "
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.Color.Transparent
        Me.Frame1.Controls.Add(Me.cmdDel)
        Me.Frame1.Controls.Add(Me.Command2)
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(0, 276)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(325, 55)
        Me.Frame1.TabIndex = 3
        Me.Frame1.TabStop = False
        '
        'vsfCompanyPersonels
        '
        Me.vsfCompanyPersonels.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.XpThemes
        Me.vsfCompanyPersonels.Cols = 6
        Me.vsfCompanyPersonels.ColumnInfo = resources.GetString("vsfCompanyPersonels.ColumnInfo")
        Me.vsfCompanyPersonels.Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDKbdMouse
        Me.vsfCompanyPersonels.ExplorerBar = C1.Win.C1FlexGrid.Classic.ExplorerBarSettings.flexExSortShow
        Me.vsfCompanyPersonels.ExtendLastCol = True
        Me.vsfCompanyPersonels.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.vsfCompanyPersonels.GridColorFixed = System.Drawing.SystemColors.ControlDark
        Me.vsfCompanyPersonels.Location = New System.Drawing.Point(6, 67)
        Me.vsfCompanyPersonels.Name = "vsfCompanyPersonels"
        Me.vsfCompanyPersonels.NodeClosedPicture = Nothing
        Me.vsfCompanyPersonels.NodeOpenPicture = Nothing
        Me.vsfCompanyPersonels.OutlineCol = -1
        Me.vsfCompanyPersonels.Rows = 2
        Me.vsfCompanyPersonels.Size = New System.Drawing.Size(318, 209)
        Me.vsfCompanyPersonels.StyleInfo = resources.GetString("vsfCompanyPersonels.StyleInfo")
        Me.vsfCompanyPersonels.TabIndex = 5
        Me.vsfCompanyPersonels.TreeColor = System.Drawing.Color.DarkGray
        Me.vsfCompanyPersonels.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2010Silver
        '
        'frmCompanyPersonels
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(331, 336)
        Me.Controls.Add(Me.vsfCompanyPersonels)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.Frame1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCompanyPersonels"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "بب"
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        Me.Frame1.ResumeLayout(False)
        CType(Me.vsfCompanyPersonels, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents vsfCompanyPersonels As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
#End Region
End Class
