<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmDistitems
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
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents cmdreturn As System.Windows.Forms.Button
	Public WithEvents cmdPrint As System.Windows.Forms.Button
	Public WithEvents SSFrame1 As System.Windows.Forms.GroupBox
	Public WithEvents SumCreditor As System.Windows.Forms.TextBox
	Public WithEvents SumDebtor As System.Windows.Forms.TextBox
	Public WithEvents StartDoc As System.Windows.Forms.TextBox
	Public WithEvents EndDoc As System.Windows.Forms.TextBox
	Public WithEvents TotDocNo As System.Windows.Forms.TextBox
	Public WithEvents EndDate As System.Windows.Forms.MaskedTextBox
	Public WithEvents StartDate As System.Windows.Forms.MaskedTextBox
	Public WithEvents Label6 As System.Windows.Forms.Label
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents SSFrame4 As System.Windows.Forms.GroupBox
	Public WithEvents Report1 As AxCrystal.AxCrystalReport
	Public WithEvents DocDate As System.Windows.Forms.MaskedTextBox
	Public WithEvents Label7 As System.Windows.Forms.Label
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents DataGrid1 As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDistitems))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.SSFrame1 = New System.Windows.Forms.GroupBox()
		Me.cmdreturn = New System.Windows.Forms.Button()
		Me.cmdPrint = New System.Windows.Forms.Button()
		Me.SumCreditor = New System.Windows.Forms.TextBox()
		Me.SumDebtor = New System.Windows.Forms.TextBox()
		Me.StartDoc = New System.Windows.Forms.TextBox()
		Me.EndDoc = New System.Windows.Forms.TextBox()
		Me.TotDocNo = New System.Windows.Forms.TextBox()
		Me.SSFrame4 = New System.Windows.Forms.GroupBox()
		Me.EndDate = New System.Windows.Forms.MaskedTextBox()
		Me.StartDate = New System.Windows.Forms.MaskedTextBox()
		Me.Label6 = New System.Windows.Forms.Label()
		Me.Label5 = New System.Windows.Forms.Label()
		Me.Label3 = New System.Windows.Forms.Label()
		Me.Label2 = New System.Windows.Forms.Label()
		Me.Report1 = New AxCrystal.AxCrystalReport()
		Me.DocDate = New System.Windows.Forms.MaskedTextBox()
		Me.Label7 = New System.Windows.Forms.Label()
		Me.Label4 = New System.Windows.Forms.Label()
		Me.Label1 = New System.Windows.Forms.Label()
		Me.DataGrid1 = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
		Me.SSFrame1.SuspendLayout()
		Me.SSFrame4.SuspendLayout()
		CType(Me.Report1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'SSFrame1
		'
		Me.SSFrame1.BackColor = System.Drawing.SystemColors.Control
		Me.SSFrame1.Controls.Add(Me.cmdreturn)
		Me.SSFrame1.Controls.Add(Me.cmdPrint)
		Me.SSFrame1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.SSFrame1.Location = New System.Drawing.Point(0, 275)
		Me.SSFrame1.Name = "SSFrame1"
		Me.SSFrame1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.SSFrame1.Size = New System.Drawing.Size(511, 46)
		Me.SSFrame1.TabIndex = 17
		Me.SSFrame1.TabStop = False
		'
		'cmdreturn
		'
		Me.cmdreturn.BackColor = System.Drawing.SystemColors.Control
		Me.cmdreturn.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdreturn.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.cmdreturn.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdreturn.Image = CType(resources.GetObject("cmdreturn.Image"), System.Drawing.Image)
		Me.cmdreturn.Location = New System.Drawing.Point(12, 9)
		Me.cmdreturn.Name = "cmdreturn"
		Me.cmdreturn.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdreturn.Size = New System.Drawing.Size(69, 31)
		Me.cmdreturn.TabIndex = 18
		Me.cmdreturn.Text = "خروج"
		Me.cmdreturn.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.cmdreturn.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
		Me.cmdreturn.UseVisualStyleBackColor = False
		'
		'cmdPrint
		'
		Me.cmdPrint.BackColor = System.Drawing.SystemColors.Control
		Me.cmdPrint.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdPrint.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.cmdPrint.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPrint.Image = CType(resources.GetObject("cmdPrint.Image"), System.Drawing.Image)
		Me.cmdPrint.Location = New System.Drawing.Point(87, 9)
		Me.cmdPrint.Name = "cmdPrint"
		Me.cmdPrint.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdPrint.Size = New System.Drawing.Size(75, 31)
		Me.cmdPrint.TabIndex = 19
		Me.cmdPrint.Text = "چاپ"
		Me.cmdPrint.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.cmdPrint.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
		Me.cmdPrint.UseVisualStyleBackColor = False
		'
		'SumCreditor
		'
		Me.SumCreditor.AcceptsReturn = True
		Me.SumCreditor.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.SumCreditor.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.SumCreditor.Enabled = False
		Me.SumCreditor.ForeColor = System.Drawing.Color.Black
		Me.SumCreditor.Location = New System.Drawing.Point(8, 241)
		Me.SumCreditor.MaxLength = 0
		Me.SumCreditor.Name = "SumCreditor"
		Me.SumCreditor.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.SumCreditor.Size = New System.Drawing.Size(129, 21)
		Me.SumCreditor.TabIndex = 14
		Me.SumCreditor.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'SumDebtor
		'
		Me.SumDebtor.AcceptsReturn = True
		Me.SumDebtor.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.SumDebtor.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.SumDebtor.Enabled = False
		Me.SumDebtor.ForeColor = System.Drawing.Color.Black
		Me.SumDebtor.Location = New System.Drawing.Point(144, 243)
		Me.SumDebtor.MaxLength = 0
		Me.SumDebtor.Name = "SumDebtor"
		Me.SumDebtor.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.SumDebtor.Size = New System.Drawing.Size(129, 21)
		Me.SumDebtor.TabIndex = 13
		Me.SumDebtor.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'StartDoc
		'
		Me.StartDoc.AcceptsReturn = True
		Me.StartDoc.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.StartDoc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.StartDoc.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.StartDoc.Enabled = False
		Me.StartDoc.ForeColor = System.Drawing.Color.Blue
		Me.StartDoc.Location = New System.Drawing.Point(360, 48)
		Me.StartDoc.MaxLength = 0
		Me.StartDoc.Name = "StartDoc"
		Me.StartDoc.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartDoc.Size = New System.Drawing.Size(41, 21)
		Me.StartDoc.TabIndex = 3
		Me.StartDoc.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'EndDoc
		'
		Me.EndDoc.AcceptsReturn = True
		Me.EndDoc.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.EndDoc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.EndDoc.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.EndDoc.Enabled = False
		Me.EndDoc.ForeColor = System.Drawing.Color.Blue
		Me.EndDoc.Location = New System.Drawing.Point(360, 72)
		Me.EndDoc.MaxLength = 0
		Me.EndDoc.Name = "EndDoc"
		Me.EndDoc.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.EndDoc.Size = New System.Drawing.Size(41, 21)
		Me.EndDoc.TabIndex = 2
		Me.EndDoc.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'TotDocNo
		'
		Me.TotDocNo.AcceptsReturn = True
		Me.TotDocNo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.TotDocNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.TotDocNo.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TotDocNo.Enabled = False
		Me.TotDocNo.ForeColor = System.Drawing.Color.Blue
		Me.TotDocNo.Location = New System.Drawing.Point(360, 8)
		Me.TotDocNo.MaxLength = 0
		Me.TotDocNo.Name = "TotDocNo"
		Me.TotDocNo.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TotDocNo.Size = New System.Drawing.Size(41, 21)
		Me.TotDocNo.TabIndex = 1
		Me.TotDocNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'SSFrame4
		'
		Me.SSFrame4.BackColor = System.Drawing.SystemColors.Control
		Me.SSFrame4.Controls.Add(Me.EndDate)
		Me.SSFrame4.Controls.Add(Me.StartDate)
		Me.SSFrame4.Controls.Add(Me.Label6)
		Me.SSFrame4.Controls.Add(Me.Label5)
		Me.SSFrame4.Controls.Add(Me.Label3)
		Me.SSFrame4.Controls.Add(Me.Label2)
		Me.SSFrame4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.SSFrame4.Location = New System.Drawing.Point(0, 30)
		Me.SSFrame4.Name = "SSFrame4"
		Me.SSFrame4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.SSFrame4.Size = New System.Drawing.Size(513, 65)
		Me.SSFrame4.TabIndex = 6
		Me.SSFrame4.TabStop = False
		'
		'EndDate
		'
		Me.EndDate.AllowPromptAsInput = False
		Me.EndDate.Enabled = False
		Me.EndDate.ForeColor = System.Drawing.Color.Black
		Me.EndDate.Location = New System.Drawing.Point(32, 40)
		Me.EndDate.Mask = "####/##/##"
		Me.EndDate.Name = "EndDate"
		Me.EndDate.Size = New System.Drawing.Size(73, 21)
		Me.EndDate.TabIndex = 9
		'
		'StartDate
		'
		Me.StartDate.AllowPromptAsInput = False
		Me.StartDate.Enabled = False
		Me.StartDate.ForeColor = System.Drawing.Color.Black
		Me.StartDate.Location = New System.Drawing.Point(32, 16)
		Me.StartDate.Mask = "####/##/##"
		Me.StartDate.Name = "StartDate"
		Me.StartDate.Size = New System.Drawing.Size(73, 21)
		Me.StartDate.TabIndex = 8
		'
		'Label6
		'
		Me.Label6.BackColor = System.Drawing.SystemColors.Control
		Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label6.Location = New System.Drawing.Point(410, 40)
		Me.Label6.Name = "Label6"
		Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label6.Size = New System.Drawing.Size(89, 17)
		Me.Label6.TabIndex = 12
		Me.Label6.Text = ": تاشماره فاکتور"
		'
		'Label5
		'
		Me.Label5.BackColor = System.Drawing.SystemColors.Control
		Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label5.Location = New System.Drawing.Point(112, 40)
		Me.Label5.Name = "Label5"
		Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label5.Size = New System.Drawing.Size(57, 17)
		Me.Label5.TabIndex = 11
		Me.Label5.Text = ": تاتاريخ "
		'
		'Label3
		'
		Me.Label3.BackColor = System.Drawing.SystemColors.Control
		Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label3.Location = New System.Drawing.Point(112, 16)
		Me.Label3.Name = "Label3"
		Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label3.Size = New System.Drawing.Size(57, 17)
		Me.Label3.TabIndex = 10
		Me.Label3.Text = ": ازتاريخ "
		'
		'Label2
		'
		Me.Label2.BackColor = System.Drawing.SystemColors.Control
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Location = New System.Drawing.Point(408, 16)
		Me.Label2.Name = "Label2"
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.Size = New System.Drawing.Size(89, 17)
		Me.Label2.TabIndex = 7
		Me.Label2.Text = ": ازشماره فاکتور"
		'
		'Report1
		'
		Me.Report1.Enabled = True
		Me.Report1.Location = New System.Drawing.Point(240, 0)
		Me.Report1.Name = "Report1"
		Me.Report1.OcxState = CType(resources.GetObject("Report1.OcxState"), System.Windows.Forms.AxHost.State)
		Me.Report1.Size = New System.Drawing.Size(28, 28)
		Me.Report1.TabIndex = 18
		'
		'DocDate
		'
		Me.DocDate.AllowPromptAsInput = False
		Me.DocDate.Enabled = False
		Me.DocDate.ForeColor = System.Drawing.Color.Black
		Me.DocDate.Location = New System.Drawing.Point(32, 8)
		Me.DocDate.Mask = "####/##/##"
		Me.DocDate.Name = "DocDate"
		Me.DocDate.Size = New System.Drawing.Size(73, 21)
		Me.DocDate.TabIndex = 4
		'
		'Label7
		'
		Me.Label7.BackColor = System.Drawing.SystemColors.Control
		Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label7.Location = New System.Drawing.Point(280, 248)
		Me.Label7.Name = "Label7"
		Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label7.Size = New System.Drawing.Size(33, 17)
		Me.Label7.TabIndex = 15
		Me.Label7.Text = ": جمع "
		'
		'Label4
		'
		Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label4.Location = New System.Drawing.Point(112, 8)
		Me.Label4.Name = "Label4"
		Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label4.Size = New System.Drawing.Size(81, 17)
		Me.Label4.TabIndex = 5
		Me.Label4.Text = ": تاريخ توزیع "
		'
		'Label1
		'
		Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(408, 8)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.Size = New System.Drawing.Size(81, 17)
		Me.Label1.TabIndex = 0
		Me.Label1.Text = ": شماره توزیع "
		'
		'DataGrid1
		'
		Me.DataGrid1.Cols = 4
		Me.DataGrid1.ColumnInfo = resources.GetString("DataGrid1.ColumnInfo")
		Me.DataGrid1.Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDKbdMouse
		Me.DataGrid1.FixedCols = 0
		Me.DataGrid1.Font = New System.Drawing.Font("Tahoma", 8.25!)
		Me.DataGrid1.GridColorFixed = System.Drawing.SystemColors.ControlDark
		Me.DataGrid1.Location = New System.Drawing.Point(2, 96)
		Me.DataGrid1.Name = "DataGrid1"
		Me.DataGrid1.NodeClosedPicture = Nothing
		Me.DataGrid1.NodeOpenPicture = Nothing
		Me.DataGrid1.OutlineCol = -1
		Me.DataGrid1.Rows = 2
		Me.DataGrid1.Size = New System.Drawing.Size(511, 141)
		Me.DataGrid1.StyleInfo = resources.GetString("DataGrid1.StyleInfo")
		Me.DataGrid1.TabIndex = 32
		Me.DataGrid1.TreeColor = System.Drawing.Color.DarkGray
		'
		'frmDistitems
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(513, 327)
		Me.ControlBox = False
		Me.Controls.Add(Me.DataGrid1)
		Me.Controls.Add(Me.SSFrame1)
		Me.Controls.Add(Me.SumCreditor)
		Me.Controls.Add(Me.SumDebtor)
		Me.Controls.Add(Me.StartDoc)
		Me.Controls.Add(Me.EndDoc)
		Me.Controls.Add(Me.TotDocNo)
		Me.Controls.Add(Me.SSFrame4)
		Me.Controls.Add(Me.Report1)
		Me.Controls.Add(Me.DocDate)
		Me.Controls.Add(Me.Label7)
		Me.Controls.Add(Me.Label4)
		Me.Controls.Add(Me.Label1)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Location = New System.Drawing.Point(64, 105)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmDistitems"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "برگه توزیع"
		Me.SSFrame1.ResumeLayout(False)
		Me.SSFrame4.ResumeLayout(False)
		Me.SSFrame4.PerformLayout()
		CType(Me.Report1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub

End Class
