<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUpdateFactDocument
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmUpdateFactDocument))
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
        Me.flxDocumentListFact = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.SkinlblSelect = New System.Windows.Forms.Label()
        Me.shpSelect = New System.Windows.Forms.Label()
        Me.cmdAction = New Microsoft.VisualBasic.Compatibility.VB6.ButtonArray(Me.components)
        Me.Frame1.SuspendLayout()
        Me.framBody.SuspendLayout()
        CType(Me.flxDocumentListFact, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdAction, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        '_cmdAction_3
        '
        Me._cmdAction_3.BackColor = System.Drawing.SystemColors.Control
        Me._cmdAction_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdAction_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdAction_3.Image = CType(resources.GetObject("_cmdAction_3.Image"), System.Drawing.Image)
        Me.cmdAction.SetIndex(Me._cmdAction_3, CType(3, Short))
        Me._cmdAction_3.Location = New System.Drawing.Point(8, 412)
        Me._cmdAction_3.Name = "_cmdAction_3"
        Me._cmdAction_3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._cmdAction_3.Size = New System.Drawing.Size(81, 34)
        Me._cmdAction_3.TabIndex = 7
        Me._cmdAction_3.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me._cmdAction_3, "خروج")
        Me._cmdAction_3.UseVisualStyleBackColor = False
        '
        '_cmdAction_2
        '
        Me._cmdAction_2.BackColor = System.Drawing.SystemColors.Control
        Me._cmdAction_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdAction_2.Enabled = False
        Me._cmdAction_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdAction_2.Image = CType(resources.GetObject("_cmdAction_2.Image"), System.Drawing.Image)
        Me.cmdAction.SetIndex(Me._cmdAction_2, CType(2, Short))
        Me._cmdAction_2.Location = New System.Drawing.Point(96, 412)
        Me._cmdAction_2.Name = "_cmdAction_2"
        Me._cmdAction_2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._cmdAction_2.Size = New System.Drawing.Size(81, 34)
        Me._cmdAction_2.TabIndex = 6
        Me._cmdAction_2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me._cmdAction_2, "ثبت")
        Me._cmdAction_2.UseVisualStyleBackColor = False
        '
        '_cmdAction_0
        '
        Me._cmdAction_0.BackColor = System.Drawing.SystemColors.Control
        Me._cmdAction_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdAction_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdAction_0.Image = CType(resources.GetObject("_cmdAction_0.Image"), System.Drawing.Image)
        Me.cmdAction.SetIndex(Me._cmdAction_0, CType(0, Short))
        Me._cmdAction_0.Location = New System.Drawing.Point(96, 11)
        Me._cmdAction_0.Name = "_cmdAction_0"
        Me._cmdAction_0.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._cmdAction_0.Size = New System.Drawing.Size(81, 34)
        Me._cmdAction_0.TabIndex = 4
        Me._cmdAction_0.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me._cmdAction_0, "محدوده اسناد")
        Me._cmdAction_0.UseVisualStyleBackColor = False
        '
        '_cmdAction_1
        '
        Me._cmdAction_1.BackColor = System.Drawing.SystemColors.Control
        Me._cmdAction_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdAction_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdAction_1.Image = CType(resources.GetObject("_cmdAction_1.Image"), System.Drawing.Image)
        Me.cmdAction.SetIndex(Me._cmdAction_1, CType(1, Short))
        Me._cmdAction_1.Location = New System.Drawing.Point(8, 11)
        Me._cmdAction_1.Name = "_cmdAction_1"
        Me._cmdAction_1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._cmdAction_1.Size = New System.Drawing.Size(81, 34)
        Me._cmdAction_1.TabIndex = 2
        Me._cmdAction_1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me._cmdAction_1, "بازيابي")
        Me._cmdAction_1.UseVisualStyleBackColor = False
        '
        'txtCode
        '
        Me.txtCode.AcceptsReturn = True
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
        Me.txtCode.Visible = False
        '
        'txtDesc
        '
        Me.txtDesc.AcceptsReturn = True
        Me.txtDesc.BackColor = System.Drawing.SystemColors.Control
        Me.txtDesc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDesc.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDesc.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDesc.Location = New System.Drawing.Point(448, 416)
        Me.txtDesc.MaxLength = 0
        Me.txtDesc.Name = "txtDesc"
        Me.txtDesc.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtDesc.Size = New System.Drawing.Size(361, 21)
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
        Me.Frame1.TabStop = False
        '
        'txtFinance
        '
        Me.txtFinance.AcceptsReturn = True
        Me.txtFinance.BackColor = System.Drawing.SystemColors.Control
        Me.txtFinance.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFinance.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFinance.Enabled = False
        Me.txtFinance.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFinance.Location = New System.Drawing.Point(677, 16)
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
        Me.Label1.Location = New System.Drawing.Point(736, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label1.Size = New System.Drawing.Size(49, 21)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "سال مالي"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'framBody
        '
        Me.framBody.BackColor = System.Drawing.SystemColors.Control
        Me.framBody.Controls.Add(Me.flxDocumentListFact)
        Me.framBody.ForeColor = System.Drawing.SystemColors.ControlText
        Me.framBody.Location = New System.Drawing.Point(1, 48)
        Me.framBody.Name = "framBody"
        Me.framBody.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.framBody.Size = New System.Drawing.Size(816, 361)
        Me.framBody.TabIndex = 3
        Me.framBody.TabStop = False
        '
        'flxDocumentListFact
        '
        Me.flxDocumentListFact.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.XpThemes
        Me.flxDocumentListFact.Cols = 13
        Me.flxDocumentListFact.ColumnInfo = resources.GetString("flxDocumentListFact.ColumnInfo")
        Me.flxDocumentListFact.Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDKbdMouse
        Me.flxDocumentListFact.ExplorerBar = C1.Win.C1FlexGrid.Classic.ExplorerBarSettings.flexExSortShow
        Me.flxDocumentListFact.ExtendLastCol = True
        Me.flxDocumentListFact.FixedCols = 0
        Me.flxDocumentListFact.GridColorFixed = System.Drawing.SystemColors.ControlDark
        Me.flxDocumentListFact.Location = New System.Drawing.Point(8, 20)
        Me.flxDocumentListFact.Name = "flxDocumentListFact"
        Me.flxDocumentListFact.NodeClosedPicture = Nothing
        Me.flxDocumentListFact.NodeOpenPicture = Nothing
        Me.flxDocumentListFact.OutlineCol = -1
        Me.flxDocumentListFact.Rows = 2
        Me.flxDocumentListFact.Size = New System.Drawing.Size(802, 335)
        Me.flxDocumentListFact.StyleInfo = resources.GetString("flxDocumentListFact.StyleInfo")
        Me.flxDocumentListFact.TabIndex = 6
        Me.flxDocumentListFact.TreeColor = System.Drawing.Color.DarkGray
        Me.flxDocumentListFact.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2007Silver
        '
        'SkinlblSelect
        '
        Me.SkinlblSelect.BackColor = System.Drawing.SystemColors.Control
        Me.SkinlblSelect.Cursor = System.Windows.Forms.Cursors.Default
        Me.SkinlblSelect.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SkinlblSelect.Location = New System.Drawing.Point(232, 416)
        Me.SkinlblSelect.Name = "SkinlblSelect"
        Me.SkinlblSelect.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.SkinlblSelect.Size = New System.Drawing.Size(177, 21)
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
        Me.shpSelect.Visible = False
        '
        'frmUpdateFactDocument
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(817, 446)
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
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmUpdateFactDocument"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "اصلاح اسناد صورتحساب ..."
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.framBody.ResumeLayout(False)
        CType(Me.flxDocumentListFact, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdAction, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents flxDocumentListFact As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
#End Region 
End Class
