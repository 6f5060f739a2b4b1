<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDocument
     Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents frmShieft As System.Windows.Forms.GroupBox
	Public WithEvents _cmdAction_2 As System.Windows.Forms.Button
	Public WithEvents _cmdStrech_0 As System.Windows.Forms.Button
	Public WithEvents _cmdStrech_1 As System.Windows.Forms.Button
	Public WithEvents _cmdStrech_2 As System.Windows.Forms.Button
	Public WithEvents _cmdAction_1 As System.Windows.Forms.Button
	Public WithEvents Image4 As System.Windows.Forms.PictureBox
	Public WithEvents imgClear As System.Windows.Forms.PictureBox
	Public WithEvents Image1 As System.Windows.Forms.PictureBox
	Public WithEvents Image3 As System.Windows.Forms.PictureBox
	Public WithEvents Image2 As System.Windows.Forms.PictureBox
	Public WithEvents frmAction As System.Windows.Forms.GroupBox
	Public WithEvents _cmdAction_0 As System.Windows.Forms.Button
	Public WithEvents _ssdoctype_1 As System.Windows.Forms.RadioButton
	Public WithEvents _ssdoctype_0 As System.Windows.Forms.RadioButton
	Public WithEvents SDocDate As System.Windows.Forms.MaskedTextBox
	Public WithEvents EDocDate As System.Windows.Forms.MaskedTextBox
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents frmCluase As System.Windows.Forms.GroupBox
	Public WithEvents cmdAction As Microsoft.VisualBasic.Compatibility.VB6.ButtonArray
	Public WithEvents cmdStrech As Microsoft.VisualBasic.Compatibility.VB6.ButtonArray
	Public WithEvents ssdoctype As Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray
	Public WithEvents TolBook_ As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents AstBook_ As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents AccBook_ As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents MenuBalance_ As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents contextMenuBalance_ As System.Windows.Forms.ContextMenuStrip
    Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
    Friend WithEvents flxBalance As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
    Friend WithEvents flxBook As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
    Friend WithEvents flxResult As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDocument))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.frmShieft = New System.Windows.Forms.GroupBox()
        Me.frmAction = New System.Windows.Forms.GroupBox()
        Me._cmdAction_2 = New System.Windows.Forms.Button()
        Me._cmdStrech_0 = New System.Windows.Forms.Button()
        Me._cmdStrech_1 = New System.Windows.Forms.Button()
        Me._cmdStrech_2 = New System.Windows.Forms.Button()
        Me._cmdAction_1 = New System.Windows.Forms.Button()
        Me.Image4 = New System.Windows.Forms.PictureBox()
        Me.imgClear = New System.Windows.Forms.PictureBox()
        Me.Image1 = New System.Windows.Forms.PictureBox()
        Me.Image3 = New System.Windows.Forms.PictureBox()
        Me.Image2 = New System.Windows.Forms.PictureBox()
        Me.frmCluase = New System.Windows.Forms.GroupBox()
        Me._cmdAction_0 = New System.Windows.Forms.Button()
        Me._ssdoctype_1 = New System.Windows.Forms.RadioButton()
        Me._ssdoctype_0 = New System.Windows.Forms.RadioButton()
        Me.SDocDate = New System.Windows.Forms.MaskedTextBox()
        Me.EDocDate = New System.Windows.Forms.MaskedTextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmdAction = New Microsoft.VisualBasic.Compatibility.VB6.ButtonArray(Me.components)
        Me.cmdStrech = New Microsoft.VisualBasic.Compatibility.VB6.ButtonArray(Me.components)
        Me.ssdoctype = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip()
        Me.MenuBalance_ = New System.Windows.Forms.ToolStripMenuItem()
        Me.TolBook_ = New System.Windows.Forms.ToolStripMenuItem()
        Me.AstBook_ = New System.Windows.Forms.ToolStripMenuItem()
        Me.AccBook_ = New System.Windows.Forms.ToolStripMenuItem()
        Me.contextMenuBalance_ = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.flxBalance = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.flxBook = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.flxResult = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.frmAction.SuspendLayout()
        CType(Me.Image4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgClear, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frmCluase.SuspendLayout()
        CType(Me.cmdAction, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdStrech, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ssdoctype, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainMenu1.SuspendLayout()
        Me.contextMenuBalance_.SuspendLayout()
        CType(Me.flxBalance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.flxBook, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.flxResult, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'frmShieft
        '
        Me.frmShieft.BackColor = System.Drawing.SystemColors.Control
        Me.frmShieft.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmShieft.Location = New System.Drawing.Point(365, 50)
        Me.frmShieft.Name = "frmShieft"
        Me.frmShieft.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frmShieft.Size = New System.Drawing.Size(7, 464)
        Me.frmShieft.TabIndex = 14
        Me.frmShieft.TabStop = False
        '
        'frmAction
        '
        Me.frmAction.BackColor = System.Drawing.SystemColors.Control
        Me.frmAction.Controls.Add(Me._cmdAction_2)
        Me.frmAction.Controls.Add(Me._cmdStrech_0)
        Me.frmAction.Controls.Add(Me._cmdStrech_1)
        Me.frmAction.Controls.Add(Me._cmdStrech_2)
        Me.frmAction.Controls.Add(Me._cmdAction_1)
        Me.frmAction.Controls.Add(Me.Image4)
        Me.frmAction.Controls.Add(Me.imgClear)
        Me.frmAction.Controls.Add(Me.Image1)
        Me.frmAction.Controls.Add(Me.Image3)
        Me.frmAction.Controls.Add(Me.Image2)
        Me.frmAction.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmAction.Location = New System.Drawing.Point(0, 520)
        Me.frmAction.Name = "frmAction"
        Me.frmAction.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frmAction.Size = New System.Drawing.Size(986, 49)
        Me.frmAction.TabIndex = 7
        Me.frmAction.TabStop = False
        '
        '_cmdAction_2
        '
        Me._cmdAction_2.BackColor = System.Drawing.SystemColors.Control
        Me._cmdAction_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdAction_2.Enabled = False
        Me._cmdAction_2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._cmdAction_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdAction.SetIndex(Me._cmdAction_2, CType(2, Short))
        Me._cmdAction_2.Location = New System.Drawing.Point(96, 12)
        Me._cmdAction_2.Name = "_cmdAction_2"
        Me._cmdAction_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdAction_2.Size = New System.Drawing.Size(89, 33)
        Me._cmdAction_2.TabIndex = 17
        Me._cmdAction_2.Text = "نمايش سند"
        Me._cmdAction_2.UseVisualStyleBackColor = False
        '
        '_cmdStrech_0
        '
        Me._cmdStrech_0.BackColor = System.Drawing.SystemColors.Control
        Me._cmdStrech_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdStrech_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdStrech.SetIndex(Me._cmdStrech_0, CType(0, Short))
        Me._cmdStrech_0.Location = New System.Drawing.Point(960, 24)
        Me._cmdStrech_0.Name = "_cmdStrech_0"
        Me._cmdStrech_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdStrech_0.Size = New System.Drawing.Size(17, 17)
        Me._cmdStrech_0.TabIndex = 13
        Me._cmdStrech_0.Text = "..."
        Me._cmdStrech_0.UseVisualStyleBackColor = False
        '
        '_cmdStrech_1
        '
        Me._cmdStrech_1.BackColor = System.Drawing.SystemColors.Control
        Me._cmdStrech_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdStrech_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdStrech.SetIndex(Me._cmdStrech_1, CType(1, Short))
        Me._cmdStrech_1.Location = New System.Drawing.Point(936, 24)
        Me._cmdStrech_1.Name = "_cmdStrech_1"
        Me._cmdStrech_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdStrech_1.Size = New System.Drawing.Size(17, 17)
        Me._cmdStrech_1.TabIndex = 12
        Me._cmdStrech_1.Text = "..."
        Me._cmdStrech_1.UseVisualStyleBackColor = False
        '
        '_cmdStrech_2
        '
        Me._cmdStrech_2.BackColor = System.Drawing.SystemColors.Control
        Me._cmdStrech_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdStrech_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdStrech.SetIndex(Me._cmdStrech_2, CType(2, Short))
        Me._cmdStrech_2.Location = New System.Drawing.Point(912, 24)
        Me._cmdStrech_2.Name = "_cmdStrech_2"
        Me._cmdStrech_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdStrech_2.Size = New System.Drawing.Size(17, 17)
        Me._cmdStrech_2.TabIndex = 11
        Me._cmdStrech_2.Text = "..."
        Me._cmdStrech_2.UseVisualStyleBackColor = False
        '
        '_cmdAction_1
        '
        Me._cmdAction_1.BackColor = System.Drawing.SystemColors.Control
        Me._cmdAction_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdAction_1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._cmdAction_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdAction.SetIndex(Me._cmdAction_1, CType(1, Short))
        Me._cmdAction_1.Location = New System.Drawing.Point(4, 12)
        Me._cmdAction_1.Name = "_cmdAction_1"
        Me._cmdAction_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdAction_1.Size = New System.Drawing.Size(89, 33)
        Me._cmdAction_1.TabIndex = 10
        Me._cmdAction_1.Text = "خروج"
        Me._cmdAction_1.UseVisualStyleBackColor = False
        '
        'Image4
        '
        Me.Image4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image4.Image = CType(resources.GetObject("Image4.Image"), System.Drawing.Image)
        Me.Image4.Location = New System.Drawing.Point(612, 20)
        Me.Image4.Name = "Image4"
        Me.Image4.Size = New System.Drawing.Size(10, 11)
        Me.Image4.TabIndex = 18
        Me.Image4.TabStop = False
        Me.Image4.Visible = False
        '
        'imgClear
        '
        Me.imgClear.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgClear.Location = New System.Drawing.Point(544, 16)
        Me.imgClear.Name = "imgClear"
        Me.imgClear.Size = New System.Drawing.Size(33, 25)
        Me.imgClear.TabIndex = 19
        Me.imgClear.TabStop = False
        Me.imgClear.Visible = False
        '
        'Image1
        '
        Me.Image1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image1.Image = CType(resources.GetObject("Image1.Image"), System.Drawing.Image)
        Me.Image1.Location = New System.Drawing.Point(528, 16)
        Me.Image1.Name = "Image1"
        Me.Image1.Size = New System.Drawing.Size(14, 17)
        Me.Image1.TabIndex = 20
        Me.Image1.TabStop = False
        Me.Image1.Visible = False
        '
        'Image3
        '
        Me.Image3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image3.Image = CType(resources.GetObject("Image3.Image"), System.Drawing.Image)
        Me.Image3.Location = New System.Drawing.Point(512, 16)
        Me.Image3.Name = "Image3"
        Me.Image3.Size = New System.Drawing.Size(13, 15)
        Me.Image3.TabIndex = 21
        Me.Image3.TabStop = False
        Me.Image3.Visible = False
        '
        'Image2
        '
        Me.Image2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image2.Image = CType(resources.GetObject("Image2.Image"), System.Drawing.Image)
        Me.Image2.Location = New System.Drawing.Point(584, 16)
        Me.Image2.Name = "Image2"
        Me.Image2.Size = New System.Drawing.Size(18, 17)
        Me.Image2.TabIndex = 22
        Me.Image2.TabStop = False
        Me.Image2.Visible = False
        '
        'frmCluase
        '
        Me.frmCluase.BackColor = System.Drawing.SystemColors.Control
        Me.frmCluase.Controls.Add(Me._cmdAction_0)
        Me.frmCluase.Controls.Add(Me._ssdoctype_1)
        Me.frmCluase.Controls.Add(Me._ssdoctype_0)
        Me.frmCluase.Controls.Add(Me.SDocDate)
        Me.frmCluase.Controls.Add(Me.EDocDate)
        Me.frmCluase.Controls.Add(Me.Label3)
        Me.frmCluase.Controls.Add(Me.Label2)
        Me.frmCluase.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmCluase.Location = New System.Drawing.Point(0, 0)
        Me.frmCluase.Name = "frmCluase"
        Me.frmCluase.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.frmCluase.Size = New System.Drawing.Size(986, 49)
        Me.frmCluase.TabIndex = 5
        Me.frmCluase.TabStop = False
        '
        '_cmdAction_0
        '
        Me._cmdAction_0.BackColor = System.Drawing.SystemColors.Control
        Me._cmdAction_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdAction_0.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._cmdAction_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdAction.SetIndex(Me._cmdAction_0, CType(0, Short))
        Me._cmdAction_0.Location = New System.Drawing.Point(8, 14)
        Me._cmdAction_0.Name = "_cmdAction_0"
        Me._cmdAction_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdAction_0.Size = New System.Drawing.Size(89, 33)
        Me._cmdAction_0.TabIndex = 4
        Me._cmdAction_0.Text = "بازيابي"
        Me._cmdAction_0.UseVisualStyleBackColor = False
        '
        '_ssdoctype_1
        '
        Me._ssdoctype_1.BackColor = System.Drawing.SystemColors.Control
        Me._ssdoctype_1.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me._ssdoctype_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._ssdoctype_1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._ssdoctype_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ssdoctype.SetIndex(Me._ssdoctype_1, CType(1, Short))
        Me._ssdoctype_1.Location = New System.Drawing.Point(816, 22)
        Me._ssdoctype_1.Name = "_ssdoctype_1"
        Me._ssdoctype_1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._ssdoctype_1.Size = New System.Drawing.Size(65, 17)
        Me._ssdoctype_1.TabIndex = 1
        Me._ssdoctype_1.TabStop = True
        Me._ssdoctype_1.Text = "اسناد دائم"
        Me._ssdoctype_1.UseVisualStyleBackColor = False
        '
        '_ssdoctype_0
        '
        Me._ssdoctype_0.BackColor = System.Drawing.SystemColors.Control
        Me._ssdoctype_0.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me._ssdoctype_0.Checked = True
        Me._ssdoctype_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._ssdoctype_0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._ssdoctype_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ssdoctype.SetIndex(Me._ssdoctype_0, CType(0, Short))
        Me._ssdoctype_0.Location = New System.Drawing.Point(896, 22)
        Me._ssdoctype_0.Name = "_ssdoctype_0"
        Me._ssdoctype_0.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._ssdoctype_0.Size = New System.Drawing.Size(65, 17)
        Me._ssdoctype_0.TabIndex = 0
        Me._ssdoctype_0.TabStop = True
        Me._ssdoctype_0.Text = "همه اسناد"
        Me._ssdoctype_0.UseVisualStyleBackColor = False
        '
        'SDocDate
        '
        Me.SDocDate.AllowPromptAsInput = False
        Me.SDocDate.Location = New System.Drawing.Point(592, 17)
        Me.SDocDate.Mask = "####/##/##"
        Me.SDocDate.Name = "SDocDate"
        Me.SDocDate.Size = New System.Drawing.Size(79, 20)
        Me.SDocDate.TabIndex = 2
        '
        'EDocDate
        '
        Me.EDocDate.AllowPromptAsInput = False
        Me.EDocDate.Location = New System.Drawing.Point(440, 18)
        Me.EDocDate.Mask = "####/##/##"
        Me.EDocDate.Name = "EDocDate"
        Me.EDocDate.Size = New System.Drawing.Size(87, 20)
        Me.EDocDate.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(528, 21)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(50, 13)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = ": تا تاريخ"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(672, 21)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(57, 17)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = ": ازتاريخ "
        '
        'MainMenu1
        '
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuBalance_})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.Size = New System.Drawing.Size(986, 24)
        Me.MainMenu1.TabIndex = 17
        '
        'MenuBalance_
        '
        Me.MenuBalance_.Name = "MenuBalance_"
        Me.MenuBalance_.Size = New System.Drawing.Size(12, 20)
        Me.MenuBalance_.Visible = False
        '
        'TolBook_
        '
        Me.TolBook_.Name = "TolBook_"
        Me.TolBook_.Size = New System.Drawing.Size(126, 22)
        Me.TolBook_.Text = "دفتر كل"
        '
        'AstBook_
        '
        Me.AstBook_.Name = "AstBook_"
        Me.AstBook_.Size = New System.Drawing.Size(126, 22)
        Me.AstBook_.Text = "دفتر معين"
        '
        'AccBook_
        '
        Me.AccBook_.Name = "AccBook_"
        Me.AccBook_.Size = New System.Drawing.Size(126, 22)
        Me.AccBook_.Text = "دفتر تفصيل"
        '
        'contextMenuBalance_
        '
        Me.contextMenuBalance_.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TolBook_, Me.AstBook_, Me.AccBook_})
        Me.contextMenuBalance_.Name = "MenuBalance_"
        Me.contextMenuBalance_.Size = New System.Drawing.Size(127, 70)
        '
        'flxBalance
        '
        Me.flxBalance.Cols = 7
        Me.flxBalance.ColumnInfo = resources.GetString("flxBalance.ColumnInfo")
        Me.flxBalance.FixedCols = 0
        Me.flxBalance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.flxBalance.GridColorFixed = System.Drawing.SystemColors.ControlDark
        Me.flxBalance.Location = New System.Drawing.Point(378, 56)
        Me.flxBalance.Name = "flxBalance"
        Me.flxBalance.NodeClosedPicture = Nothing
        Me.flxBalance.NodeOpenPicture = Nothing
        Me.flxBalance.OutlineCol = -1
        Me.flxBalance.Rows = 1
        Me.flxBalance.Size = New System.Drawing.Size(598, 458)
        Me.flxBalance.StyleInfo = resources.GetString("flxBalance.StyleInfo")
        Me.flxBalance.TabIndex = 18
        Me.flxBalance.TreeColor = System.Drawing.Color.DarkGray
        '
        'flxBook
        '
        Me.flxBook.Cols = 7
        Me.flxBook.ColumnInfo = resources.GetString("flxBook.ColumnInfo")
        Me.flxBook.FixedCols = 0
        Me.flxBook.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.flxBook.GridColorFixed = System.Drawing.SystemColors.ControlDark
        Me.flxBook.Location = New System.Drawing.Point(4, 56)
        Me.flxBook.Name = "flxBook"
        Me.flxBook.NodeClosedPicture = Nothing
        Me.flxBook.NodeOpenPicture = Nothing
        Me.flxBook.OutlineCol = -1
        Me.flxBook.Rows = 1
        Me.flxBook.Size = New System.Drawing.Size(355, 338)
        Me.flxBook.StyleInfo = resources.GetString("flxBook.StyleInfo")
        Me.flxBook.TabIndex = 19
        Me.flxBook.TreeColor = System.Drawing.Color.DarkGray
        '
        'flxResult
        '
        Me.flxResult.Cols = 2
        Me.flxResult.ColumnInfo = "2,0,0,0,0,85,Columns:0{Name:""Desc"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "1{Name:""DescData"";}" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.flxResult.FixedCols = 0
        Me.flxResult.FixedRows = 0
        Me.flxResult.GridColorFixed = System.Drawing.SystemColors.ControlDark
        Me.flxResult.Location = New System.Drawing.Point(4, 400)
        Me.flxResult.Name = "flxResult"
        Me.flxResult.NodeClosedPicture = Nothing
        Me.flxResult.NodeOpenPicture = Nothing
        Me.flxResult.OutlineCol = -1
        Me.flxResult.Rows = 6
        Me.flxResult.Size = New System.Drawing.Size(355, 113)
        Me.flxResult.TabIndex = 20
        Me.flxResult.TreeColor = System.Drawing.Color.DarkGray
        '
        'frmDocument
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(986, 569)
        Me.Controls.Add(Me.flxResult)
        Me.Controls.Add(Me.flxBook)
        Me.Controls.Add(Me.flxBalance)
        Me.Controls.Add(Me.frmShieft)
        Me.Controls.Add(Me.frmAction)
        Me.Controls.Add(Me.frmCluase)
        Me.Controls.Add(Me.MainMenu1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDocument"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.frmAction.ResumeLayout(False)
        CType(Me.Image4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgClear, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frmCluase.ResumeLayout(False)
        Me.frmCluase.PerformLayout()
        CType(Me.cmdAction, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdStrech, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ssdoctype, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        Me.contextMenuBalance_.ResumeLayout(False)
        CType(Me.flxBalance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.flxBook, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.flxResult, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
