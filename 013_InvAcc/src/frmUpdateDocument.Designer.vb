<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUpdateDocument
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
    Public WithEvents txtCode As System.Windows.Forms.TextBox
    Public WithEvents txtDesc As System.Windows.Forms.TextBox
    Public WithEvents _cmdAction_3 As System.Windows.Forms.Button
    Public WithEvents _cmdAction_2 As System.Windows.Forms.Button
    Public WithEvents _cmdAction_0 As System.Windows.Forms.Button
    Public WithEvents _cmdAction_1 As System.Windows.Forms.Button
    Public WithEvents txtFinance As System.Windows.Forms.TextBox
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents framBody As System.Windows.Forms.GroupBox
    Public WithEvents SkinlblSelect As System.Windows.Forms.Label
    Public WithEvents shpSelect As System.Windows.Forms.Label
    Public WithEvents cmdAction As Microsoft.VisualBasic.Compatibility.VB6.ButtonArray
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmUpdateDocument))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me._cmdAction_3 = New System.Windows.Forms.Button()
        Me._cmdAction_2 = New System.Windows.Forms.Button()
        Me._cmdAction_0 = New System.Windows.Forms.Button()
        Me._cmdAction_1 = New System.Windows.Forms.Button()
        Me.txtCode = New System.Windows.Forms.TextBox()
        Me.txtDesc = New System.Windows.Forms.TextBox()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.txtFinance = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.framBody = New System.Windows.Forms.GroupBox()
        Me.flxDocumentList = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.SkinlblSelect = New System.Windows.Forms.Label()
        Me.shpSelect = New System.Windows.Forms.Label()
        Me.cmdAction = New Microsoft.VisualBasic.Compatibility.VB6.ButtonArray(Me.components)
        Me.Frame1.SuspendLayout
        Me.framBody.SuspendLayout
        CType(Me.flxDocumentList,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.cmdAction,System.ComponentModel.ISupportInitialize).BeginInit
        Me.SuspendLayout
        '
        '_cmdAction_3
        '
        Me._cmdAction_3.BackColor = System.Drawing.SystemColors.Control
        Me._cmdAction_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdAction_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdAction_3.Image = CType(resources.GetObject("_cmdAction_3.Image"),System.Drawing.Image)
        Me.cmdAction.SetIndex(Me._cmdAction_3, CType(3,Short))
        Me._cmdAction_3.Location = New System.Drawing.Point(8, 412)
        Me._cmdAction_3.Name = "_cmdAction_3"
        Me._cmdAction_3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._cmdAction_3.Size = New System.Drawing.Size(81, 34)
        Me._cmdAction_3.TabIndex = 7
        Me._cmdAction_3.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me._cmdAction_3, "خروج")
        Me._cmdAction_3.UseVisualStyleBackColor = false
        '
        '_cmdAction_2
        '
        Me._cmdAction_2.BackColor = System.Drawing.SystemColors.Control
        Me._cmdAction_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdAction_2.Enabled = false
        Me._cmdAction_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdAction_2.Image = CType(resources.GetObject("_cmdAction_2.Image"),System.Drawing.Image)
        Me.cmdAction.SetIndex(Me._cmdAction_2, CType(2,Short))
        Me._cmdAction_2.Location = New System.Drawing.Point(96, 412)
        Me._cmdAction_2.Name = "_cmdAction_2"
        Me._cmdAction_2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._cmdAction_2.Size = New System.Drawing.Size(81, 34)
        Me._cmdAction_2.TabIndex = 6
        Me._cmdAction_2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me._cmdAction_2, "ثبت")
        Me._cmdAction_2.UseVisualStyleBackColor = false
        '
        '_cmdAction_0
        '
        Me._cmdAction_0.BackColor = System.Drawing.SystemColors.Control
        Me._cmdAction_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdAction_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdAction_0.Image = CType(resources.GetObject("_cmdAction_0.Image"),System.Drawing.Image)
        Me.cmdAction.SetIndex(Me._cmdAction_0, CType(0,Short))
        Me._cmdAction_0.Location = New System.Drawing.Point(96, 11)
        Me._cmdAction_0.Name = "_cmdAction_0"
        Me._cmdAction_0.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._cmdAction_0.Size = New System.Drawing.Size(81, 34)
        Me._cmdAction_0.TabIndex = 4
        Me._cmdAction_0.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me._cmdAction_0, "محدوده اسناد")
        Me._cmdAction_0.UseVisualStyleBackColor = false
        '
        '_cmdAction_1
        '
        Me._cmdAction_1.BackColor = System.Drawing.SystemColors.Control
        Me._cmdAction_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdAction_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdAction_1.Image = CType(resources.GetObject("_cmdAction_1.Image"),System.Drawing.Image)
        Me.cmdAction.SetIndex(Me._cmdAction_1, CType(1,Short))
        Me._cmdAction_1.Location = New System.Drawing.Point(8, 11)
        Me._cmdAction_1.Name = "_cmdAction_1"
        Me._cmdAction_1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._cmdAction_1.Size = New System.Drawing.Size(81, 34)
        Me._cmdAction_1.TabIndex = 2
        Me._cmdAction_1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me._cmdAction_1, "بازيابي")
        Me._cmdAction_1.UseVisualStyleBackColor = false
        '
        'txtCode
        '
        Me.txtCode.AcceptsReturn = true
        Me.txtCode.BackColor = System.Drawing.SystemColors.Window
        Me.txtCode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCode.Location = New System.Drawing.Point(192, 416)
        Me.txtCode.MaxLength = 0
        Me.txtCode.Name = "txtCode"
        Me.txtCode.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtCode.Size = New System.Drawing.Size(17, 21)
        Me.txtCode.TabIndex = 9
        Me.txtCode.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtCode.Visible = false
        '
        'txtDesc
        '
        Me.txtDesc.AcceptsReturn = true
        Me.txtDesc.BackColor = System.Drawing.SystemColors.Control
        Me.txtDesc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDesc.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDesc.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDesc.Location = New System.Drawing.Point(448, 416)
        Me.txtDesc.MaxLength = 0
        Me.txtDesc.Name = "txtDesc"
        Me.txtDesc.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtDesc.Size = New System.Drawing.Size(369, 21)
        Me.txtDesc.TabIndex = 8
        Me.txtDesc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me._cmdAction_0)
        Me.Frame1.Controls.Add(Me._cmdAction_1)
        Me.Frame1.Controls.Add(Me.txtFinance)
        Me.Frame1.Controls.Add(Me.Label1)
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(1, 0)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Frame1.Size = New System.Drawing.Size(816, 49)
        Me.Frame1.TabIndex = 0
        Me.Frame1.TabStop = false
        '
        'txtFinance
        '
        Me.txtFinance.AcceptsReturn = true
        Me.txtFinance.BackColor = System.Drawing.SystemColors.Control
        Me.txtFinance.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFinance.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFinance.Enabled = false
        Me.txtFinance.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFinance.Location = New System.Drawing.Point(679, 16)
        Me.txtFinance.MaxLength = 0
        Me.txtFinance.Name = "txtFinance"
        Me.txtFinance.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtFinance.Size = New System.Drawing.Size(49, 21)
        Me.txtFinance.TabIndex = 1
        Me.txtFinance.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(740, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label1.Size = New System.Drawing.Size(61, 21)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "سال مالي"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'framBody
        '
        Me.framBody.BackColor = System.Drawing.SystemColors.Control
        Me.framBody.Controls.Add(Me.flxDocumentList)
        Me.framBody.ForeColor = System.Drawing.SystemColors.ControlText
        Me.framBody.Location = New System.Drawing.Point(1, 48)
        Me.framBody.Name = "framBody"
        Me.framBody.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.framBody.Size = New System.Drawing.Size(816, 361)
        Me.framBody.TabIndex = 3
        Me.framBody.TabStop = false
        '
        'flxDocumentList
        '
        Me.flxDocumentList.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.XpThemes
        Me.flxDocumentList.Cols = 14
        Me.flxDocumentList.ColumnInfo = resources.GetString("flxDocumentList.ColumnInfo")
        Me.flxDocumentList.Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDKbdMouse
        Me.flxDocumentList.ExplorerBar = C1.Win.C1FlexGrid.Classic.ExplorerBarSettings.flexExSortShow
        Me.flxDocumentList.ExtendLastCol = true
        Me.flxDocumentList.FixedCols = 0
        Me.flxDocumentList.GridColorFixed = System.Drawing.SystemColors.ControlDark
        Me.flxDocumentList.Location = New System.Drawing.Point(6, 13)
        Me.flxDocumentList.Name = "flxDocumentList"
        Me.flxDocumentList.NodeClosedPicture = Nothing
        Me.flxDocumentList.NodeOpenPicture = Nothing
        Me.flxDocumentList.OutlineCol = -1
        Me.flxDocumentList.Rows = 2
        Me.flxDocumentList.Size = New System.Drawing.Size(803, 342)
        Me.flxDocumentList.StyleInfo = resources.GetString("flxDocumentList.StyleInfo")
        Me.flxDocumentList.TabIndex = 6
        Me.flxDocumentList.TreeColor = System.Drawing.Color.DarkGray
        Me.flxDocumentList.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2007Silver
        '
        'SkinlblSelect
        '
        Me.SkinlblSelect.BackColor = System.Drawing.SystemColors.Control
        Me.SkinlblSelect.Cursor = System.Windows.Forms.Cursors.Default
        Me.SkinlblSelect.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SkinlblSelect.Location = New System.Drawing.Point(216, 416)
        Me.SkinlblSelect.Name = "SkinlblSelect"
        Me.SkinlblSelect.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.SkinlblSelect.Size = New System.Drawing.Size(197, 25)
        Me.SkinlblSelect.TabIndex = 11
        Me.SkinlblSelect.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'shpSelect
        '
        Me.shpSelect.BackColor = System.Drawing.Color.Red
        Me.shpSelect.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.shpSelect.ForeColor = System.Drawing.Color.Black
        Me.shpSelect.Location = New System.Drawing.Point(424, 420)
        Me.shpSelect.Name = "shpSelect"
        Me.shpSelect.Size = New System.Drawing.Size(17, 17)
        Me.shpSelect.TabIndex = 12
        Me.shpSelect.Text = "shpSelect"
        Me.shpSelect.Visible = false
        '
        'frmUpdateDocument
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(822, 446)
        Me.Controls.Add(Me.txtCode)
        Me.Controls.Add(Me.txtDesc)
        Me.Controls.Add(Me._cmdAction_3)
        Me.Controls.Add(Me._cmdAction_2)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.framBody)
        Me.Controls.Add(Me.SkinlblSelect)
        Me.Controls.Add(Me.shpSelect)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Location = New System.Drawing.Point(3, 29)
        Me.MaximizeBox = false
        Me.MinimizeBox = false
        Me.Name = "frmUpdateDocument"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "اصلاح اسناد حسابداري انبار..."
        Me.Frame1.ResumeLayout(false)
        Me.Frame1.PerformLayout
        Me.framBody.ResumeLayout(false)
        CType(Me.flxDocumentList,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.cmdAction,System.ComponentModel.ISupportInitialize).EndInit
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub
    Friend WithEvents flxDocumentList As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
#End Region 
End Class
