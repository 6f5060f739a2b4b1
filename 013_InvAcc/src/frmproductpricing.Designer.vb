<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmproductpricing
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
	Public WithEvents _cmdAction_3 As System.Windows.Forms.Button
	Public WithEvents _cmdAction_2 As System.Windows.Forms.Button
	Public WithEvents _cmdAction_0 As System.Windows.Forms.Button
	Public WithEvents _cmdAction_1 As System.Windows.Forms.Button
	Public WithEvents txtFinance As System.Windows.Forms.TextBox
	Public WithEvents _mskForm_0 As System.Windows.Forms.MaskedTextBox
	Public WithEvents _mskForm_1 As System.Windows.Forms.MaskedTextBox
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	Public WithEvents framBody As System.Windows.Forms.GroupBox
	Public WithEvents cmdAction As Microsoft.VisualBasic.Compatibility.VB6.ButtonArray
	Public WithEvents mskForm As Microsoft.VisualBasic.Compatibility.VB6.MaskedTextBoxArray
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmproductpricing))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me._cmdAction_3 = New System.Windows.Forms.Button()
        Me._cmdAction_2 = New System.Windows.Forms.Button()
        Me._cmdAction_0 = New System.Windows.Forms.Button()
        Me._cmdAction_1 = New System.Windows.Forms.Button()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.txtFinance = New System.Windows.Forms.TextBox()
        Me._mskForm_0 = New System.Windows.Forms.MaskedTextBox()
        Me._mskForm_1 = New System.Windows.Forms.MaskedTextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.framBody = New System.Windows.Forms.GroupBox()
        Me.flxDocumentList = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.cmdAction = New Microsoft.VisualBasic.Compatibility.VB6.ButtonArray(Me.components)
        Me.mskForm = New Microsoft.VisualBasic.Compatibility.VB6.MaskedTextBoxArray(Me.components)
        Me.prgCalculate = New System.Windows.Forms.ProgressBar()
        Me.Frame1.SuspendLayout()
        Me.framBody.SuspendLayout()
        CType(Me.flxDocumentList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdAction, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.mskForm, System.ComponentModel.ISupportInitialize).BeginInit()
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
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me._cmdAction_0)
        Me.Frame1.Controls.Add(Me._cmdAction_1)
        Me.Frame1.Controls.Add(Me.txtFinance)
        Me.Frame1.Controls.Add(Me._mskForm_0)
        Me.Frame1.Controls.Add(Me._mskForm_1)
        Me.Frame1.Controls.Add(Me.Label3)
        Me.Frame1.Controls.Add(Me.Label2)
        Me.Frame1.Controls.Add(Me.Label1)
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(4, 3)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Frame1.Size = New System.Drawing.Size(812, 49)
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
        Me.txtFinance.Location = New System.Drawing.Point(702, 19)
        Me.txtFinance.MaxLength = 0
        Me.txtFinance.Name = "txtFinance"
        Me.txtFinance.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtFinance.Size = New System.Drawing.Size(49, 21)
        Me.txtFinance.TabIndex = 1
        Me.txtFinance.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_mskForm_0
        '
        Me._mskForm_0.AllowPromptAsInput = False
        Me.mskForm.SetIndex(Me._mskForm_0, CType(0, Short))
        Me._mskForm_0.Location = New System.Drawing.Point(422, 16)
        Me._mskForm_0.Mask = "####/##/##"
        Me._mskForm_0.Name = "_mskForm_0"
        Me._mskForm_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._mskForm_0.Size = New System.Drawing.Size(89, 21)
        Me._mskForm_0.TabIndex = 8
        Me._mskForm_0.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        '_mskForm_1
        '
        Me._mskForm_1.AllowPromptAsInput = False
        Me.mskForm.SetIndex(Me._mskForm_1, CType(1, Short))
        Me._mskForm_1.Location = New System.Drawing.Point(267, 17)
        Me._mskForm_1.Mask = "####/##/##"
        Me._mskForm_1.Name = "_mskForm_1"
        Me._mskForm_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._mskForm_1.Size = New System.Drawing.Size(89, 21)
        Me._mskForm_1.TabIndex = 9
        Me._mskForm_1.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(362, 18)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label3.Size = New System.Drawing.Size(54, 18)
        Me.Label3.TabIndex = 13
        Me.Label3.Text = "تاتاريخ"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(530, 18)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label2.Size = New System.Drawing.Size(59, 22)
        Me.Label2.TabIndex = 12
        Me.Label2.Text = "ازتاريخ"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(757, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label1.Size = New System.Drawing.Size(49, 22)
        Me.Label1.TabIndex = 11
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
        Me.framBody.TabStop = False
        '
        'flxDocumentList
        '
        Me.flxDocumentList.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.XpThemes
        Me.flxDocumentList.Cols = 14
        Me.flxDocumentList.ColumnInfo = resources.GetString("flxDocumentList.ColumnInfo")
        Me.flxDocumentList.ExplorerBar = C1.Win.C1FlexGrid.Classic.ExplorerBarSettings.flexExSortShow
        Me.flxDocumentList.ExtendLastCol = True
        Me.flxDocumentList.GridColorFixed = System.Drawing.SystemColors.ControlDark
        Me.flxDocumentList.Location = New System.Drawing.Point(7, 10)
        Me.flxDocumentList.Name = "flxDocumentList"
        Me.flxDocumentList.NodeClosedPicture = Nothing
        Me.flxDocumentList.NodeOpenPicture = Nothing
        Me.flxDocumentList.OutlineCol = -1
        Me.flxDocumentList.Rows = 2
        Me.flxDocumentList.Size = New System.Drawing.Size(803, 345)
        Me.flxDocumentList.StyleInfo = resources.GetString("flxDocumentList.StyleInfo")
        Me.flxDocumentList.TabIndex = 0
        Me.flxDocumentList.TreeColor = System.Drawing.Color.DarkGray
        Me.flxDocumentList.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2007Silver
        '
        'prgCalculate
        '
        Me.prgCalculate.Location = New System.Drawing.Point(204, 412)
        Me.prgCalculate.Name = "prgCalculate"
        Me.prgCalculate.Size = New System.Drawing.Size(612, 28)
        Me.prgCalculate.TabIndex = 11
        Me.prgCalculate.Visible = False
        '
        'frmproductpricing
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(822, 446)
        Me.Controls.Add(Me.prgCalculate)
        Me.Controls.Add(Me._cmdAction_3)
        Me.Controls.Add(Me._cmdAction_2)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.framBody)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Location = New System.Drawing.Point(3, 29)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmproductpricing"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.WindowsDefaultLocation
        Me.Text = "قيمت گذاري محصول"
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.framBody.ResumeLayout(False)
        CType(Me.flxDocumentList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdAction, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.mskForm, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents flxDocumentList As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
    Friend WithEvents prgCalculate As System.Windows.Forms.ProgressBar
#End Region
End Class
