<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDscsrchGrid
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDscsrchGrid))
        Me.GoodGrid = New MyXtraGrid.MyGridControl()
        Me.GridView1 = New MyXtraGrid.MyGridView()
        Me.DetailAccCode = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.DetailAccDesc = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.txtFind = New C1.Win.C1Input.C1DropDownControl()
        Me.btnfildel = New System.Windows.Forms.Button()
        Me.exitButton = New System.Windows.Forms.Button()
        Me.cmdOk = New System.Windows.Forms.Button()
        CType(Me.GoodGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        CType(Me.txtFind, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GoodGrid
        '
        Me.GoodGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GoodGrid.Location = New System.Drawing.Point(0, 0)
        Me.GoodGrid.MainView = Me.GridView1
        Me.GoodGrid.Margin = New System.Windows.Forms.Padding(2)
        Me.GoodGrid.Name = "GoodGrid"
        Me.GoodGrid.Size = New System.Drawing.Size(632, 286)
        Me.GoodGrid.TabIndex = 1
        Me.GoodGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.DetailAccCode, Me.DetailAccDesc})
        Me.GridView1.GridControl = Me.GoodGrid
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridView1.OptionsBehavior.AllowDeleteRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridView1.OptionsCustomization.AllowSort = False
        Me.GridView1.OptionsFind.FindDelay = 200
        Me.GridView1.OptionsView.ShowGroupPanel = False
        '
        'DetailAccCode
        '
        Me.DetailAccCode.AppearanceCell.BackColor = System.Drawing.Color.Khaki
        Me.DetailAccCode.AppearanceCell.Options.UseBackColor = True
        Me.DetailAccCode.Caption = "کد تفصیل"
        Me.DetailAccCode.FieldName = "DetailAccCode"
        Me.DetailAccCode.Fixed = DevExpress.XtraGrid.Columns.FixedStyle.Right
        Me.DetailAccCode.Name = "DetailAccCode"
        Me.DetailAccCode.OptionsColumn.AllowEdit = False
        Me.DetailAccCode.Visible = True
        Me.DetailAccCode.VisibleIndex = 1
        Me.DetailAccCode.Width = 80
        '
        'DetailAccDesc
        '
        Me.DetailAccDesc.AppearanceCell.BackColor = System.Drawing.Color.Khaki
        Me.DetailAccDesc.AppearanceCell.Options.UseBackColor = True
        Me.DetailAccDesc.Caption = "نام تفصیل"
        Me.DetailAccDesc.FieldName = "DetailAccDesc"
        Me.DetailAccDesc.Fixed = DevExpress.XtraGrid.Columns.FixedStyle.Right
        Me.DetailAccDesc.Name = "DetailAccDesc"
        Me.DetailAccDesc.OptionsColumn.AllowEdit = False
        Me.DetailAccDesc.Visible = True
        Me.DetailAccDesc.VisibleIndex = 0
        Me.DetailAccDesc.Width = 300
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.SplitContainer2)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.exitButton)
        Me.SplitContainer1.Panel2.Controls.Add(Me.cmdOk)
        Me.SplitContainer1.Size = New System.Drawing.Size(632, 375)
        Me.SplitContainer1.SplitterDistance = 331
        Me.SplitContainer1.TabIndex = 2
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
        Me.SplitContainer2.Panel1.Controls.Add(Me.txtFind)
        Me.SplitContainer2.Panel1.Controls.Add(Me.btnfildel)
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.Controls.Add(Me.GoodGrid)
        Me.SplitContainer2.Size = New System.Drawing.Size(632, 331)
        Me.SplitContainer2.SplitterDistance = 41
        Me.SplitContainer2.TabIndex = 0
        '
        'txtFind
        '
        Me.txtFind.AllowDrop = True
        Me.txtFind.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFind.AutoSize = False
        Me.txtFind.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFind.DisableOnNoData = False
        Me.txtFind.DropDownFormAlign = C1.Win.C1Input.DropDownFormAlignmentEnum.Right
        Me.txtFind.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtFind.ImagePadding = New System.Windows.Forms.Padding(0, 0, 0, 0)
        Me.txtFind.InterceptArrowKeys = False
        Me.txtFind.Location = New System.Drawing.Point(12, 9)
        Me.txtFind.Name = "txtFind"
        Me.txtFind.NumericInput = False
        Me.txtFind.Size = New System.Drawing.Size(510, 22)
        Me.txtFind.TabIndex = 0
        Me.txtFind.Tag = Nothing
        Me.txtFind.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtFind.TrimStart = True
        Me.txtFind.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DownArrow
        Me.txtFind.VisualStyle = C1.Win.C1Input.VisualStyle.Office2010Blue
        Me.txtFind.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2010Blue
        '
        'btnfildel
        '
        Me.btnfildel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnfildel.Image = CType(resources.GetObject("btnfildel.Image"), System.Drawing.Image)
        Me.btnfildel.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnfildel.Location = New System.Drawing.Point(528, 8)
        Me.btnfildel.Name = "btnfildel"
        Me.btnfildel.Size = New System.Drawing.Size(77, 24)
        Me.btnfildel.TabIndex = 3
        Me.btnfildel.Text = "حذف"
        Me.btnfildel.UseVisualStyleBackColor = True
        '
        'exitButton
        '
        Me.exitButton.BackColor = System.Drawing.SystemColors.Control
        Me.exitButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.exitButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.exitButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.exitButton.Image = CType(resources.GetObject("exitButton.Image"), System.Drawing.Image)
        Me.exitButton.Location = New System.Drawing.Point(12, 5)
        Me.exitButton.Name = "exitButton"
        Me.exitButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.exitButton.Size = New System.Drawing.Size(57, 30)
        Me.exitButton.TabIndex = 13
        Me.exitButton.UseVisualStyleBackColor = False
        '
        'cmdOk
        '
        Me.cmdOk.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOk.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOk.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdOk.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOk.Image = CType(resources.GetObject("cmdOk.Image"), System.Drawing.Image)
        Me.cmdOk.Location = New System.Drawing.Point(398, 3)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmdOk.Size = New System.Drawing.Size(141, 34)
        Me.cmdOk.TabIndex = 10
        Me.cmdOk.UseVisualStyleBackColor = False
        '
        'frmDscsrchGrid
        '
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(632, 375)
        Me.ControlBox = False
        Me.Controls.Add(Me.SplitContainer1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Name = "frmDscsrchGrid"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmDscsrchGrid"
        CType(Me.GoodGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer2.ResumeLayout(False)
        CType(Me.txtFind, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Public WithEvents GoodGrid As MyXtraGrid.MyGridControl
    Friend WithEvents GridView1 As MyXtraGrid.MyGridView
    Friend WithEvents DetailAccCode As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents DetailAccDesc As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Public WithEvents cmdOk As System.Windows.Forms.Button
    Public WithEvents exitButton As System.Windows.Forms.Button
    Friend WithEvents SplitContainer2 As System.Windows.Forms.SplitContainer
    Friend WithEvents btnfildel As System.Windows.Forms.Button
    Friend WithEvents txtFind As C1.Win.C1Input.C1DropDownControl
End Class
