<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmMakeBankDisk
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
    Public WithEvents Moonth As System.Windows.Forms.ComboBox
    Public WithEvents Text2 As System.Windows.Forms.TextBox
    Public WithEvents m_exit As System.Windows.Forms.Button
    Public WithEvents m_saveText As System.Windows.Forms.Button
    Public WithEvents txtBranch As System.Windows.Forms.TextBox
    Public WithEvents TxtYeeaar As System.Windows.Forms.TextBox
    Public WithEvents m_Save As System.Windows.Forms.Button
    Public WithEvents Text1 As System.Windows.Forms.TextBox
    Public WithEvents labeldelay As System.Windows.Forms.Label
    Public WithEvents _Label4_4 As System.Windows.Forms.Label
    Public WithEvents _Label4_3 As System.Windows.Forms.Label
    Public WithEvents _Label4_2 As System.Windows.Forms.Label
    Public WithEvents _Label4_1 As System.Windows.Forms.Label
    Public WithEvents _Label4_0 As System.Windows.Forms.Label
    Public WithEvents Label4 As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMakeBankDisk))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.m_exit = New System.Windows.Forms.Button()
        Me.m_saveText = New System.Windows.Forms.Button()
        Me.m_Save = New System.Windows.Forms.Button()
        Me.m_saveExcel = New System.Windows.Forms.Button()
        Me.Moonth = New System.Windows.Forms.ComboBox()
        Me.Text2 = New System.Windows.Forms.TextBox()
        Me.txtBranch = New System.Windows.Forms.TextBox()
        Me.TxtYeeaar = New System.Windows.Forms.TextBox()
        Me.Text1 = New System.Windows.Forms.TextBox()
        Me.labeldelay = New System.Windows.Forms.Label()
        Me._Label4_4 = New System.Windows.Forms.Label()
        Me._Label4_3 = New System.Windows.Forms.Label()
        Me._Label4_2 = New System.Windows.Forms.Label()
        Me._Label4_1 = New System.Windows.Forms.Label()
        Me._Label4_0 = New System.Windows.Forms.Label()
        Me.Label4 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.BranchCode = New System.Windows.Forms.ComboBox()
        Me.adcBranchSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.dtckarSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.dtcworSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.FolderBrowserDialogTextDBF = New System.Windows.Forms.FolderBrowserDialog()
        Me.Line1 = New System.Windows.Forms.Label()
        Me.cmbUsualtype = New System.Windows.Forms.ComboBox()
        Me.LabelType = New System.Windows.Forms.Label()
        Me.GridExcel = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.OpenFileDialogExcel = New System.Windows.Forms.OpenFileDialog()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.adcBranchSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtckarSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtcworSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridExcel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'm_exit
        '
        Me.m_exit.BackColor = System.Drawing.SystemColors.Control
        Me.m_exit.Cursor = System.Windows.Forms.Cursors.Default
        Me.m_exit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.m_exit.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.m_exit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.m_exit.Image = CType(resources.GetObject("m_exit.Image"), System.Drawing.Image)
        Me.m_exit.Location = New System.Drawing.Point(11, 249)
        Me.m_exit.Name = "m_exit"
        Me.m_exit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.m_exit.Size = New System.Drawing.Size(52, 40)
        Me.m_exit.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.m_exit, "خروج")
        Me.m_exit.UseVisualStyleBackColor = False
        '
        'm_saveText
        '
        Me.m_saveText.BackColor = System.Drawing.SystemColors.Control
        Me.m_saveText.Cursor = System.Windows.Forms.Cursors.Default
        Me.m_saveText.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.m_saveText.ForeColor = System.Drawing.SystemColors.ControlText
        Me.m_saveText.Image = CType(resources.GetObject("m_saveText.Image"), System.Drawing.Image)
        Me.m_saveText.Location = New System.Drawing.Point(69, 250)
        Me.m_saveText.Name = "m_saveText"
        Me.m_saveText.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.m_saveText.Size = New System.Drawing.Size(52, 40)
        Me.m_saveText.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.m_saveText, "Text  ساخت ")
        Me.m_saveText.UseVisualStyleBackColor = False
        '
        'm_Save
        '
        Me.m_Save.BackColor = System.Drawing.SystemColors.Control
        Me.m_Save.Cursor = System.Windows.Forms.Cursors.Default
        Me.m_Save.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.m_Save.ForeColor = System.Drawing.SystemColors.ControlText
        Me.m_Save.Image = CType(resources.GetObject("m_Save.Image"), System.Drawing.Image)
        Me.m_Save.Location = New System.Drawing.Point(309, 249)
        Me.m_Save.Name = "m_Save"
        Me.m_Save.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.m_Save.Size = New System.Drawing.Size(52, 40)
        Me.m_Save.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.m_Save, "dbf ساخت ")
        Me.m_Save.UseVisualStyleBackColor = False
        Me.m_Save.Visible = False
        '
        'm_saveExcel
        '
        Me.m_saveExcel.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.m_saveExcel.Cursor = System.Windows.Forms.Cursors.Default
        Me.m_saveExcel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.m_saveExcel.Image = CType(resources.GetObject("m_saveExcel.Image"), System.Drawing.Image)
        Me.m_saveExcel.Location = New System.Drawing.Point(127, 250)
        Me.m_saveExcel.Name = "m_saveExcel"
        Me.m_saveExcel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.m_saveExcel.Size = New System.Drawing.Size(52, 40)
        Me.m_saveExcel.TabIndex = 29
        Me.ToolTip1.SetToolTip(Me.m_saveExcel, "نمایش خام اطلاعات برای تهیه خروجی اکسل")
        Me.m_saveExcel.UseVisualStyleBackColor = False
        '
        'Moonth
        '
        Me.Moonth.BackColor = System.Drawing.SystemColors.Window
        Me.Moonth.Cursor = System.Windows.Forms.Cursors.Default
        Me.Moonth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Moonth.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Moonth.Location = New System.Drawing.Point(12, 11)
        Me.Moonth.Name = "Moonth"
        Me.Moonth.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Moonth.Size = New System.Drawing.Size(93, 21)
        Me.Moonth.TabIndex = 1
        '
        'Text2
        '
        Me.Text2.AcceptsReturn = True
        Me.Text2.BackColor = System.Drawing.SystemColors.Window
        Me.Text2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text2.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text2.Location = New System.Drawing.Point(348, 16)
        Me.Text2.MaxLength = 0
        Me.Text2.Name = "Text2"
        Me.Text2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text2.Size = New System.Drawing.Size(25, 22)
        Me.Text2.TabIndex = 15
        Me.Text2.Text = ","
        Me.Text2.Visible = False
        '
        'txtBranch
        '
        Me.txtBranch.AcceptsReturn = True
        Me.txtBranch.BackColor = System.Drawing.SystemColors.Window
        Me.txtBranch.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBranch.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtBranch.Location = New System.Drawing.Point(184, 12)
        Me.txtBranch.MaxLength = 0
        Me.txtBranch.Name = "txtBranch"
        Me.txtBranch.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtBranch.Size = New System.Drawing.Size(41, 21)
        Me.txtBranch.TabIndex = 3
        Me.txtBranch.Text = "1"
        Me.txtBranch.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtBranch.Visible = False
        '
        'TxtYeeaar
        '
        Me.TxtYeeaar.AcceptsReturn = True
        Me.TxtYeeaar.BackColor = System.Drawing.SystemColors.Window
        Me.TxtYeeaar.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtYeeaar.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtYeeaar.Location = New System.Drawing.Point(256, 12)
        Me.TxtYeeaar.MaxLength = 0
        Me.TxtYeeaar.Name = "TxtYeeaar"
        Me.TxtYeeaar.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TxtYeeaar.Size = New System.Drawing.Size(41, 21)
        Me.TxtYeeaar.TabIndex = 0
        Me.TxtYeeaar.Text = "1380"
        Me.TxtYeeaar.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Text1
        '
        Me.Text1.AcceptsReturn = True
        Me.Text1.BackColor = System.Drawing.SystemColors.Window
        Me.Text1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text1.Enabled = False
        Me.Text1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text1.Location = New System.Drawing.Point(12, 141)
        Me.Text1.MaxLength = 0
        Me.Text1.Name = "Text1"
        Me.Text1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text1.Size = New System.Drawing.Size(357, 21)
        Me.Text1.TabIndex = 13
        '
        'labeldelay
        '
        Me.labeldelay.BackColor = System.Drawing.Color.White
        Me.labeldelay.Cursor = System.Windows.Forms.Cursors.Default
        Me.labeldelay.ForeColor = System.Drawing.Color.Red
        Me.labeldelay.Location = New System.Drawing.Point(12, 173)
        Me.labeldelay.Name = "labeldelay"
        Me.labeldelay.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.labeldelay.Size = New System.Drawing.Size(357, 17)
        Me.labeldelay.TabIndex = 19
        Me.labeldelay.Text = "در حال درست كردن ديسك بانک"
        Me.labeldelay.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.labeldelay.Visible = False
        '
        '_Label4_4
        '
        Me._Label4_4.AutoSize = True
        Me._Label4_4.BackColor = System.Drawing.SystemColors.Control
        Me._Label4_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label4_4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._Label4_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.SetIndex(Me._Label4_4, CType(4, Short))
        Me._Label4_4.Location = New System.Drawing.Point(309, 173)
        Me._Label4_4.Name = "_Label4_4"
        Me._Label4_4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._Label4_4.Size = New System.Drawing.Size(49, 14)
        Me._Label4_4.TabIndex = 14
        Me._Label4_4.Text = "جدا كننده : "
        Me._Label4_4.Visible = False
        '
        '_Label4_3
        '
        Me._Label4_3.AutoSize = True
        Me._Label4_3.BackColor = System.Drawing.Color.Transparent
        Me._Label4_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label4_3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._Label4_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.SetIndex(Me._Label4_3, CType(3, Short))
        Me._Label4_3.Location = New System.Drawing.Point(296, 44)
        Me._Label4_3.Name = "_Label4_3"
        Me._Label4_3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._Label4_3.Size = New System.Drawing.Size(68, 16)
        Me._Label4_3.TabIndex = 10
        Me._Label4_3.Text = "شعبه بانک : "
        '
        '_Label4_2
        '
        Me._Label4_2.AutoSize = True
        Me._Label4_2.BackColor = System.Drawing.Color.Transparent
        Me._Label4_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label4_2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._Label4_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.SetIndex(Me._Label4_2, CType(2, Short))
        Me._Label4_2.Location = New System.Drawing.Point(111, 13)
        Me._Label4_2.Name = "_Label4_2"
        Me._Label4_2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._Label4_2.Size = New System.Drawing.Size(32, 16)
        Me._Label4_2.TabIndex = 9
        Me._Label4_2.Text = "ماه : "
        '
        '_Label4_1
        '
        Me._Label4_1.AutoSize = True
        Me._Label4_1.BackColor = System.Drawing.Color.Transparent
        Me._Label4_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label4_1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._Label4_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.SetIndex(Me._Label4_1, CType(1, Short))
        Me._Label4_1.Location = New System.Drawing.Point(296, 13)
        Me._Label4_1.Name = "_Label4_1"
        Me._Label4_1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._Label4_1.Size = New System.Drawing.Size(37, 16)
        Me._Label4_1.TabIndex = 8
        Me._Label4_1.Text = "سال : "
        '
        '_Label4_0
        '
        Me._Label4_0.AutoSize = True
        Me._Label4_0.BackColor = System.Drawing.Color.Transparent
        Me._Label4_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label4_0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._Label4_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.SetIndex(Me._Label4_0, CType(0, Short))
        Me._Label4_0.Location = New System.Drawing.Point(278, 124)
        Me._Label4_0.Name = "_Label4_0"
        Me._Label4_0.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._Label4_0.Size = New System.Drawing.Size(89, 14)
        Me._Label4_0.TabIndex = 7
        Me._Label4_0.Text = "مسير ساخت پرونده : "
        '
        'BranchCode
        '
        Me.BranchCode.DisplayMember = "BaseDesc"
        Me.BranchCode.FormattingEnabled = True
        Me.BranchCode.Location = New System.Drawing.Point(12, 43)
        Me.BranchCode.Name = "BranchCode"
        Me.BranchCode.Size = New System.Drawing.Size(285, 21)
        Me.BranchCode.TabIndex = 25
        Me.BranchCode.ValueMember = "idBase"
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(11, 206)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(357, 23)
        Me.ProgressBar1.TabIndex = 26
        '
        'FolderBrowserDialogTextDBF
        '
        Me.FolderBrowserDialogTextDBF.Description = "تعیین مسیرساختن فایل بانک"
        '
        'Line1
        '
        Me.Line1.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line1.Location = New System.Drawing.Point(0, 111)
        Me.Line1.Name = "Line1"
        Me.Line1.Size = New System.Drawing.Size(376, 1)
        Me.Line1.TabIndex = 24
        '
        'cmbUsualtype
        '
        Me.cmbUsualtype.DisplayMember = "BaseDesc"
        Me.cmbUsualtype.FormattingEnabled = True
        Me.cmbUsualtype.Location = New System.Drawing.Point(11, 70)
        Me.cmbUsualtype.Name = "cmbUsualtype"
        Me.cmbUsualtype.Size = New System.Drawing.Size(285, 21)
        Me.cmbUsualtype.TabIndex = 27
        Me.cmbUsualtype.ValueMember = "idBase"
        '
        'LabelType
        '
        Me.LabelType.AutoSize = True
        Me.LabelType.BackColor = System.Drawing.Color.Transparent
        Me.LabelType.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelType.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.LabelType.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelType.Location = New System.Drawing.Point(301, 75)
        Me.LabelType.Name = "LabelType"
        Me.LabelType.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.LabelType.Size = New System.Drawing.Size(62, 16)
        Me.LabelType.TabIndex = 28
        Me.LabelType.Text = "نوع مزایا : "
        '
        'GridExcel
        '
        Me.GridExcel.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.XpThemes
        Me.GridExcel.Cols = 7
        Me.GridExcel.ColumnInfo = resources.GetString("GridExcel.ColumnInfo")
        Me.GridExcel.Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDKbdMouse
        Me.GridExcel.ExplorerBar = C1.Win.C1FlexGrid.Classic.ExplorerBarSettings.flexExSortShow
        Me.GridExcel.ExtendLastCol = True
        Me.GridExcel.FixedCols = 0
        Me.GridExcel.FixedRows = 0
        Me.GridExcel.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.GridExcel.GridColorFixed = System.Drawing.SystemColors.ControlDark
        Me.GridExcel.Location = New System.Drawing.Point(203, 248)
        Me.GridExcel.Name = "GridExcel"
        Me.GridExcel.NodeClosedPicture = Nothing
        Me.GridExcel.NodeOpenPicture = Nothing
        Me.GridExcel.OutlineCol = -1
        Me.GridExcel.Rows = 2
        Me.GridExcel.Size = New System.Drawing.Size(78, 41)
        Me.GridExcel.StyleInfo = resources.GetString("GridExcel.StyleInfo")
        Me.GridExcel.TabIndex = 30
        Me.GridExcel.TreeColor = System.Drawing.Color.DarkGray
        Me.GridExcel.Visible = False
        Me.GridExcel.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.System
        '
        'OpenFileDialogExcel
        '
        Me.OpenFileDialogExcel.DefaultExt = "xls"
        Me.OpenFileDialogExcel.Filter = "Excel|*.Xls|Excel 2007|*.Xlsx"
        Me.OpenFileDialogExcel.Title = "تعیین مسیر فایل اکسل"
        '
        'frmMakeBankDisk
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.m_exit
        Me.ClientSize = New System.Drawing.Size(379, 302)
        Me.Controls.Add(Me.GridExcel)
        Me.Controls.Add(Me.m_saveExcel)
        Me.Controls.Add(Me.LabelType)
        Me.Controls.Add(Me.cmbUsualtype)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.BranchCode)
        Me.Controls.Add(Me.Moonth)
        Me.Controls.Add(Me.Text2)
        Me.Controls.Add(Me.m_exit)
        Me.Controls.Add(Me.m_saveText)
        Me.Controls.Add(Me.txtBranch)
        Me.Controls.Add(Me.TxtYeeaar)
        Me.Controls.Add(Me.m_Save)
        Me.Controls.Add(Me.Text1)
        Me.Controls.Add(Me.labeldelay)
        Me.Controls.Add(Me.Line1)
        Me.Controls.Add(Me._Label4_4)
        Me.Controls.Add(Me._Label4_3)
        Me.Controls.Add(Me._Label4_2)
        Me.Controls.Add(Me._Label4_1)
        Me.Controls.Add(Me._Label4_0)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMakeBankDisk"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "ساخت ديسك بانک"
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.adcBranchSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtckarSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtcworSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridExcel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents BranchCode As System.Windows.Forms.ComboBox
    Friend WithEvents adcBranchSource As System.Windows.Forms.BindingSource
    Friend WithEvents dtckarSource As System.Windows.Forms.BindingSource
    Friend WithEvents dtcworSource As System.Windows.Forms.BindingSource
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents FolderBrowserDialogTextDBF As System.Windows.Forms.FolderBrowserDialog
    Public WithEvents Line1 As System.Windows.Forms.Label
    Friend WithEvents cmbUsualtype As System.Windows.Forms.ComboBox
    Public WithEvents LabelType As System.Windows.Forms.Label
    Public WithEvents m_saveExcel As System.Windows.Forms.Button
    Friend WithEvents GridExcel As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
    Friend WithEvents OpenFileDialogExcel As System.Windows.Forms.OpenFileDialog
#End Region
End Class
