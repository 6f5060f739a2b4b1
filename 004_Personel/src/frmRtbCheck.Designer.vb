<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmRtbCheck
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
	Public WithEvents txtOrderDesc As System.Windows.Forms.TextBox
	Public WithEvents Yeeaar As System.Windows.Forms.TextBox
	Public WithEvents AutoDelay As System.Windows.Forms.CheckBox
	Public WithEvents OrderNo As System.Windows.Forms.TextBox
	Public WithEvents ActDate As System.Windows.Forms.MaskedTextBox
	Public WithEvents OrderDate As System.Windows.Forms.MaskedTextBox
	Public WithEvents CalcDate As System.Windows.Forms.MaskedTextBox
	Public WithEvents ExpireDateStr As System.Windows.Forms.MaskedTextBox
	Public WithEvents Label10 As System.Windows.Forms.Label
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents Label11 As System.Windows.Forms.Label
	Public WithEvents _Label1_6 As System.Windows.Forms.Label
	Public WithEvents _Label1_8 As System.Windows.Forms.Label
	Public WithEvents _Label1_9 As System.Windows.Forms.Label
	Public WithEvents _Label1_3 As System.Windows.Forms.Label
	Public WithEvents _Label1_2 As System.Windows.Forms.Label
	Public WithEvents Label14 As System.Windows.Forms.Label
	Public WithEvents Frame2 As System.Windows.Forms.GroupBox
	Public WithEvents _Command1_3 As System.Windows.Forms.Button
	Public WithEvents _Command1_2 As System.Windows.Forms.Button
	Public WithEvents Text1 As System.Windows.Forms.TextBox
	Public WithEvents Maskedbox1 As System.Windows.Forms.MaskedTextBox
	Public WithEvents _Label1_1 As System.Windows.Forms.Label
	Public WithEvents _Label1_0 As System.Windows.Forms.Label
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	Public WithEvents _Command1_0 As System.Windows.Forms.Button
	Public WithEvents _Command1_1 As System.Windows.Forms.Button
	Public WithEvents Command1 As Microsoft.VisualBasic.Compatibility.VB6.ButtonArray
	Public WithEvents Label1 As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRtbCheck))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me._Command1_2 = New System.Windows.Forms.Button()
        Me._Command1_0 = New System.Windows.Forms.Button()
        Me._Command1_1 = New System.Windows.Forms.Button()
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me.OrderType = New System.Windows.Forms.ComboBox()
        Me.txtOrderDesc = New System.Windows.Forms.TextBox()
        Me.Yeeaar = New System.Windows.Forms.TextBox()
        Me.AutoDelay = New System.Windows.Forms.CheckBox()
        Me.OrderNo = New System.Windows.Forms.TextBox()
        Me.ActDate = New System.Windows.Forms.MaskedTextBox()
        Me.OrderDate = New System.Windows.Forms.MaskedTextBox()
        Me.CalcDate = New System.Windows.Forms.MaskedTextBox()
        Me.ExpireDateStr = New System.Windows.Forms.MaskedTextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me._Label1_6 = New System.Windows.Forms.Label()
        Me._Label1_8 = New System.Windows.Forms.Label()
        Me._Label1_9 = New System.Windows.Forms.Label()
        Me._Label1_3 = New System.Windows.Forms.Label()
        Me._Label1_2 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me._Command1_3 = New System.Windows.Forms.Button()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.Text1 = New System.Windows.Forms.TextBox()
        Me.Maskedbox1 = New System.Windows.Forms.MaskedTextBox()
        Me._Label1_1 = New System.Windows.Forms.Label()
        Me._Label1_0 = New System.Windows.Forms.Label()
        Me.Command1 = New Microsoft.VisualBasic.Compatibility.VB6.ButtonArray(Me.components)
        Me.Label1 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.fgList = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.Frame2.SuspendLayout()
        Me.Frame1.SuspendLayout()
        CType(Me.Command1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fgList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        '_Command1_2
        '
        Me._Command1_2.BackColor = System.Drawing.SystemColors.Control
        Me._Command1_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._Command1_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Command1_2.Image = CType(resources.GetObject("_Command1_2.Image"), System.Drawing.Image)
        Me.Command1.SetIndex(Me._Command1_2, CType(2, Short))
        Me._Command1_2.Location = New System.Drawing.Point(33, 9)
        Me._Command1_2.Name = "_Command1_2"
        Me._Command1_2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._Command1_2.Size = New System.Drawing.Size(50, 33)
        Me._Command1_2.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me._Command1_2, "بازيابي")
        Me._Command1_2.UseVisualStyleBackColor = False
        '
        '_Command1_0
        '
        Me._Command1_0.BackColor = System.Drawing.SystemColors.Control
        Me._Command1_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Command1_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Command1_0.Image = CType(resources.GetObject("_Command1_0.Image"), System.Drawing.Image)
        Me.Command1.SetIndex(Me._Command1_0, CType(0, Short))
        Me._Command1_0.Location = New System.Drawing.Point(16, 454)
        Me._Command1_0.Name = "_Command1_0"
        Me._Command1_0.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._Command1_0.Size = New System.Drawing.Size(63, 33)
        Me._Command1_0.TabIndex = 13
        Me.ToolTip1.SetToolTip(Me._Command1_0, "خروج")
        Me._Command1_0.UseVisualStyleBackColor = False
        '
        '_Command1_1
        '
        Me._Command1_1.BackColor = System.Drawing.SystemColors.Control
        Me._Command1_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Command1_1.Enabled = False
        Me._Command1_1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._Command1_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Command1_1.Image = CType(resources.GetObject("_Command1_1.Image"), System.Drawing.Image)
        Me.Command1.SetIndex(Me._Command1_1, CType(1, Short))
        Me._Command1_1.Location = New System.Drawing.Point(100, 454)
        Me._Command1_1.Name = "_Command1_1"
        Me._Command1_1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._Command1_1.Size = New System.Drawing.Size(63, 33)
        Me._Command1_1.TabIndex = 12
        Me.ToolTip1.SetToolTip(Me._Command1_1, "صدور احکام پيش نويس")
        Me._Command1_1.UseVisualStyleBackColor = False
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.OrderType)
        Me.Frame2.Controls.Add(Me.txtOrderDesc)
        Me.Frame2.Controls.Add(Me.Yeeaar)
        Me.Frame2.Controls.Add(Me.AutoDelay)
        Me.Frame2.Controls.Add(Me.OrderNo)
        Me.Frame2.Controls.Add(Me.ActDate)
        Me.Frame2.Controls.Add(Me.OrderDate)
        Me.Frame2.Controls.Add(Me.CalcDate)
        Me.Frame2.Controls.Add(Me.ExpireDateStr)
        Me.Frame2.Controls.Add(Me.Label10)
        Me.Frame2.Controls.Add(Me.Label4)
        Me.Frame2.Controls.Add(Me.Label11)
        Me.Frame2.Controls.Add(Me._Label1_6)
        Me.Frame2.Controls.Add(Me._Label1_8)
        Me.Frame2.Controls.Add(Me._Label1_9)
        Me.Frame2.Controls.Add(Me._Label1_3)
        Me.Frame2.Controls.Add(Me._Label1_2)
        Me.Frame2.Controls.Add(Me.Label14)
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(6, 302)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Frame2.Size = New System.Drawing.Size(735, 141)
        Me.Frame2.TabIndex = 18
        Me.Frame2.TabStop = False
        '
        'OrderType
        '
        Me.OrderType.DisplayMember = "BaseDesc"
        Me.OrderType.FormattingEnabled = True
        Me.OrderType.Location = New System.Drawing.Point(487, 112)
        Me.OrderType.Name = "OrderType"
        Me.OrderType.Size = New System.Drawing.Size(168, 21)
        Me.OrderType.TabIndex = 29
        Me.OrderType.ValueMember = "idbase"
        '
        'txtOrderDesc
        '
        Me.txtOrderDesc.AcceptsReturn = True
        Me.txtOrderDesc.BackColor = System.Drawing.SystemColors.Window
        Me.txtOrderDesc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOrderDesc.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtOrderDesc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtOrderDesc.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtOrderDesc.Location = New System.Drawing.Point(10, 38)
        Me.txtOrderDesc.MaxLength = 0
        Me.txtOrderDesc.Multiline = True
        Me.txtOrderDesc.Name = "txtOrderDesc"
        Me.txtOrderDesc.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtOrderDesc.Size = New System.Drawing.Size(336, 95)
        Me.txtOrderDesc.TabIndex = 11
        Me.txtOrderDesc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Yeeaar
        '
        Me.Yeeaar.AcceptsReturn = True
        Me.Yeeaar.BackColor = System.Drawing.SystemColors.Control
        Me.Yeeaar.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Yeeaar.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Yeeaar.Enabled = False
        Me.Yeeaar.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Yeeaar.ForeColor = System.Drawing.Color.Blue
        Me.Yeeaar.Location = New System.Drawing.Point(614, 14)
        Me.Yeeaar.MaxLength = 0
        Me.Yeeaar.Name = "Yeeaar"
        Me.Yeeaar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Yeeaar.Size = New System.Drawing.Size(33, 15)
        Me.Yeeaar.TabIndex = 19
        Me.Yeeaar.Text = "1377"
        Me.Yeeaar.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'AutoDelay
        '
        Me.AutoDelay.BackColor = System.Drawing.SystemColors.Control
        Me.AutoDelay.Cursor = System.Windows.Forms.Cursors.Default
        Me.AutoDelay.ForeColor = System.Drawing.SystemColors.ControlText
        Me.AutoDelay.Location = New System.Drawing.Point(422, 88)
        Me.AutoDelay.Name = "AutoDelay"
        Me.AutoDelay.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.AutoDelay.Size = New System.Drawing.Size(19, 19)
        Me.AutoDelay.TabIndex = 9
        Me.AutoDelay.Text = " محاسبه معوقه :"
        Me.AutoDelay.UseVisualStyleBackColor = False
        '
        'OrderNo
        '
        Me.OrderNo.AcceptsReturn = True
        Me.OrderNo.BackColor = System.Drawing.SystemColors.Window
        Me.OrderNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.OrderNo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.OrderNo.ForeColor = System.Drawing.Color.Black
        Me.OrderNo.Location = New System.Drawing.Point(534, 38)
        Me.OrderNo.MaxLength = 10
        Me.OrderNo.Name = "OrderNo"
        Me.OrderNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OrderNo.Size = New System.Drawing.Size(121, 21)
        Me.OrderNo.TabIndex = 4
        Me.OrderNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ActDate
        '
        Me.ActDate.AllowPromptAsInput = False
        Me.ActDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ActDate.Location = New System.Drawing.Point(574, 62)
        Me.ActDate.Mask = "####/##/##"
        Me.ActDate.Name = "ActDate"
        Me.ActDate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ActDate.Size = New System.Drawing.Size(81, 21)
        Me.ActDate.TabIndex = 6
        Me.ActDate.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'OrderDate
        '
        Me.OrderDate.AllowPromptAsInput = False
        Me.OrderDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.OrderDate.Location = New System.Drawing.Point(574, 86)
        Me.OrderDate.Mask = "####/##/##"
        Me.OrderDate.Name = "OrderDate"
        Me.OrderDate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OrderDate.Size = New System.Drawing.Size(81, 21)
        Me.OrderDate.TabIndex = 8
        Me.OrderDate.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'CalcDate
        '
        Me.CalcDate.AllowPromptAsInput = False
        Me.CalcDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CalcDate.Location = New System.Drawing.Point(358, 36)
        Me.CalcDate.Mask = "####/##"
        Me.CalcDate.Name = "CalcDate"
        Me.CalcDate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CalcDate.Size = New System.Drawing.Size(82, 21)
        Me.CalcDate.TabIndex = 5
        Me.CalcDate.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'ExpireDateStr
        '
        Me.ExpireDateStr.AllowPromptAsInput = False
        Me.ExpireDateStr.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ExpireDateStr.Location = New System.Drawing.Point(358, 62)
        Me.ExpireDateStr.Mask = "####/##/##"
        Me.ExpireDateStr.Name = "ExpireDateStr"
        Me.ExpireDateStr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ExpireDateStr.Size = New System.Drawing.Size(82, 21)
        Me.ExpireDateStr.TabIndex = 7
        Me.ExpireDateStr.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(221, 14)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label10.Size = New System.Drawing.Size(128, 14)
        Me.Label10.TabIndex = 28
        Me.Label10.Text = "شــــرح حــــــــــكـــــــم :"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(662, 14)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(39, 14)
        Me.Label4.TabIndex = 27
        Me.Label4.Text = ": سال"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(662, 114)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(56, 14)
        Me.Label11.TabIndex = 26
        Me.Label11.Text = ": نوع حكم"
        '
        '_Label1_6
        '
        Me._Label1_6.AutoSize = True
        Me._Label1_6.BackColor = System.Drawing.Color.Transparent
        Me._Label1_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_6.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._Label1_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_6, CType(6, Short))
        Me._Label1_6.Location = New System.Drawing.Point(446, 38)
        Me._Label1_6.Name = "_Label1_6"
        Me._Label1_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_6.Size = New System.Drawing.Size(76, 14)
        Me._Label1_6.TabIndex = 25
        Me._Label1_6.Text = ": ماه محاسبه"
        '
        '_Label1_8
        '
        Me._Label1_8.AutoSize = True
        Me._Label1_8.BackColor = System.Drawing.Color.Transparent
        Me._Label1_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_8.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._Label1_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_8, CType(8, Short))
        Me._Label1_8.Location = New System.Drawing.Point(446, 64)
        Me._Label1_8.Name = "_Label1_8"
        Me._Label1_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_8.Size = New System.Drawing.Size(71, 14)
        Me._Label1_8.TabIndex = 24
        Me._Label1_8.Text = ": تاريخ انقضاء"
        '
        '_Label1_9
        '
        Me._Label1_9.AutoSize = True
        Me._Label1_9.BackColor = System.Drawing.Color.Transparent
        Me._Label1_9.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_9.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._Label1_9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_9, CType(9, Short))
        Me._Label1_9.Location = New System.Drawing.Point(446, 90)
        Me._Label1_9.Name = "_Label1_9"
        Me._Label1_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_9.Size = New System.Drawing.Size(89, 14)
        Me._Label1_9.TabIndex = 23
        Me._Label1_9.Text = ": محاسبه معوقه"
        '
        '_Label1_3
        '
        Me._Label1_3.AutoSize = True
        Me._Label1_3.BackColor = System.Drawing.Color.Transparent
        Me._Label1_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._Label1_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label1.SetIndex(Me._Label1_3, CType(3, Short))
        Me._Label1_3.Location = New System.Drawing.Point(662, 62)
        Me._Label1_3.Name = "_Label1_3"
        Me._Label1_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_3.Size = New System.Drawing.Size(60, 14)
        Me._Label1_3.TabIndex = 22
        Me._Label1_3.Text = ": تاريخ اجرا"
        Me._Label1_3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_Label1_2
        '
        Me._Label1_2.AutoSize = True
        Me._Label1_2.BackColor = System.Drawing.Color.Transparent
        Me._Label1_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._Label1_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label1.SetIndex(Me._Label1_2, CType(2, Short))
        Me._Label1_2.Location = New System.Drawing.Point(662, 86)
        Me._Label1_2.Name = "_Label1_2"
        Me._Label1_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_2.Size = New System.Drawing.Size(63, 14)
        Me._Label1_2.TabIndex = 21
        Me._Label1_2.Text = ": تاريخ حكم"
        Me._Label1_2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label14.Location = New System.Drawing.Point(662, 38)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(78, 14)
        Me.Label14.TabIndex = 20
        Me.Label14.Text = ": شماره حكم "
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_Command1_3
        '
        Me._Command1_3.BackColor = System.Drawing.SystemColors.Control
        Me._Command1_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._Command1_3.Font = New System.Drawing.Font("Wingdings", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me._Command1_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Command1_3.Image = CType(resources.GetObject("_Command1_3.Image"), System.Drawing.Image)
        Me.Command1.SetIndex(Me._Command1_3, CType(3, Short))
        Me._Command1_3.Location = New System.Drawing.Point(708, 26)
        Me._Command1_3.Name = "_Command1_3"
        Me._Command1_3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._Command1_3.Size = New System.Drawing.Size(27, 27)
        Me._Command1_3.TabIndex = 14
        Me._Command1_3.UseVisualStyleBackColor = False
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me._Command1_2)
        Me.Frame1.Controls.Add(Me.Text1)
        Me.Frame1.Controls.Add(Me.Maskedbox1)
        Me.Frame1.Controls.Add(Me._Label1_1)
        Me.Frame1.Controls.Add(Me._Label1_0)
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(42, 10)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Frame1.Size = New System.Drawing.Size(657, 45)
        Me.Frame1.TabIndex = 15
        Me.Frame1.TabStop = False
        '
        'Text1
        '
        Me.Text1.AcceptsReturn = True
        Me.Text1.BackColor = System.Drawing.SystemColors.Window
        Me.Text1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text1.Location = New System.Drawing.Point(176, 14)
        Me.Text1.MaxLength = 0
        Me.Text1.Name = "Text1"
        Me.Text1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Text1.Size = New System.Drawing.Size(79, 21)
        Me.Text1.TabIndex = 1
        Me.Text1.Text = "Text1"
        Me.Text1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Maskedbox1
        '
        Me.Maskedbox1.AllowPromptAsInput = False
        Me.Maskedbox1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Maskedbox1.Location = New System.Drawing.Point(494, 14)
        Me.Maskedbox1.Mask = "####/##/##"
        Me.Maskedbox1.Name = "Maskedbox1"
        Me.Maskedbox1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Maskedbox1.Size = New System.Drawing.Size(80, 21)
        Me.Maskedbox1.TabIndex = 0
        Me.Maskedbox1.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        '_Label1_1
        '
        Me._Label1_1.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._Label1_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_1, CType(1, Short))
        Me._Label1_1.Location = New System.Drawing.Point(248, 16)
        Me._Label1_1.Name = "_Label1_1"
        Me._Label1_1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._Label1_1.Size = New System.Drawing.Size(161, 13)
        Me._Label1_1.TabIndex = 17
        Me._Label1_1.Text = "مقدار ماه لازم براي افزايش رتبه :"
        Me._Label1_1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_Label1_0
        '
        Me._Label1_0.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_0.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._Label1_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_0, CType(0, Short))
        Me._Label1_0.Location = New System.Drawing.Point(578, 16)
        Me._Label1_0.Name = "_Label1_0"
        Me._Label1_0.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._Label1_0.Size = New System.Drawing.Size(69, 13)
        Me._Label1_0.TabIndex = 16
        Me._Label1_0.Text = "تاريخ محاسبه :"
        Me._Label1_0.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'fgList
        '
        Me.fgList.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.XpThemes
        Me.fgList.Cols = 8
        Me.fgList.ColumnInfo = resources.GetString("fgList.ColumnInfo")
        Me.fgList.Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDKbdMouse
        Me.fgList.ExplorerBar = C1.Win.C1FlexGrid.Classic.ExplorerBarSettings.flexExSortShow
        Me.fgList.ExtendLastCol = True
        Me.fgList.FixedCols = 0
        Me.fgList.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.fgList.GridColorFixed = System.Drawing.SystemColors.ControlDark
        Me.fgList.Location = New System.Drawing.Point(6, 61)
        Me.fgList.Name = "fgList"
        Me.fgList.NodeClosedPicture = Nothing
        Me.fgList.NodeOpenPicture = Nothing
        Me.fgList.OutlineCol = -1
        Me.fgList.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fgList.Rows = 2
        Me.fgList.Size = New System.Drawing.Size(735, 235)
        Me.fgList.StyleInfo = resources.GetString("fgList.StyleInfo")
        Me.fgList.TabIndex = 19
        Me.fgList.TreeColor = System.Drawing.Color.DarkGray
        Me.fgList.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2010Silver
        '
        'frmRtbCheck
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(746, 496)
        Me.Controls.Add(Me.fgList)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me._Command1_3)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me._Command1_0)
        Me.Controls.Add(Me._Command1_1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(3, 29)
        Me.MaximizeBox = False
        Me.Name = "frmRtbCheck"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "فرم چک کردن مازاد رتبه پرسنل"
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        CType(Me.Command1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fgList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents OrderType As System.Windows.Forms.ComboBox
    Friend WithEvents fgList As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
#End Region
End Class
