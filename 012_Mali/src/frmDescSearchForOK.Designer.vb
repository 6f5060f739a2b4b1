<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDescSearchForOK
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
	Public WithEvents cmdChap As System.Windows.Forms.Button
    Public WithEvents cmdOk As System.Windows.Forms.Button
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	Public WithEvents Check1 As System.Windows.Forms.CheckBox
	Public WithEvents MidWay As System.Windows.Forms.TextBox
    Public WithEvents Description As System.Windows.Forms.TextBox
    Public WithEvents Label1 As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDescSearchForOK))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Description = New System.Windows.Forms.TextBox()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.cmdChap = New System.Windows.Forms.Button()
        Me.cmdOk = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.Check1 = New System.Windows.Forms.CheckBox()
        Me.MidWay = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.AdcHelpSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.adcBase = New System.Windows.Forms.BindingSource(Me.components)
        Me.adcHelp = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.BindingNavigatorMoveFirstItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMovePreviousItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorPositionItem = New System.Windows.Forms.ToolStripTextBox()
        Me.BindingNavigatorSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorMoveNextItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMoveLastItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.DataCombo1 = New System.Windows.Forms.ComboBox()
        Me.dgList = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.Frame1.SuspendLayout()
        CType(Me.AdcHelpSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.adcBase, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.adcHelp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.adcHelp.SuspendLayout()
        CType(Me.dgList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Description
        '
        Me.Description.AcceptsReturn = True
        Me.Description.BackColor = System.Drawing.Color.White
        Me.Description.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Description.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Description.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Description.Location = New System.Drawing.Point(104, 40)
        Me.Description.MaxLength = 100
        Me.Description.Name = "Description"
        Me.Description.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Description.Size = New System.Drawing.Size(137, 23)
        Me.Description.TabIndex = 3
        Me.Description.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.Description, "براي جستجو مي" & Global.Microsoft.VisualBasic.ChrW(8204) & "توانيد از + براي تركيب چند كلمه دلخواه استفاده كنيد" & Global.Microsoft.VisualBasic.ChrW(8204))
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.cmdChap)
        Me.Frame1.Controls.Add(Me.cmdOk)
        Me.Frame1.Controls.Add(Me.cmdCancel)
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(0, 208)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Frame1.Size = New System.Drawing.Size(361, 49)
        Me.Frame1.TabIndex = 6
        Me.Frame1.TabStop = False
        '
        'cmdChap
        '
        Me.cmdChap.BackColor = System.Drawing.SystemColors.Control
        Me.cmdChap.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdChap.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdChap.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdChap.Location = New System.Drawing.Point(136, 16)
        Me.cmdChap.Name = "cmdChap"
        Me.cmdChap.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmdChap.Size = New System.Drawing.Size(81, 25)
        Me.cmdChap.TabIndex = 9
        Me.cmdChap.Text = "چاپ"
        Me.cmdChap.UseVisualStyleBackColor = False
        Me.cmdChap.Visible = False
        '
        'cmdOk
        '
        Me.cmdOk.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOk.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOk.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdOk.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOk.Location = New System.Drawing.Point(256, 16)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmdOk.Size = New System.Drawing.Size(81, 25)
        Me.cmdOk.TabIndex = 8
        Me.cmdOk.Text = "تاييد"
        Me.cmdOk.UseVisualStyleBackColor = False
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel.Location = New System.Drawing.Point(16, 16)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmdCancel.Size = New System.Drawing.Size(73, 25)
        Me.cmdCancel.TabIndex = 7
        Me.cmdCancel.Text = "خروج"
        Me.cmdCancel.UseVisualStyleBackColor = False
        '
        'Check1
        '
        Me.Check1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Check1.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Check1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Check1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Check1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check1.Location = New System.Drawing.Point(248, 8)
        Me.Check1.Name = "Check1"
        Me.Check1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Check1.Size = New System.Drawing.Size(97, 25)
        Me.Check1.TabIndex = 0
        Me.Check1.Text = "گروه :"
        Me.Check1.UseVisualStyleBackColor = False
        Me.Check1.Visible = False
        '
        'MidWay
        '
        Me.MidWay.AcceptsReturn = True
        Me.MidWay.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.MidWay.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.MidWay.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.MidWay.ForeColor = System.Drawing.SystemColors.WindowText
        Me.MidWay.Location = New System.Drawing.Point(190, 195)
        Me.MidWay.MaxLength = 0
        Me.MidWay.Name = "MidWay"
        Me.MidWay.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.MidWay.Size = New System.Drawing.Size(5, 15)
        Me.MidWay.TabIndex = 1
        Me.MidWay.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(248, 40)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label1.Size = New System.Drawing.Size(93, 16)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "شرح مورد نظر :"
        '
        'adcHelp
        '
        Me.adcHelp.AddNewItem = Nothing
        Me.adcHelp.AllowItemReorder = True
        Me.adcHelp.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.adcHelp.AutoSize = False
        Me.adcHelp.BindingSource = Me.AdcHelpSource
        Me.adcHelp.CountItem = Me.BindingNavigatorCountItem
        Me.adcHelp.DeleteItem = Nothing
        Me.adcHelp.Dock = System.Windows.Forms.DockStyle.None
        Me.adcHelp.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorMoveFirstItem, Me.BindingNavigatorMovePreviousItem, Me.BindingNavigatorSeparator, Me.BindingNavigatorPositionItem, Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator1, Me.BindingNavigatorMoveNextItem, Me.BindingNavigatorMoveLastItem, Me.BindingNavigatorSeparator2})
        Me.adcHelp.Location = New System.Drawing.Point(0, 185)
        Me.adcHelp.MoveFirstItem = Me.BindingNavigatorMoveFirstItem
        Me.adcHelp.MoveLastItem = Me.BindingNavigatorMoveLastItem
        Me.adcHelp.MoveNextItem = Me.BindingNavigatorMoveNextItem
        Me.adcHelp.MovePreviousItem = Me.BindingNavigatorMovePreviousItem
        Me.adcHelp.Name = "adcHelp"
        Me.adcHelp.Padding = New System.Windows.Forms.Padding(0)
        Me.adcHelp.PositionItem = Me.BindingNavigatorPositionItem
        Me.adcHelp.Size = New System.Drawing.Size(361, 26)
        Me.adcHelp.Stretch = True
        Me.adcHelp.TabIndex = 35
        Me.adcHelp.Text = "BindingNavigator1"
        '
        'BindingNavigatorCountItem
        '
        Me.BindingNavigatorCountItem.Name = "BindingNavigatorCountItem"
        Me.BindingNavigatorCountItem.Size = New System.Drawing.Size(36, 23)
        Me.BindingNavigatorCountItem.Text = "of {0}"
        Me.BindingNavigatorCountItem.ToolTipText = "Total number of items"
        '
        'BindingNavigatorMoveFirstItem
        '
        Me.BindingNavigatorMoveFirstItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveFirstItem.Image = CType(resources.GetObject("BindingNavigatorMoveFirstItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMoveFirstItem.Name = "BindingNavigatorMoveFirstItem"
        Me.BindingNavigatorMoveFirstItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveFirstItem.Size = New System.Drawing.Size(23, 23)
        Me.BindingNavigatorMoveFirstItem.Text = "Move first"
        '
        'BindingNavigatorMovePreviousItem
        '
        Me.BindingNavigatorMovePreviousItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMovePreviousItem.Image = CType(resources.GetObject("BindingNavigatorMovePreviousItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMovePreviousItem.Name = "BindingNavigatorMovePreviousItem"
        Me.BindingNavigatorMovePreviousItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMovePreviousItem.Size = New System.Drawing.Size(23, 23)
        Me.BindingNavigatorMovePreviousItem.Text = "Move previous"
        '
        'BindingNavigatorSeparator
        '
        Me.BindingNavigatorSeparator.Name = "BindingNavigatorSeparator"
        Me.BindingNavigatorSeparator.Size = New System.Drawing.Size(6, 26)
        '
        'BindingNavigatorPositionItem
        '
        Me.BindingNavigatorPositionItem.AccessibleName = "Position"
        Me.BindingNavigatorPositionItem.AutoSize = False
        Me.BindingNavigatorPositionItem.Name = "BindingNavigatorPositionItem"
        Me.BindingNavigatorPositionItem.Size = New System.Drawing.Size(50, 21)
        Me.BindingNavigatorPositionItem.Text = "0"
        Me.BindingNavigatorPositionItem.ToolTipText = "Current position"
        '
        'BindingNavigatorSeparator1
        '
        Me.BindingNavigatorSeparator1.Name = "BindingNavigatorSeparator1"
        Me.BindingNavigatorSeparator1.Size = New System.Drawing.Size(6, 26)
        '
        'BindingNavigatorMoveNextItem
        '
        Me.BindingNavigatorMoveNextItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveNextItem.Image = CType(resources.GetObject("BindingNavigatorMoveNextItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMoveNextItem.Name = "BindingNavigatorMoveNextItem"
        Me.BindingNavigatorMoveNextItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveNextItem.Size = New System.Drawing.Size(23, 23)
        Me.BindingNavigatorMoveNextItem.Text = "Move next"
        '
        'BindingNavigatorMoveLastItem
        '
        Me.BindingNavigatorMoveLastItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveLastItem.Image = CType(resources.GetObject("BindingNavigatorMoveLastItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMoveLastItem.Name = "BindingNavigatorMoveLastItem"
        Me.BindingNavigatorMoveLastItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveLastItem.Size = New System.Drawing.Size(23, 23)
        Me.BindingNavigatorMoveLastItem.Text = "Move last"
        '
        'BindingNavigatorSeparator2
        '
        Me.BindingNavigatorSeparator2.Name = "BindingNavigatorSeparator2"
        Me.BindingNavigatorSeparator2.Size = New System.Drawing.Size(6, 26)
        '
        'DataCombo1
        '
        Me.DataCombo1.DataSource = Me.adcBase
        Me.DataCombo1.DisplayMember = "BaseCode"
        Me.DataCombo1.FormattingEnabled = True
        Me.DataCombo1.Location = New System.Drawing.Point(16, 8)
        Me.DataCombo1.Name = "DataCombo1"
        Me.DataCombo1.Size = New System.Drawing.Size(226, 23)
        Me.DataCombo1.TabIndex = 37
        Me.DataCombo1.ValueMember = "BaseCode"
        '
        'dgList
        '
        Me.dgList.Cols = 2
        Me.dgList.ColumnInfo = "2,0,0,0,0,95,Columns:0{Width:110;Caption:""کد"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "1{Width:246;Caption:""شرح"";}" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.dgList.DataSource = Me.AdcHelpSource
        Me.dgList.FixedCols = 0
        Me.dgList.GridColorFixed = System.Drawing.SystemColors.ControlDark
        Me.dgList.Location = New System.Drawing.Point(0, 70)
        Me.dgList.Name = "dgList"
        Me.dgList.NodeClosedPicture = Nothing
        Me.dgList.NodeOpenPicture = Nothing
        Me.dgList.OutlineCol = -1
        Me.dgList.Rows = 1
        Me.dgList.Size = New System.Drawing.Size(361, 112)
        Me.dgList.StyleInfo = resources.GetString("dgList.StyleInfo")
        Me.dgList.TabIndex = 36
        Me.dgList.TreeColor = System.Drawing.Color.DarkGray
        '
        'frmDescSearchForOK
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(363, 263)
        Me.ControlBox = False
        Me.Controls.Add(Me.DataCombo1)
        Me.Controls.Add(Me.dgList)
        Me.Controls.Add(Me.adcHelp)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.Check1)
        Me.Controls.Add(Me.MidWay)
        Me.Controls.Add(Me.Description)
        Me.Controls.Add(Me.Label1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(133, 108)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDescSearchForOK"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "جستجو روي شرح"
        Me.Frame1.ResumeLayout(False)
        CType(Me.AdcHelpSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.adcBase, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.adcHelp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.adcHelp.ResumeLayout(False)
        Me.adcHelp.PerformLayout()
        CType(Me.dgList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents AdcHelpSource As System.Windows.Forms.BindingSource
    Friend WithEvents adcBase As System.Windows.Forms.BindingSource
    Friend WithEvents adcHelp As System.Windows.Forms.BindingNavigator
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BindingNavigatorMoveFirstItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMovePreviousItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorPositionItem As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents BindingNavigatorSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorMoveNextItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMoveLastItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DataCombo1 As ComboBox
    Friend WithEvents dgList As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
#End Region
End Class
