Option Strict Off
Option Explicit On

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmNCPDid
    Inherits DevExpress.XtraEditors.XtraForm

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
    Public WithEvents _SSTab1_TabPage0 As System.Windows.Forms.TabPage
    Public WithEvents _SSTab1_TabPage1 As System.Windows.Forms.TabPage
    Public WithEvents SSTab1 As System.Windows.Forms.TabControl
    Public WithEvents m_del As System.Windows.Forms.Button
    Public WithEvents m_mod As System.Windows.Forms.Button
    Public WithEvents m_exit As System.Windows.Forms.Button
    Public WithEvents m_Add As System.Windows.Forms.Button
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmNCPDid))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SSTab1 = New System.Windows.Forms.TabControl()
        Me._SSTab1_TabPage0 = New System.Windows.Forms.TabPage()
        Me._SSTab1_TabPage1 = New System.Windows.Forms.TabPage()
        Me.m_del = New System.Windows.Forms.Button()
        Me.m_mod = New System.Windows.Forms.Button()
        Me.m_exit = New System.Windows.Forms.Button()
        Me.m_Add = New System.Windows.Forms.Button()
        Me.Data_ncSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.DBGrid1 = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.SSTab1.SuspendLayout()
        CType(Me.Data_ncSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DBGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SuspendLayout()
        '
        'SSTab1
        '
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage0)
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage1)
        Me.SSTab1.Dock = System.Windows.Forms.DockStyle.Top
        Me.SSTab1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.SSTab1.ItemSize = New System.Drawing.Size(42, 18)
        Me.SSTab1.Location = New System.Drawing.Point(0, 0)
        Me.SSTab1.Multiline = True
        Me.SSTab1.Name = "SSTab1"
        Me.SSTab1.SelectedIndex = 1
        Me.SSTab1.Size = New System.Drawing.Size(571, 25)
        Me.SSTab1.TabIndex = 4
        '
        '_SSTab1_TabPage0
        '
        Me._SSTab1_TabPage0.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage0.Name = "_SSTab1_TabPage0"
        Me._SSTab1_TabPage0.Size = New System.Drawing.Size(563, 0)
        Me._SSTab1_TabPage0.TabIndex = 0
        Me._SSTab1_TabPage0.Text = "كسور"
        '
        '_SSTab1_TabPage1
        '
        Me._SSTab1_TabPage1.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage1.Name = "_SSTab1_TabPage1"
        Me._SSTab1_TabPage1.Size = New System.Drawing.Size(642, 0)
        Me._SSTab1_TabPage1.TabIndex = 1
        Me._SSTab1_TabPage1.Text = " مزايا  "
        '
        'm_del
        '
        Me.m_del.BackColor = System.Drawing.SystemColors.Control
        Me.m_del.Cursor = System.Windows.Forms.Cursors.Default
        Me.m_del.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.m_del.ForeColor = System.Drawing.SystemColors.ControlText
        Me.m_del.Image = CType(resources.GetObject("m_del.Image"), System.Drawing.Image)
        Me.m_del.Location = New System.Drawing.Point(87, 13)
        Me.m_del.Name = "m_del"
        Me.m_del.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.m_del.Size = New System.Drawing.Size(69, 33)
        Me.m_del.TabIndex = 2
        Me.m_del.Text = "حذف"
        Me.m_del.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.m_del.UseVisualStyleBackColor = False
        '
        'm_mod
        '
        Me.m_mod.BackColor = System.Drawing.SystemColors.Control
        Me.m_mod.Cursor = System.Windows.Forms.Cursors.Default
        Me.m_mod.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.m_mod.ForeColor = System.Drawing.SystemColors.ControlText
        Me.m_mod.Image = CType(resources.GetObject("m_mod.Image"), System.Drawing.Image)
        Me.m_mod.Location = New System.Drawing.Point(273, 13)
        Me.m_mod.Name = "m_mod"
        Me.m_mod.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.m_mod.Size = New System.Drawing.Size(69, 33)
        Me.m_mod.TabIndex = 1
        Me.m_mod.Text = "اصلاح"
        Me.m_mod.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.m_mod.UseVisualStyleBackColor = False
        '
        'm_exit
        '
        Me.m_exit.BackColor = System.Drawing.SystemColors.Control
        Me.m_exit.Cursor = System.Windows.Forms.Cursors.Default
        Me.m_exit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.m_exit.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.m_exit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.m_exit.Image = CType(resources.GetObject("m_exit.Image"), System.Drawing.Image)
        Me.m_exit.Location = New System.Drawing.Point(12, 13)
        Me.m_exit.Name = "m_exit"
        Me.m_exit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.m_exit.Size = New System.Drawing.Size(69, 33)
        Me.m_exit.TabIndex = 3
        Me.m_exit.Text = "خروج"
        Me.m_exit.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.m_exit.UseVisualStyleBackColor = False
        '
        'm_Add
        '
        Me.m_Add.BackColor = System.Drawing.SystemColors.Control
        Me.m_Add.Cursor = System.Windows.Forms.Cursors.Default
        Me.m_Add.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.m_Add.ForeColor = System.Drawing.SystemColors.ControlText
        Me.m_Add.Image = CType(resources.GetObject("m_Add.Image"), System.Drawing.Image)
        Me.m_Add.Location = New System.Drawing.Point(198, 13)
        Me.m_Add.Name = "m_Add"
        Me.m_Add.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.m_Add.Size = New System.Drawing.Size(69, 33)
        Me.m_Add.TabIndex = 0
        Me.m_Add.Text = "افزودن"
        Me.m_Add.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.m_Add.UseVisualStyleBackColor = False
        '
        'DBGrid1
        '
        Me.DBGrid1.AutoGenerateColumns = False
        Me.DBGrid1.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.XpThemes
        Me.DBGrid1.Cols = 2
        Me.DBGrid1.ColumnInfo = "2,0,0,0,0,95,Columns:0{Width:140;Name:""PDCode"";Caption:""کد"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "1{Width:" &
            "313;Name:""PDDesc"";Caption:""شرح"";}" & Global.Microsoft.VisualBasic.ChrW(9) & ""
        Me.DBGrid1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DBGrid1.Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDKbdMouse
        Me.DBGrid1.ExplorerBar = C1.Win.C1FlexGrid.Classic.ExplorerBarSettings.flexExSortShow
        Me.DBGrid1.ExtendLastCol = True
        Me.DBGrid1.FixedCols = 0
        Me.DBGrid1.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.DBGrid1.GridColorFixed = System.Drawing.SystemColors.ControlDark
        Me.DBGrid1.Location = New System.Drawing.Point(0, 25)
        Me.DBGrid1.Name = "DBGrid1"
        Me.DBGrid1.NodeClosedPicture = Nothing
        Me.DBGrid1.NodeOpenPicture = Nothing
        Me.DBGrid1.OutlineCol = -1
        Me.DBGrid1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.DBGrid1.Rows = 2
        Me.DBGrid1.Size = New System.Drawing.Size(571, 639)
        Me.DBGrid1.StyleInfo = resources.GetString("DBGrid1.StyleInfo")
        Me.DBGrid1.TabIndex = 6
        Me.DBGrid1.TreeColor = System.Drawing.Color.DarkGray
        Me.DBGrid1.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2010Silver
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.IsSplitterFixed = True
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.DBGrid1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.SSTab1)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.m_exit)
        Me.SplitContainer1.Panel2.Controls.Add(Me.m_mod)
        Me.SplitContainer1.Panel2.Controls.Add(Me.m_del)
        Me.SplitContainer1.Panel2.Controls.Add(Me.m_Add)
        Me.SplitContainer1.Size = New System.Drawing.Size(571, 726)
        Me.SplitContainer1.SplitterDistance = 664
        Me.SplitContainer1.TabIndex = 5
        '
        'frmNCPDid
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.m_exit
        Me.ClientSize = New System.Drawing.Size(571, 726)
        Me.ControlBox = False
        Me.Controls.Add(Me.SplitContainer1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(167, 115)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmNCPDid"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "مزايا و كسور غير مستمر"
        Me.SSTab1.ResumeLayout(False)
        CType(Me.Data_ncSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DBGrid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Data_ncSource As System.Windows.Forms.BindingSource
    Friend WithEvents DBGrid1 As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
End Class
