<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDetSpecSearch
	Inherits DevExpress.XtraEditors.XtraForm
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
	Public WithEvents cmdPrint As System.Windows.Forms.Button
	Public WithEvents cmdSrch As System.Windows.Forms.Button
	Public WithEvents cmdExit As System.Windows.Forms.Button
	Public WithEvents cmdOK As System.Windows.Forms.Button
	Public WithEvents Report1 As AxCrystal.AxCrystalReport
	Public WithEvents Label1 As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDetSpecSearch))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdPrint = New System.Windows.Forms.Button()
        Me.cmdSrch = New System.Windows.Forms.Button()
        Me.cmdExit = New System.Windows.Forms.Button()
        Me.cmdOK = New System.Windows.Forms.Button()
        Me.Report1 = New AxCrystal.AxCrystalReport()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.fgCriteria = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.fgList = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.cboGoodCat = New System.Windows.Forms.ComboBox()
        Me.adcGoodCat = New System.Windows.Forms.BindingSource(Me.components)
        CType(Me.Report1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fgCriteria, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fgList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.adcGoodCat, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdPrint
        '
        Me.cmdPrint.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPrint.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdPrint.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdPrint.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPrint.Location = New System.Drawing.Point(336, 360)
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmdPrint.Size = New System.Drawing.Size(89, 25)
        Me.cmdPrint.TabIndex = 4
        Me.cmdPrint.Text = "چاپ"
        Me.cmdPrint.UseVisualStyleBackColor = False
        Me.cmdPrint.Visible = False
        '
        'cmdSrch
        '
        Me.cmdSrch.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSrch.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSrch.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdSrch.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSrch.Location = New System.Drawing.Point(80, 16)
        Me.cmdSrch.Name = "cmdSrch"
        Me.cmdSrch.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmdSrch.Size = New System.Drawing.Size(89, 25)
        Me.cmdSrch.TabIndex = 1
        Me.cmdSrch.Text = "جستجو"
        Me.cmdSrch.UseVisualStyleBackColor = False
        '
        'cmdExit
        '
        Me.cmdExit.BackColor = System.Drawing.SystemColors.Control
        Me.cmdExit.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdExit.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdExit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdExit.Location = New System.Drawing.Point(64, 360)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdExit.Size = New System.Drawing.Size(89, 25)
        Me.cmdExit.TabIndex = 3
        Me.cmdExit.Text = "خروج"
        Me.cmdExit.UseVisualStyleBackColor = False
        '
        'cmdOK
        '
        Me.cmdOK.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOK.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOK.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdOK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOK.Location = New System.Drawing.Point(576, 360)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOK.Size = New System.Drawing.Size(89, 25)
        Me.cmdOK.TabIndex = 2
        Me.cmdOK.Text = "تاييد"
        Me.cmdOK.UseVisualStyleBackColor = False
        '
        'Report1
        '
        Me.Report1.Enabled = True
        Me.Report1.Location = New System.Drawing.Point(192, 0)
        Me.Report1.Name = "Report1"
        Me.Report1.OcxState = CType(resources.GetObject("Report1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.Report1.Size = New System.Drawing.Size(28, 28)
        Me.Report1.TabIndex = 5
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(624, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label1.Size = New System.Drawing.Size(49, 17)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "طبقه :"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'fgCriteria
        '
        Me.fgCriteria.Cols = 16
        Me.fgCriteria.ColumnInfo = resources.GetString("fgCriteria.ColumnInfo")
        Me.fgCriteria.GridColorFixed = System.Drawing.SystemColors.ControlDark
        Me.fgCriteria.Location = New System.Drawing.Point(6, 44)
        Me.fgCriteria.Name = "fgCriteria"
        Me.fgCriteria.NodeClosedPicture = Nothing
        Me.fgCriteria.NodeOpenPicture = Nothing
        Me.fgCriteria.OutlineCol = -1
        Me.fgCriteria.Rows = 2
        Me.fgCriteria.Size = New System.Drawing.Size(688, 138)
        Me.fgCriteria.StyleInfo = resources.GetString("fgCriteria.StyleInfo")
        Me.fgCriteria.TabIndex = 8
        Me.fgCriteria.TreeColor = System.Drawing.Color.DarkGray
        '
        'fgList
        '
        Me.fgList.Cols = 26
        Me.fgList.ColumnInfo = resources.GetString("fgList.ColumnInfo")
        Me.fgList.GridColorFixed = System.Drawing.SystemColors.ControlDark
        Me.fgList.Location = New System.Drawing.Point(6, 188)
        Me.fgList.Name = "fgList"
        Me.fgList.NodeClosedPicture = Nothing
        Me.fgList.NodeOpenPicture = Nothing
        Me.fgList.OutlineCol = -1
        Me.fgList.Rows = 2
        Me.fgList.Size = New System.Drawing.Size(688, 125)
        Me.fgList.StyleInfo = resources.GetString("fgList.StyleInfo")
        Me.fgList.TabIndex = 9
        Me.fgList.TreeColor = System.Drawing.Color.DarkGray
        '
        'cboGoodCat
        '
        Me.cboGoodCat.DataSource = Me.adcGoodCat
        Me.cboGoodCat.DisplayMember = "CatName"
        Me.cboGoodCat.FormattingEnabled = True
        Me.cboGoodCat.Location = New System.Drawing.Point(303, 13)
        Me.cboGoodCat.Name = "cboGoodCat"
        Me.cboGoodCat.Size = New System.Drawing.Size(317, 22)
        Me.cboGoodCat.TabIndex = 10
        Me.cboGoodCat.ValueMember = "CatCode"
        '
        'frmDetSpecSearch
        '
        Me.AcceptButton = Me.cmdOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(704, 397)
        Me.ControlBox = False
        Me.Controls.Add(Me.cboGoodCat)
        Me.Controls.Add(Me.fgList)
        Me.Controls.Add(Me.fgCriteria)
        Me.Controls.Add(Me.cmdPrint)
        Me.Controls.Add(Me.cmdSrch)
        Me.Controls.Add(Me.cmdExit)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.Report1)
        Me.Controls.Add(Me.Label1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDetSpecSearch"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "فرم جستجوي كالا بر حسب ويژگي"
        CType(Me.Report1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fgCriteria, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fgList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.adcGoodCat, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
	Friend WithEvents fgCriteria As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
	Friend WithEvents fgList As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
    Friend WithEvents cboGoodCat As System.Windows.Forms.ComboBox
    Friend WithEvents adcGoodCat As System.Windows.Forms.BindingSource
#End Region
End Class
