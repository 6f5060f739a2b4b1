Namespace RP
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCheqDef
    Inherits C1.Win.C1Input.DropDownForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents _Command1_0 As System.Windows.Forms.Button
    Public WithEvents _Command1_1 As System.Windows.Forms.Button
    Public WithEvents _Command1_2 As System.Windows.Forms.Button
    Public WithEvents _Command1_3 As System.Windows.Forms.Button
    Public WithEvents _Command1_4 As System.Windows.Forms.Button
    Public WithEvents Report1 As AxCrystal.AxCrystalReport
    Public WithEvents Command1 As Microsoft.VisualBasic.Compatibility.VB6.ButtonArray
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCheqDef))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdMod = New System.Windows.Forms.Button()
        Me._Command1_0 = New System.Windows.Forms.Button()
        Me._Command1_1 = New System.Windows.Forms.Button()
        Me._Command1_2 = New System.Windows.Forms.Button()
        Me._Command1_3 = New System.Windows.Forms.Button()
        Me._Command1_4 = New System.Windows.Forms.Button()
        Me.Report1 = New AxCrystal.AxCrystalReport()
        Me.Command1 = New Microsoft.VisualBasic.Compatibility.VB6.ButtonArray(Me.components)
        Me.fgList = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.fglistDetail = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.ErrGrid = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.ExpExcel = New System.Windows.Forms.Button()
        CType(Me.Report1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Command1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fgList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        CType(Me.fglistDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdMod
        '
        Me.cmdMod.BackColor = System.Drawing.SystemColors.Control
        Me.cmdMod.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdMod.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.cmdMod.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdMod.Image = CType(resources.GetObject("cmdMod.Image"), System.Drawing.Image)
        Me.cmdMod.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdMod.Location = New System.Drawing.Point(175, 2)
        Me.cmdMod.Name = "cmdMod"
        Me.cmdMod.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdMod.Size = New System.Drawing.Size(63, 33)
        Me.cmdMod.TabIndex = 4
        Me.cmdMod.Text = "اصلاح"
        Me.cmdMod.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.ToolTip1.SetToolTip(Me.cmdMod, "اصلاح قلم")
        Me.cmdMod.UseVisualStyleBackColor = False
        '
        '_Command1_0
        '
        Me._Command1_0.BackColor = System.Drawing.SystemColors.Control
        Me._Command1_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Command1_0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._Command1_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Command1_0.Image = CType(resources.GetObject("_Command1_0.Image"), System.Drawing.Image)
        Me.Command1.SetIndex(Me._Command1_0, CType(0, Short))
        Me._Command1_0.Location = New System.Drawing.Point(42, 2)
        Me._Command1_0.Name = "_Command1_0"
        Me._Command1_0.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._Command1_0.Size = New System.Drawing.Size(63, 33)
        Me._Command1_0.TabIndex = 6
        Me._Command1_0.TabStop = False
        Me._Command1_0.Text = "خروج"
        Me._Command1_0.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me._Command1_0.UseVisualStyleBackColor = False
        '
        '_Command1_1
        '
        Me._Command1_1.BackColor = System.Drawing.SystemColors.Control
        Me._Command1_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Command1_1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._Command1_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Command1_1.Image = CType(resources.GetObject("_Command1_1.Image"), System.Drawing.Image)
        Me.Command1.SetIndex(Me._Command1_1, CType(1, Short))
        Me._Command1_1.Location = New System.Drawing.Point(108, 2)
        Me._Command1_1.Name = "_Command1_1"
        Me._Command1_1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._Command1_1.Size = New System.Drawing.Size(63, 33)
        Me._Command1_1.TabIndex = 5
        Me._Command1_1.TabStop = False
        Me._Command1_1.Text = "ثبت"
        Me._Command1_1.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me._Command1_1.UseVisualStyleBackColor = False
        '
        '_Command1_2
        '
        Me._Command1_2.BackColor = System.Drawing.SystemColors.Control
        Me._Command1_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._Command1_2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._Command1_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Command1_2.Image = CType(resources.GetObject("_Command1_2.Image"), System.Drawing.Image)
        Me.Command1.SetIndex(Me._Command1_2, CType(2, Short))
        Me._Command1_2.Location = New System.Drawing.Point(823, 2)
        Me._Command1_2.Name = "_Command1_2"
        Me._Command1_2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._Command1_2.Size = New System.Drawing.Size(63, 33)
        Me._Command1_2.TabIndex = 2
        Me._Command1_2.TabStop = False
        Me._Command1_2.Text = "بازيابي"
        Me._Command1_2.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me._Command1_2.UseVisualStyleBackColor = False
        '
        '_Command1_3
        '
        Me._Command1_3.BackColor = System.Drawing.SystemColors.Control
        Me._Command1_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._Command1_3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._Command1_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Command1_3.Image = CType(resources.GetObject("_Command1_3.Image"), System.Drawing.Image)
        Me.Command1.SetIndex(Me._Command1_3, CType(3, Short))
        Me._Command1_3.Location = New System.Drawing.Point(350, 2)
        Me._Command1_3.Name = "_Command1_3"
        Me._Command1_3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._Command1_3.Size = New System.Drawing.Size(63, 33)
        Me._Command1_3.TabIndex = 3
        Me._Command1_3.TabStop = False
        Me._Command1_3.Text = "جديد"
        Me._Command1_3.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me._Command1_3.UseVisualStyleBackColor = False
        '
        '_Command1_4
        '
        Me._Command1_4.BackColor = System.Drawing.SystemColors.Control
        Me._Command1_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._Command1_4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._Command1_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Command1_4.Image = CType(resources.GetObject("_Command1_4.Image"), System.Drawing.Image)
        Me.Command1.SetIndex(Me._Command1_4, CType(4, Short))
        Me._Command1_4.Location = New System.Drawing.Point(418, 2)
        Me._Command1_4.Name = "_Command1_4"
        Me._Command1_4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._Command1_4.Size = New System.Drawing.Size(63, 33)
        Me._Command1_4.TabIndex = 1
        Me._Command1_4.TabStop = False
        Me._Command1_4.Text = "حذف"
        Me._Command1_4.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me._Command1_4.UseVisualStyleBackColor = False
        '
        'Report1
        '
        Me.Report1.Enabled = True
        Me.Report1.Location = New System.Drawing.Point(612, 7)
        Me.Report1.Name = "Report1"
        Me.Report1.OcxState = CType(resources.GetObject("Report1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.Report1.Size = New System.Drawing.Size(28, 28)
        Me.Report1.TabIndex = 0
        '
        'fgList
        '
        Me.fgList.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.None
        Me.fgList.CausesValidation = False
        Me.fgList.Cols = 14
        Me.fgList.ColumnInfo = resources.GetString("fgList.ColumnInfo")
        Me.fgList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fgList.Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDKbdMouse
        Me.fgList.ExplorerBar = C1.Win.C1FlexGrid.Classic.ExplorerBarSettings.flexExSortShow
        Me.fgList.ExtendLastCol = True
        Me.fgList.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.fgList.GridColorFixed = System.Drawing.SystemColors.ControlDark
        Me.ErrGrid.SetIconAlignment(Me.fgList, System.Windows.Forms.ErrorIconAlignment.TopLeft)
        Me.fgList.Location = New System.Drawing.Point(0, 0)
        Me.fgList.Name = "fgList"
        Me.fgList.NodeClosedPicture = Nothing
        Me.fgList.NodeOpenPicture = Nothing
        Me.fgList.OutlineCol = -1
        Me.fgList.Rows = 2
        Me.fgList.Size = New System.Drawing.Size(898, 185)
        Me.fgList.StyleInfo = resources.GetString("fgList.StyleInfo")
        Me.fgList.TabBehavior = C1.Win.C1FlexGrid.Classic.TabBehaviorSettings.flexTabCells
        Me.fgList.TabIndex = 0
        Me.fgList.TreeColor = System.Drawing.Color.DarkGray
        Me.fgList.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2010Silver
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer1.IsSplitterFixed = True
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.SplitContainer2)
        Me.SplitContainer1.Panel1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.ExpExcel)
        Me.SplitContainer1.Panel2.Controls.Add(Me.cmdMod)
        Me.SplitContainer1.Panel2.Controls.Add(Me._Command1_4)
        Me.SplitContainer1.Panel2.Controls.Add(Me._Command1_0)
        Me.SplitContainer1.Panel2.Controls.Add(Me._Command1_1)
        Me.SplitContainer1.Panel2.Controls.Add(Me._Command1_3)
        Me.SplitContainer1.Panel2.Controls.Add(Me._Command1_2)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Report1)
        Me.SplitContainer1.Panel2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.SplitContainer1.Size = New System.Drawing.Size(898, 422)
        Me.SplitContainer1.SplitterDistance = 380
        Me.SplitContainer1.TabIndex = 8
        '
        'SplitContainer2
        '
        Me.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer2.Name = "SplitContainer2"
        Me.SplitContainer2.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.Controls.Add(Me.fgList)
        Me.SplitContainer2.Panel1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.Controls.Add(Me.fglistDetail)
        Me.SplitContainer2.Panel2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.SplitContainer2.Size = New System.Drawing.Size(898, 380)
        Me.SplitContainer2.SplitterDistance = 185
        Me.SplitContainer2.TabIndex = 1
        Me.SplitContainer2.TabStop = False
        '
        'fglistDetail
        '
        Me.fglistDetail.AllowFiltering = True
        Me.fglistDetail.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.None
        Me.fglistDetail.ColumnInfo = resources.GetString("fglistDetail.ColumnInfo")
        Me.fglistDetail.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fglistDetail.ExtendLastCol = True
        Me.fglistDetail.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.fglistDetail.GridColorFixed = System.Drawing.SystemColors.ControlDark
        Me.fglistDetail.Location = New System.Drawing.Point(0, 0)
        Me.fglistDetail.Name = "fglistDetail"
        Me.fglistDetail.NodeClosedPicture = Nothing
        Me.fglistDetail.NodeOpenPicture = Nothing
        Me.fglistDetail.OutlineCol = -1
        Me.fglistDetail.Rows = 2
        Me.fglistDetail.Size = New System.Drawing.Size(898, 191)
        Me.fglistDetail.StyleInfo = resources.GetString("fglistDetail.StyleInfo")
        Me.fglistDetail.TabBehavior = C1.Win.C1FlexGrid.Classic.TabBehaviorSettings.flexTabCells
        Me.fglistDetail.TabIndex = 0
        Me.fglistDetail.TabStop = False
        Me.fglistDetail.TreeColor = System.Drawing.Color.DarkGray
        Me.fglistDetail.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2010Silver
        '
        'ErrGrid
        '
        Me.ErrGrid.ContainerControl = Me
        '
        'ExpExcel
        '
        Me.ExpExcel.BackColor = System.Drawing.SystemColors.Control
        Me.ExpExcel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ExpExcel.Image = CType(resources.GetObject("ExpExcel.Image"), System.Drawing.Image)
        Me.ExpExcel.Location = New System.Drawing.Point(754, 2)
        Me.ExpExcel.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.ExpExcel.Name = "ExpExcel"
        Me.ExpExcel.Size = New System.Drawing.Size(63, 33)
        Me.ExpExcel.TabIndex = 9
        Me.ToolTip1.SetToolTip(Me.ExpExcel, "ایجاد فایل اکسل")
        Me.ExpExcel.UseVisualStyleBackColor = False
        '
        'frmCheqDef
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(898, 422)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Name = "frmCheqDef"
        Me.Options = CType((((((C1.Win.C1Input.DropDownFormOptionsFlags.CloseOnValueChangedOnMouseDown Or C1.Win.C1Input.DropDownFormOptionsFlags.ShowPopupForArrowKey) _
            Or C1.Win.C1Input.DropDownFormOptionsFlags.CloseOnEscapeKey) _
            Or C1.Win.C1Input.DropDownFormOptionsFlags.CloseOnBackSpaceKey) _
            Or C1.Win.C1Input.DropDownFormOptionsFlags.FixedWidth) _
            Or C1.Win.C1Input.DropDownFormOptionsFlags.FixedDropDirection), C1.Win.C1Input.DropDownFormOptionsFlags)
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RightToLeftLayout = True
        Me.Text = " "
        CType(Me.Report1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Command1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fgList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer2.ResumeLayout(False)
        CType(Me.fglistDetail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents fgList As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents SplitContainer2 As System.Windows.Forms.SplitContainer
    Friend WithEvents fglistDetail As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
    Friend WithEvents ErrGrid As System.Windows.Forms.ErrorProvider
    Public WithEvents cmdMod As System.Windows.Forms.Button
    Friend WithEvents ExpExcel As System.Windows.Forms.Button
End Class
End Namespace
