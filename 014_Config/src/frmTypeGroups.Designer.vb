<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTypeGroups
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
    Public WithEvents _cmdAction_0 As System.Windows.Forms.Button
    Public WithEvents _cmdAction_1 As System.Windows.Forms.Button
    Public WithEvents _cmdAction_3 As System.Windows.Forms.Button
    Public WithEvents _cmdAction_2 As System.Windows.Forms.Button
    Public WithEvents cmdAction As Microsoft.VisualBasic.Compatibility.VB6.ButtonArray
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTypeGroups))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me._cmdAction_0 = New System.Windows.Forms.Button()
        Me._cmdAction_1 = New System.Windows.Forms.Button()
        Me._cmdAction_3 = New System.Windows.Forms.Button()
        Me._cmdAction_2 = New System.Windows.Forms.Button()
        Me.flxAssetPlace = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.cmdAction = New Microsoft.VisualBasic.Compatibility.VB6.ButtonArray(Me.components)
        CType(Me.flxAssetPlace, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdAction, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        '_cmdAction_0
        '
        Me._cmdAction_0.BackColor = System.Drawing.SystemColors.Control
        Me._cmdAction_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdAction_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdAction_0.Image = CType(resources.GetObject("_cmdAction_0.Image"), System.Drawing.Image)
        Me.cmdAction.SetIndex(Me._cmdAction_0, CType(0, Short))
        Me._cmdAction_0.Location = New System.Drawing.Point(1, 175)
        Me._cmdAction_0.Name = "_cmdAction_0"
        Me._cmdAction_0.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._cmdAction_0.Size = New System.Drawing.Size(89, 33)
        Me._cmdAction_0.TabIndex = 3
        Me._cmdAction_0.Tag = "4"
        Me._cmdAction_0.Text = "خروج"
        Me._cmdAction_0.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me._cmdAction_0.UseVisualStyleBackColor = False
        '
        '_cmdAction_1
        '
        Me._cmdAction_1.BackColor = System.Drawing.SystemColors.Control
        Me._cmdAction_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdAction_1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me._cmdAction_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdAction_1.Image = CType(resources.GetObject("_cmdAction_1.Image"), System.Drawing.Image)
        Me.cmdAction.SetIndex(Me._cmdAction_1, CType(1, Short))
        Me._cmdAction_1.Location = New System.Drawing.Point(96, 175)
        Me._cmdAction_1.Name = "_cmdAction_1"
        Me._cmdAction_1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._cmdAction_1.Size = New System.Drawing.Size(89, 33)
        Me._cmdAction_1.TabIndex = 2
        Me._cmdAction_1.Tag = "4"
        Me._cmdAction_1.Text = "ثبت تغييرات"
        Me._cmdAction_1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me._cmdAction_1.UseVisualStyleBackColor = False
        '
        '_cmdAction_3
        '
        Me._cmdAction_3.BackColor = System.Drawing.SystemColors.Control
        Me._cmdAction_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdAction_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdAction_3.Image = CType(resources.GetObject("_cmdAction_3.Image"), System.Drawing.Image)
        Me.cmdAction.SetIndex(Me._cmdAction_3, CType(3, Short))
        Me._cmdAction_3.Location = New System.Drawing.Point(286, 175)
        Me._cmdAction_3.Name = "_cmdAction_3"
        Me._cmdAction_3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._cmdAction_3.Size = New System.Drawing.Size(89, 33)
        Me._cmdAction_3.TabIndex = 1
        Me._cmdAction_3.Text = "گروه جديد"
        Me._cmdAction_3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me._cmdAction_3.UseVisualStyleBackColor = False
        '
        '_cmdAction_2
        '
        Me._cmdAction_2.BackColor = System.Drawing.SystemColors.Control
        Me._cmdAction_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdAction_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdAction_2.Image = CType(resources.GetObject("_cmdAction_2.Image"), System.Drawing.Image)
        Me.cmdAction.SetIndex(Me._cmdAction_2, CType(2, Short))
        Me._cmdAction_2.Location = New System.Drawing.Point(191, 175)
        Me._cmdAction_2.Name = "_cmdAction_2"
        Me._cmdAction_2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._cmdAction_2.Size = New System.Drawing.Size(89, 33)
        Me._cmdAction_2.TabIndex = 0
        Me._cmdAction_2.Text = "حذف گروه"
        Me._cmdAction_2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me._cmdAction_2.UseVisualStyleBackColor = False
        '
        'flxAssetPlace
        '
        Me.flxAssetPlace.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.XpThemes
        Me.flxAssetPlace.Cols = 3
        Me.flxAssetPlace.ColumnInfo = "3,0,0,0,0,100,Columns:0{Width:59;Name:""TGCode"";Caption:""کدگروه"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "1{Width:268;Name:""TGName"";Caption:""شرح گروه"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "2{Name:""Id"";Caption" &
    ":""Id"";}" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.flxAssetPlace.Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDKbdMouse
        Me.flxAssetPlace.ExplorerBar = C1.Win.C1FlexGrid.Classic.ExplorerBarSettings.flexExSortShow
        Me.flxAssetPlace.ExtendLastCol = True
        Me.flxAssetPlace.FixedCols = 0
        Me.flxAssetPlace.GridColorFixed = System.Drawing.SystemColors.ControlDark
        Me.flxAssetPlace.Location = New System.Drawing.Point(12, 3)
        Me.flxAssetPlace.Name = "flxAssetPlace"
        Me.flxAssetPlace.NodeClosedPicture = Nothing
        Me.flxAssetPlace.NodeOpenPicture = Nothing
        Me.flxAssetPlace.OutlineCol = -1
        Me.flxAssetPlace.Rows = 2
        Me.flxAssetPlace.Size = New System.Drawing.Size(469, 166)
        Me.flxAssetPlace.StyleInfo = resources.GetString("flxAssetPlace.StyleInfo")
        Me.flxAssetPlace.TabIndex = 6
        Me.flxAssetPlace.TreeColor = System.Drawing.Color.DarkGray
        Me.flxAssetPlace.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2007Silver
        '
        'frmTypeGroups
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me._cmdAction_0
        Me.ClientSize = New System.Drawing.Size(484, 215)
        Me.Controls.Add(Me.flxAssetPlace)
        Me.Controls.Add(Me._cmdAction_0)
        Me.Controls.Add(Me._cmdAction_1)
        Me.Controls.Add(Me._cmdAction_3)
        Me.Controls.Add(Me._cmdAction_2)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Location = New System.Drawing.Point(3, 29)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmTypeGroups"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "تعريف گروه"
        CType(Me.flxAssetPlace, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdAction, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents flxAssetPlace As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
#End Region
End Class
