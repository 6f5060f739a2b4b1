<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDescSearch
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
    Public WithEvents Frame1 As DevExpress.XtraEditors.GroupControl
    Public WithEvents Command1 As System.Windows.Forms.Button
	Public WithEvents Check1 As System.Windows.Forms.CheckBox
	Public WithEvents MidWay As System.Windows.Forms.TextBox
	Public WithEvents Description As System.Windows.Forms.TextBox
	Public WithEvents Label1 As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDescSearch))
        Me.dgList = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.AdcHelpSource = New System.Windows.Forms.BindingSource()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip()
        Me.Description = New System.Windows.Forms.TextBox()
        Me.cmdChap = New System.Windows.Forms.Button()
        Me.cmdOk = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.Command1 = New System.Windows.Forms.Button()
        Me.Frame1 = New DevExpress.XtraEditors.GroupControl()
        Me.Check1 = New System.Windows.Forms.CheckBox()
        Me.MidWay = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.adcHelp = New System.Windows.Forms.BindingNavigator()
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.BindingNavigatorMoveFirstItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMovePreviousItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorPositionItem = New System.Windows.Forms.ToolStripTextBox()
        Me.BindingNavigatorSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorMoveNextItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMoveLastItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.adcBase = New System.Windows.Forms.BindingSource()
        Me.DataCombo1 = New System.Windows.Forms.ComboBox()
        Me.MainSpliter = New System.Windows.Forms.SplitContainer()
        Me.FrontSpliter = New System.Windows.Forms.SplitContainer()
        CType(Me.dgList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AdcHelpSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Frame1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame1.SuspendLayout()
        CType(Me.adcHelp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.adcHelp.SuspendLayout()
        CType(Me.adcBase, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MainSpliter, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainSpliter.Panel1.SuspendLayout()
        Me.MainSpliter.Panel2.SuspendLayout()
        Me.MainSpliter.SuspendLayout()
        CType(Me.FrontSpliter, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FrontSpliter.Panel1.SuspendLayout()
        Me.FrontSpliter.Panel2.SuspendLayout()
        Me.FrontSpliter.SuspendLayout()
        Me.SuspendLayout()
        '
        'dgList
        '
        Me.dgList.AutoResize = True
        Me.dgList.BorderStyle = CType(4, C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum)
        Me.dgList.Cols = 3
        Me.dgList.ColumnInfo = resources.GetString("dgList.ColumnInfo")
        Me.dgList.DataSource = Me.AdcHelpSource
        Me.dgList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgList.ExplorerBar = CType(5, C1.Win.C1FlexGrid.Classic.ExplorerBarSettings)
        Me.dgList.ExtendLastCol = True
        Me.dgList.FixedCols = 0
        Me.dgList.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.dgList.GridColorFixed = System.Drawing.SystemColors.ControlDark
        Me.dgList.Location = New System.Drawing.Point(0, 0)
        Me.dgList.Name = "dgList"
        Me.dgList.NodeClosedPicture = Nothing
        Me.dgList.NodeOpenPicture = CType(resources.GetObject("dgList.NodeOpenPicture"), System.Drawing.Image)
        Me.dgList.OutlineCol = 0
        Me.dgList.Rows = 1
        Me.dgList.ScrollOptions = CType(14, C1.Win.C1FlexGrid.ScrollFlags)
        Me.dgList.Size = New System.Drawing.Size(691, 200)
        Me.dgList.StyleInfo = resources.GetString("dgList.StyleInfo")
        Me.dgList.TabIndex = 9
        Me.dgList.Tree.Column = 0
        Me.dgList.Tree.Indent = 16
        Me.dgList.Tree.LineColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.dgList.Tree.NodeImageExpanded = CType(resources.GetObject("dgList.Tree.NodeImageExpanded"), System.Drawing.Image)
        Me.dgList.TreeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.dgList.VisualStyle = CType(6, C1.Win.C1FlexGrid.VisualStyle)
        '
        'Description
        '
        Me.Description.AcceptsReturn = True
        Me.Description.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Description.BackColor = System.Drawing.Color.White
        Me.Description.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Description.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Description.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Description.Location = New System.Drawing.Point(127, 31)
        Me.Description.MaxLength = 100
        Me.Description.Name = "Description"
        Me.Description.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Description.Size = New System.Drawing.Size(452, 21)
        Me.Description.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.Description, "براي جستجو مي‌توانيد از + براي تركيب چند كلمه دلخواه استفاده كنيد‌")
        '
        'cmdChap
        '
        Me.cmdChap.BackColor = System.Drawing.SystemColors.Control
        Me.cmdChap.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdChap.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdChap.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdChap.Image = CType(resources.GetObject("cmdChap.Image"), System.Drawing.Image)
        Me.cmdChap.Location = New System.Drawing.Point(181, 10)
        Me.cmdChap.Name = "cmdChap"
        Me.cmdChap.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmdChap.Size = New System.Drawing.Size(50, 28)
        Me.cmdChap.TabIndex = 10
        Me.ToolTip1.SetToolTip(Me.cmdChap, "چاپ")
        Me.cmdChap.UseVisualStyleBackColor = False
        Me.cmdChap.Visible = False
        '
        'cmdOk
        '
        Me.cmdOk.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOk.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOk.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdOk.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOk.Image = CType(resources.GetObject("cmdOk.Image"), System.Drawing.Image)
        Me.cmdOk.Location = New System.Drawing.Point(63, 10)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmdOk.Size = New System.Drawing.Size(50, 28)
        Me.cmdOk.TabIndex = 9
        Me.ToolTip1.SetToolTip(Me.cmdOk, "تاييد")
        Me.cmdOk.UseVisualStyleBackColor = False
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel.Image = CType(resources.GetObject("cmdCancel.Image"), System.Drawing.Image)
        Me.cmdCancel.Location = New System.Drawing.Point(10, 10)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmdCancel.Size = New System.Drawing.Size(50, 28)
        Me.cmdCancel.TabIndex = 8
        Me.ToolTip1.SetToolTip(Me.cmdCancel, "خروج")
        Me.cmdCancel.UseVisualStyleBackColor = False
        '
        'Command1
        '
        Me.Command1.BackColor = System.Drawing.SystemColors.Control
        Me.Command1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Command1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command1.Image = CType(resources.GetObject("Command1.Image"), System.Drawing.Image)
        Me.Command1.Location = New System.Drawing.Point(20, 12)
        Me.Command1.Name = "Command1"
        Me.Command1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Command1.Size = New System.Drawing.Size(62, 35)
        Me.Command1.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.Command1, "جستجو")
        Me.Command1.UseVisualStyleBackColor = False
        '
        'Frame1
        '
        Me.Frame1.Appearance.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Appearance.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Appearance.Options.UseBackColor = True
        Me.Frame1.Appearance.Options.UseForeColor = True
        Me.Frame1.Controls.Add(Me.cmdChap)
        Me.Frame1.Controls.Add(Me.cmdOk)
        Me.Frame1.Controls.Add(Me.cmdCancel)
        Me.Frame1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Frame1.Location = New System.Drawing.Point(0, 44)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Frame1.ShowCaption = False
        Me.Frame1.Size = New System.Drawing.Size(691, 45)
        Me.Frame1.TabIndex = 7
        '
        'Check1
        '
        Me.Check1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Check1.BackColor = System.Drawing.Color.Transparent
        Me.Check1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Check1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Check1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check1.Location = New System.Drawing.Point(596, 6)
        Me.Check1.Name = "Check1"
        Me.Check1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Check1.Size = New System.Drawing.Size(83, 18)
        Me.Check1.TabIndex = 0
        Me.Check1.Text = "گروه :"
        Me.Check1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Check1.UseVisualStyleBackColor = False
        Me.Check1.Visible = False
        '
        'MidWay
        '
        Me.MidWay.AcceptsReturn = True
        Me.MidWay.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MidWay.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.MidWay.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.MidWay.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.MidWay.ForeColor = System.Drawing.SystemColors.WindowText
        Me.MidWay.Location = New System.Drawing.Point(587, 8)
        Me.MidWay.MaxLength = 0
        Me.MidWay.Name = "MidWay"
        Me.MidWay.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.MidWay.Size = New System.Drawing.Size(3, 15)
        Me.MidWay.TabIndex = 1
        Me.MidWay.TabStop = False
        Me.MidWay.Visible = False
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(596, 34)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label1.Size = New System.Drawing.Size(82, 17)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "شرح مورد نظر :"
        '
        'adcHelp
        '
        Me.adcHelp.AddNewItem = Nothing
        Me.adcHelp.AllowItemReorder = True
        Me.adcHelp.AutoSize = False
        Me.adcHelp.BindingSource = Me.AdcHelpSource
        Me.adcHelp.CountItem = Me.BindingNavigatorCountItem
        Me.adcHelp.CountItemFormat = "از {0}"
        Me.adcHelp.DeleteItem = Nothing
        Me.adcHelp.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorMoveFirstItem, Me.BindingNavigatorMovePreviousItem, Me.BindingNavigatorSeparator, Me.BindingNavigatorPositionItem, Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator1, Me.BindingNavigatorMoveNextItem, Me.BindingNavigatorMoveLastItem, Me.BindingNavigatorSeparator2})
        Me.adcHelp.Location = New System.Drawing.Point(0, 0)
        Me.adcHelp.MoveFirstItem = Me.BindingNavigatorMoveFirstItem
        Me.adcHelp.MoveLastItem = Me.BindingNavigatorMoveLastItem
        Me.adcHelp.MoveNextItem = Me.BindingNavigatorMoveNextItem
        Me.adcHelp.MovePreviousItem = Me.BindingNavigatorMovePreviousItem
        Me.adcHelp.Name = "adcHelp"
        Me.adcHelp.Padding = New System.Windows.Forms.Padding(0)
        Me.adcHelp.PositionItem = Me.BindingNavigatorPositionItem
        Me.adcHelp.Size = New System.Drawing.Size(691, 23)
        Me.adcHelp.Stretch = True
        Me.adcHelp.TabIndex = 34
        Me.adcHelp.Text = "BindingNavigator1"
        '
        'BindingNavigatorCountItem
        '
        Me.BindingNavigatorCountItem.Name = "BindingNavigatorCountItem"
        Me.BindingNavigatorCountItem.Size = New System.Drawing.Size(32, 20)
        Me.BindingNavigatorCountItem.Text = "از {0}"
        Me.BindingNavigatorCountItem.ToolTipText = "Total number of items"
        '
        'BindingNavigatorMoveFirstItem
        '
        Me.BindingNavigatorMoveFirstItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveFirstItem.Image = CType(resources.GetObject("BindingNavigatorMoveFirstItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMoveFirstItem.Name = "BindingNavigatorMoveFirstItem"
        Me.BindingNavigatorMoveFirstItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveFirstItem.Size = New System.Drawing.Size(23, 20)
        Me.BindingNavigatorMoveFirstItem.Text = "Move first"
        '
        'BindingNavigatorMovePreviousItem
        '
        Me.BindingNavigatorMovePreviousItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMovePreviousItem.Image = CType(resources.GetObject("BindingNavigatorMovePreviousItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMovePreviousItem.Name = "BindingNavigatorMovePreviousItem"
        Me.BindingNavigatorMovePreviousItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMovePreviousItem.Size = New System.Drawing.Size(23, 20)
        Me.BindingNavigatorMovePreviousItem.Text = "Move previous"
        '
        'BindingNavigatorSeparator
        '
        Me.BindingNavigatorSeparator.Name = "BindingNavigatorSeparator"
        Me.BindingNavigatorSeparator.Size = New System.Drawing.Size(6, 23)
        '
        'BindingNavigatorPositionItem
        '
        Me.BindingNavigatorPositionItem.AccessibleName = "Position"
        Me.BindingNavigatorPositionItem.AutoSize = False
        Me.BindingNavigatorPositionItem.Name = "BindingNavigatorPositionItem"
        Me.BindingNavigatorPositionItem.Size = New System.Drawing.Size(17, 23)
        Me.BindingNavigatorPositionItem.Text = "0"
        Me.BindingNavigatorPositionItem.ToolTipText = "Current position"
        '
        'BindingNavigatorSeparator1
        '
        Me.BindingNavigatorSeparator1.Name = "BindingNavigatorSeparator1"
        Me.BindingNavigatorSeparator1.Size = New System.Drawing.Size(6, 23)
        '
        'BindingNavigatorMoveNextItem
        '
        Me.BindingNavigatorMoveNextItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveNextItem.Image = CType(resources.GetObject("BindingNavigatorMoveNextItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMoveNextItem.Name = "BindingNavigatorMoveNextItem"
        Me.BindingNavigatorMoveNextItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveNextItem.Size = New System.Drawing.Size(23, 20)
        Me.BindingNavigatorMoveNextItem.Text = "Move next"
        '
        'BindingNavigatorMoveLastItem
        '
        Me.BindingNavigatorMoveLastItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveLastItem.Image = CType(resources.GetObject("BindingNavigatorMoveLastItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMoveLastItem.Name = "BindingNavigatorMoveLastItem"
        Me.BindingNavigatorMoveLastItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveLastItem.Size = New System.Drawing.Size(23, 20)
        Me.BindingNavigatorMoveLastItem.Text = "Move last"
        '
        'BindingNavigatorSeparator2
        '
        Me.BindingNavigatorSeparator2.Name = "BindingNavigatorSeparator2"
        Me.BindingNavigatorSeparator2.Size = New System.Drawing.Size(6, 23)
        '
        'DataCombo1
        '
        Me.DataCombo1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataCombo1.DataSource = Me.adcBase
        Me.DataCombo1.DisplayMember = "BaseName"
        Me.DataCombo1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.DataCombo1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.DataCombo1.FormattingEnabled = True
        Me.DataCombo1.Location = New System.Drawing.Point(127, 4)
        Me.DataCombo1.Name = "DataCombo1"
        Me.DataCombo1.Size = New System.Drawing.Size(452, 21)
        Me.DataCombo1.TabIndex = 35
        Me.DataCombo1.ValueMember = "BaseCode"
        '
        'MainSpliter
        '
        Me.MainSpliter.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainSpliter.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.MainSpliter.IsSplitterFixed = True
        Me.MainSpliter.Location = New System.Drawing.Point(0, 0)
        Me.MainSpliter.Name = "MainSpliter"
        Me.MainSpliter.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'MainSpliter.Panel1
        '
        Me.MainSpliter.Panel1.Controls.Add(Me.FrontSpliter)
        Me.MainSpliter.Panel1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        '
        'MainSpliter.Panel2
        '
        Me.MainSpliter.Panel2.Controls.Add(Me.adcHelp)
        Me.MainSpliter.Panel2.Controls.Add(Me.Frame1)
        Me.MainSpliter.Panel2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.MainSpliter.Size = New System.Drawing.Size(691, 367)
        Me.MainSpliter.SplitterDistance = 274
        Me.MainSpliter.TabIndex = 36
        '
        'FrontSpliter
        '
        Me.FrontSpliter.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrontSpliter.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.FrontSpliter.IsSplitterFixed = True
        Me.FrontSpliter.Location = New System.Drawing.Point(0, 0)
        Me.FrontSpliter.Name = "FrontSpliter"
        Me.FrontSpliter.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'FrontSpliter.Panel1
        '
        Me.FrontSpliter.Panel1.Controls.Add(Me.DataCombo1)
        Me.FrontSpliter.Panel1.Controls.Add(Me.MidWay)
        Me.FrontSpliter.Panel1.Controls.Add(Me.Label1)
        Me.FrontSpliter.Panel1.Controls.Add(Me.Description)
        Me.FrontSpliter.Panel1.Controls.Add(Me.Check1)
        Me.FrontSpliter.Panel1.Controls.Add(Me.Command1)
        Me.FrontSpliter.Panel1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        '
        'FrontSpliter.Panel2
        '
        Me.FrontSpliter.Panel2.Controls.Add(Me.dgList)
        Me.FrontSpliter.Panel2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.FrontSpliter.Size = New System.Drawing.Size(691, 274)
        Me.FrontSpliter.SplitterDistance = 71
        Me.FrontSpliter.SplitterWidth = 3
        Me.FrontSpliter.TabIndex = 0
        '
        'frmDescSearch
        '
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(691, 367)
        Me.ControlBox = False
        Me.Controls.Add(Me.MainSpliter)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(133, 108)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDescSearch"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "جستجو روي شرح"
        CType(Me.dgList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AdcHelpSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Frame1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame1.ResumeLayout(False)
        CType(Me.adcHelp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.adcHelp.ResumeLayout(False)
        Me.adcHelp.PerformLayout()
        CType(Me.adcBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainSpliter.Panel1.ResumeLayout(False)
        Me.MainSpliter.Panel2.ResumeLayout(False)
        CType(Me.MainSpliter, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainSpliter.ResumeLayout(False)
        Me.FrontSpliter.Panel1.ResumeLayout(False)
        Me.FrontSpliter.Panel1.PerformLayout()
        Me.FrontSpliter.Panel2.ResumeLayout(False)
        CType(Me.FrontSpliter, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FrontSpliter.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents AdcHelpSource As System.Windows.Forms.BindingSource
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
    Friend WithEvents adcBase As System.Windows.Forms.BindingSource
    Friend WithEvents DataCombo1 As System.Windows.Forms.ComboBox
    Public WithEvents dgList As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
    Friend WithEvents MainSpliter As System.Windows.Forms.SplitContainer
    Friend WithEvents FrontSpliter As System.Windows.Forms.SplitContainer
#End Region
End Class
