Namespace RP
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBankDif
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
	Public WithEvents _BankDif_2 As System.Windows.Forms.RadioButton
	Public WithEvents _BankDif_1 As System.Windows.Forms.RadioButton
	Public WithEvents _BankDif_0 As System.Windows.Forms.RadioButton
	Public WithEvents txtPaySum As System.Windows.Forms.TextBox
	Public WithEvents txtSum As System.Windows.Forms.TextBox
	Public WithEvents cmdRet As System.Windows.Forms.Button
	Public WithEvents cmdExit As System.Windows.Forms.Button
	Public WithEvents StrCheqDate1 As System.Windows.Forms.MaskedTextBox
	Public WithEvents StrCheqDate2 As System.Windows.Forms.MaskedTextBox
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents Line1 As System.Windows.Forms.Label
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents Label10 As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents lblType As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents BankDif As Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray
    Friend WithEvents fgList As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
    Friend WithEvents Bank As System.Windows.Forms.ComboBox
    Friend WithEvents adcBankSource As System.Windows.Forms.BindingSource
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBankDif))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip()
        Me._BankDif_2 = New System.Windows.Forms.RadioButton()
        Me._BankDif_1 = New System.Windows.Forms.RadioButton()
        Me._BankDif_0 = New System.Windows.Forms.RadioButton()
        Me.txtPaySum = New System.Windows.Forms.TextBox()
        Me.txtSum = New System.Windows.Forms.TextBox()
        Me.cmdRet = New System.Windows.Forms.Button()
        Me.cmdExit = New System.Windows.Forms.Button()
        Me.StrCheqDate1 = New System.Windows.Forms.MaskedTextBox()
        Me.StrCheqDate2 = New System.Windows.Forms.MaskedTextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Line1 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblType = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.BankDif = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray()
        Me.fgList = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.Bank = New System.Windows.Forms.ComboBox()
        Me.adcBankSource = New System.Windows.Forms.BindingSource()
        CType(Me.BankDif, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fgList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.adcBankSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        '_BankDif_2
        '
        Me._BankDif_2.BackColor = System.Drawing.SystemColors.Control
        Me._BankDif_2.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me._BankDif_2.Checked = True
        Me._BankDif_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._BankDif_2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._BankDif_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BankDif.SetIndex(Me._BankDif_2, CType(2, Short))
        Me._BankDif_2.Location = New System.Drawing.Point(114, 34)
        Me._BankDif_2.Name = "_BankDif_2"
        Me._BankDif_2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._BankDif_2.Size = New System.Drawing.Size(60, 17)
        Me._BankDif_2.TabIndex = 16
        Me._BankDif_2.TabStop = True
        Me._BankDif_2.Text = "همه"
        Me._BankDif_2.UseVisualStyleBackColor = False
        '
        '_BankDif_1
        '
        Me._BankDif_1.BackColor = System.Drawing.SystemColors.Control
        Me._BankDif_1.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me._BankDif_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._BankDif_1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._BankDif_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BankDif.SetIndex(Me._BankDif_1, CType(1, Short))
        Me._BankDif_1.Location = New System.Drawing.Point(184, 33)
        Me._BankDif_1.Name = "_BankDif_1"
        Me._BankDif_1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._BankDif_1.Size = New System.Drawing.Size(90, 17)
        Me._BankDif_1.TabIndex = 15
        Me._BankDif_1.TabStop = True
        Me._BankDif_1.Text = "كنترل نشده"
        Me._BankDif_1.UseVisualStyleBackColor = False
        '
        '_BankDif_0
        '
        Me._BankDif_0.BackColor = System.Drawing.SystemColors.Control
        Me._BankDif_0.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me._BankDif_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._BankDif_0.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._BankDif_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BankDif.SetIndex(Me._BankDif_0, CType(0, Short))
        Me._BankDif_0.Location = New System.Drawing.Point(285, 32)
        Me._BankDif_0.Name = "_BankDif_0"
        Me._BankDif_0.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._BankDif_0.Size = New System.Drawing.Size(85, 17)
        Me._BankDif_0.TabIndex = 14
        Me._BankDif_0.TabStop = True
        Me._BankDif_0.Text = "كنترل شده"
        Me._BankDif_0.UseVisualStyleBackColor = False
        '
        'txtPaySum
        '
        Me.txtPaySum.AcceptsReturn = True
        Me.txtPaySum.BackColor = System.Drawing.SystemColors.Window
        Me.txtPaySum.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPaySum.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPaySum.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPaySum.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPaySum.Location = New System.Drawing.Point(0, 287)
        Me.txtPaySum.MaxLength = 0
        Me.txtPaySum.Name = "txtPaySum"
        Me.txtPaySum.ReadOnly = True
        Me.txtPaySum.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtPaySum.Size = New System.Drawing.Size(113, 23)
        Me.txtPaySum.TabIndex = 12
        Me.txtPaySum.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSum
        '
        Me.txtSum.AcceptsReturn = True
        Me.txtSum.BackColor = System.Drawing.SystemColors.Window
        Me.txtSum.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSum.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSum.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSum.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSum.Location = New System.Drawing.Point(192, 286)
        Me.txtSum.MaxLength = 0
        Me.txtSum.Name = "txtSum"
        Me.txtSum.ReadOnly = True
        Me.txtSum.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtSum.Size = New System.Drawing.Size(113, 23)
        Me.txtSum.TabIndex = 11
        Me.txtSum.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmdRet
        '
        Me.cmdRet.BackColor = System.Drawing.SystemColors.Control
        Me.cmdRet.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdRet.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdRet.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdRet.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdRet.Location = New System.Drawing.Point(2, 56)
        Me.cmdRet.Name = "cmdRet"
        Me.cmdRet.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdRet.Size = New System.Drawing.Size(72, 25)
        Me.cmdRet.TabIndex = 3
        Me.cmdRet.Text = "بازيابي"
        Me.cmdRet.UseVisualStyleBackColor = False
        '
        'cmdExit
        '
        Me.cmdExit.BackColor = System.Drawing.SystemColors.Control
        Me.cmdExit.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdExit.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdExit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdExit.Location = New System.Drawing.Point(8, 320)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdExit.Size = New System.Drawing.Size(65, 25)
        Me.cmdExit.TabIndex = 4
        Me.cmdExit.Text = "خروج"
        Me.cmdExit.UseVisualStyleBackColor = False
        '
        'StrCheqDate1
        '
        Me.StrCheqDate1.AllowPromptAsInput = False
        Me.StrCheqDate1.Location = New System.Drawing.Point(208, 56)
        Me.StrCheqDate1.Mask = "####/##/##"
        Me.StrCheqDate1.Name = "StrCheqDate1"
        Me.StrCheqDate1.Size = New System.Drawing.Size(73, 22)
        Me.StrCheqDate1.TabIndex = 1
        '
        'StrCheqDate2
        '
        Me.StrCheqDate2.AllowPromptAsInput = False
        Me.StrCheqDate2.Location = New System.Drawing.Point(104, 56)
        Me.StrCheqDate2.Mask = "####/##/##"
        Me.StrCheqDate2.Name = "StrCheqDate2"
        Me.StrCheqDate2.Size = New System.Drawing.Size(73, 22)
        Me.StrCheqDate2.TabIndex = 2
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(120, 287)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label5.Size = New System.Drawing.Size(77, 14)
        Me.Label5.TabIndex = 13
        Me.Label5.Text = "حمع پرداخت :"
        '
        'Line1
        '
        Me.Line1.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line1.Location = New System.Drawing.Point(0, 312)
        Me.Line1.Name = "Line1"
        Me.Line1.Size = New System.Drawing.Size(384, 1)
        Me.Line1.TabIndex = 18
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(312, 288)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label4.Size = New System.Drawing.Size(74, 14)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "جمع دريافت :"
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(184, 56)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(17, 17)
        Me.Label10.TabIndex = 9
        Me.Label10.Text = "تا"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(288, 56)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label3.Size = New System.Drawing.Size(89, 17)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "تاريخ سررسيد از :"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(320, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label2.Size = New System.Drawing.Size(57, 17)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = " نام بانك :"
        '
        'lblType
        '
        Me.lblType.AutoSize = True
        Me.lblType.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.lblType.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblType.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblType.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblType.ForeColor = System.Drawing.Color.Red
        Me.lblType.Location = New System.Drawing.Point(312, 320)
        Me.lblType.Name = "lblType"
        Me.lblType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblType.Size = New System.Drawing.Size(2, 15)
        Me.lblType.TabIndex = 6
        Me.lblType.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(320, 319)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(53, 17)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = ": نوع سند"
        '
        'fgList
        '
        Me.fgList.ColumnInfo = resources.GetString("fgList.ColumnInfo")
        Me.fgList.Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDKbdMouse
        Me.fgList.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.fgList.GridColorFixed = System.Drawing.SystemColors.ControlDark
        Me.fgList.Location = New System.Drawing.Point(0, 88)
        Me.fgList.Name = "fgList"
        Me.fgList.NodeClosedPicture = Nothing
        Me.fgList.NodeOpenPicture = Nothing
        Me.fgList.OutlineCol = -1
        Me.fgList.Rows = 2
        Me.fgList.Size = New System.Drawing.Size(384, 197)
        Me.fgList.StyleInfo = resources.GetString("fgList.StyleInfo")
        Me.fgList.TabIndex = 19
        Me.fgList.TreeColor = System.Drawing.Color.DarkGray
        Me.fgList.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2010Silver
        '
        'Bank
        '
        Me.Bank.DisplayMember = "detailAccDesc"
        Me.Bank.FormattingEnabled = True
        Me.Bank.Location = New System.Drawing.Point(114, 4)
        Me.Bank.Name = "Bank"
        Me.Bank.Size = New System.Drawing.Size(200, 24)
        Me.Bank.TabIndex = 20
        Me.Bank.ValueMember = "detailAccCode"
        '
        'frmBankDif
        '
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdRet
        Me.ClientSize = New System.Drawing.Size(385, 348)
        Me.Controls.Add(Me.Bank)
        Me.Controls.Add(Me.fgList)
        Me.Controls.Add(Me._BankDif_2)
        Me.Controls.Add(Me._BankDif_1)
        Me.Controls.Add(Me._BankDif_0)
        Me.Controls.Add(Me.txtPaySum)
        Me.Controls.Add(Me.txtSum)
        Me.Controls.Add(Me.cmdRet)
        Me.Controls.Add(Me.cmdExit)
        Me.Controls.Add(Me.StrCheqDate1)
        Me.Controls.Add(Me.StrCheqDate2)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Line1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblType)
        Me.Controls.Add(Me.Label1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Location = New System.Drawing.Point(162, 101)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmBankDif"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "مغايرت بانكي"
        CType(Me.BankDif, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fgList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.adcBankSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

#End Region
End Class
End Namespace
