<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMakeMaliatKSDisk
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
    Public WithEvents Text2 As System.Windows.Forms.TextBox
    Public WithEvents m_exit As System.Windows.Forms.Button
    Public WithEvents TxtYeeaar As System.Windows.Forms.TextBox
    Public WithEvents m_SaveKharid As System.Windows.Forms.Button
    Public WithEvents Text1 As System.Windows.Forms.TextBox
    Public WithEvents labeldelay As System.Windows.Forms.Label
    Public WithEvents Line2 As System.Windows.Forms.Label
    Public WithEvents Line1 As System.Windows.Forms.Label
    Public WithEvents _Label4_4 As System.Windows.Forms.Label
    Public WithEvents _Label4_3 As System.Windows.Forms.Label
    Public WithEvents _Label4_2 As System.Windows.Forms.Label
    Public WithEvents _Label4_1 As System.Windows.Forms.Label
    Public WithEvents _Label4_0 As System.Windows.Forms.Label
    Public WithEvents Label4 As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMakeMaliatKSDisk))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.m_exit = New System.Windows.Forms.Button()
        Me.m_SaveKharid = New System.Windows.Forms.Button()
        Me.m_SaveForosh = New System.Windows.Forms.Button()
        Me.m_SaveEmtenae = New System.Windows.Forms.Button()
        Me.Text2 = New System.Windows.Forms.TextBox()
        Me.TxtYeeaar = New System.Windows.Forms.TextBox()
        Me.Text1 = New System.Windows.Forms.TextBox()
        Me.labeldelay = New System.Windows.Forms.Label()
        Me.Line2 = New System.Windows.Forms.Label()
        Me.Line1 = New System.Windows.Forms.Label()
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
        Me.ProgressBar2 = New System.Windows.Forms.ProgressBar()
        Me.FolderBrowserDialogTextMDB = New System.Windows.Forms.FolderBrowserDialog()
        Me.FromDate = New System.Windows.Forms.MaskedTextBox()
        Me.ToDate = New System.Windows.Forms.MaskedTextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ProgressBar3 = New System.Windows.Forms.ProgressBar()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.adcBranchSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtckarSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtcworSource, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.m_exit.Location = New System.Drawing.Point(12, 260)
        Me.m_exit.Name = "m_exit"
        Me.m_exit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.m_exit.Size = New System.Drawing.Size(52, 40)
        Me.m_exit.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.m_exit, "خروج")
        Me.m_exit.UseVisualStyleBackColor = False
        '
        'm_SaveKharid
        '
        Me.m_SaveKharid.BackColor = System.Drawing.SystemColors.Control
        Me.m_SaveKharid.Cursor = System.Windows.Forms.Cursors.Default
        Me.m_SaveKharid.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.m_SaveKharid.ForeColor = System.Drawing.SystemColors.ControlText
        Me.m_SaveKharid.Image = CType(resources.GetObject("m_SaveKharid.Image"), System.Drawing.Image)
        Me.m_SaveKharid.Location = New System.Drawing.Point(70, 260)
        Me.m_SaveKharid.Name = "m_SaveKharid"
        Me.m_SaveKharid.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.m_SaveKharid.Size = New System.Drawing.Size(52, 40)
        Me.m_SaveKharid.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.m_SaveKharid, "انتقال اطلاعات خرید")
        Me.m_SaveKharid.UseVisualStyleBackColor = False
        '
        'm_SaveForosh
        '
        Me.m_SaveForosh.BackColor = System.Drawing.SystemColors.Control
        Me.m_SaveForosh.Cursor = System.Windows.Forms.Cursors.Default
        Me.m_SaveForosh.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.m_SaveForosh.ForeColor = System.Drawing.SystemColors.ControlText
        Me.m_SaveForosh.Image = CType(resources.GetObject("m_SaveForosh.Image"), System.Drawing.Image)
        Me.m_SaveForosh.Location = New System.Drawing.Point(128, 260)
        Me.m_SaveForosh.Name = "m_SaveForosh"
        Me.m_SaveForosh.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.m_SaveForosh.Size = New System.Drawing.Size(52, 40)
        Me.m_SaveForosh.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.m_SaveForosh, "انتقال اطلاعات فروش")
        Me.m_SaveForosh.UseVisualStyleBackColor = False
        '
        'm_SaveEmtenae
        '
        Me.m_SaveEmtenae.BackColor = System.Drawing.SystemColors.Control
        Me.m_SaveEmtenae.Cursor = System.Windows.Forms.Cursors.Default
        Me.m_SaveEmtenae.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.m_SaveEmtenae.ForeColor = System.Drawing.SystemColors.ControlText
        Me.m_SaveEmtenae.Image = CType(resources.GetObject("m_SaveEmtenae.Image"), System.Drawing.Image)
        Me.m_SaveEmtenae.Location = New System.Drawing.Point(312, 261)
        Me.m_SaveEmtenae.Name = "m_SaveEmtenae"
        Me.m_SaveEmtenae.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.m_SaveEmtenae.Size = New System.Drawing.Size(52, 40)
        Me.m_SaveEmtenae.TabIndex = 31
        Me.ToolTip1.SetToolTip(Me.m_SaveEmtenae, "انتقال اطلاعات امتناع")
        Me.m_SaveEmtenae.UseVisualStyleBackColor = False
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
        'TxtYeeaar
        '
        Me.TxtYeeaar.AcceptsReturn = True
        Me.TxtYeeaar.BackColor = System.Drawing.SystemColors.Window
        Me.TxtYeeaar.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtYeeaar.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtYeeaar.Location = New System.Drawing.Point(284, 11)
        Me.TxtYeeaar.MaxLength = 0
        Me.TxtYeeaar.Name = "TxtYeeaar"
        Me.TxtYeeaar.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TxtYeeaar.Size = New System.Drawing.Size(41, 20)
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
        Me.Text1.Location = New System.Drawing.Point(12, 96)
        Me.Text1.MaxLength = 0
        Me.Text1.Name = "Text1"
        Me.Text1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text1.Size = New System.Drawing.Size(357, 20)
        Me.Text1.TabIndex = 13
        '
        'labeldelay
        '
        Me.labeldelay.BackColor = System.Drawing.Color.White
        Me.labeldelay.Cursor = System.Windows.Forms.Cursors.Default
        Me.labeldelay.ForeColor = System.Drawing.Color.Red
        Me.labeldelay.Location = New System.Drawing.Point(12, 120)
        Me.labeldelay.Name = "labeldelay"
        Me.labeldelay.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.labeldelay.Size = New System.Drawing.Size(357, 17)
        Me.labeldelay.TabIndex = 19
        Me.labeldelay.Text = "در حال انتقال اطلاعات"
        Me.labeldelay.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.labeldelay.Visible = False
        '
        'Line2
        '
        Me.Line2.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line2.Location = New System.Drawing.Point(248, 184)
        Me.Line2.Name = "Line2"
        Me.Line2.Size = New System.Drawing.Size(104, 1)
        Me.Line2.TabIndex = 22
        '
        'Line1
        '
        Me.Line1.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line1.Location = New System.Drawing.Point(0, 72)
        Me.Line1.Name = "Line1"
        Me.Line1.Size = New System.Drawing.Size(376, 1)
        Me.Line1.TabIndex = 24
        '
        '_Label4_4
        '
        Me._Label4_4.AutoSize = True
        Me._Label4_4.BackColor = System.Drawing.SystemColors.Control
        Me._Label4_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label4_4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._Label4_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.SetIndex(Me._Label4_4, CType(4, Short))
        Me._Label4_4.Location = New System.Drawing.Point(320, 128)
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
        Me._Label4_3.BackColor = System.Drawing.SystemColors.Control
        Me._Label4_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label4_3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._Label4_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.SetIndex(Me._Label4_3, CType(3, Short))
        Me._Label4_3.Location = New System.Drawing.Point(296, 44)
        Me._Label4_3.Name = "_Label4_3"
        Me._Label4_3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._Label4_3.Size = New System.Drawing.Size(64, 16)
        Me._Label4_3.TabIndex = 10
        Me._Label4_3.Text = "شعبه بيمه : "
        Me._Label4_3.Visible = False
        '
        '_Label4_2
        '
        Me._Label4_2.AutoSize = True
        Me._Label4_2.BackColor = System.Drawing.SystemColors.Control
        Me._Label4_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label4_2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._Label4_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.SetIndex(Me._Label4_2, CType(2, Short))
        Me._Label4_2.Location = New System.Drawing.Point(226, 12)
        Me._Label4_2.Name = "_Label4_2"
        Me._Label4_2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._Label4_2.Size = New System.Drawing.Size(53, 16)
        Me._Label4_2.TabIndex = 9
        Me._Label4_2.Text = "ازتاریخ : "
        '
        '_Label4_1
        '
        Me._Label4_1.AutoSize = True
        Me._Label4_1.BackColor = System.Drawing.SystemColors.Control
        Me._Label4_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label4_1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._Label4_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.SetIndex(Me._Label4_1, CType(1, Short))
        Me._Label4_1.Location = New System.Drawing.Point(323, 12)
        Me._Label4_1.Name = "_Label4_1"
        Me._Label4_1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._Label4_1.Size = New System.Drawing.Size(37, 16)
        Me._Label4_1.TabIndex = 8
        Me._Label4_1.Text = "سال : "
        '
        '_Label4_0
        '
        Me._Label4_0.AutoSize = True
        Me._Label4_0.BackColor = System.Drawing.SystemColors.Control
        Me._Label4_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label4_0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._Label4_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.SetIndex(Me._Label4_0, CType(0, Short))
        Me._Label4_0.Location = New System.Drawing.Point(278, 78)
        Me._Label4_0.Name = "_Label4_0"
        Me._Label4_0.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me._Label4_0.Size = New System.Drawing.Size(89, 14)
        Me._Label4_0.TabIndex = 7
        Me._Label4_0.Text = "مسير ساخت پرونده : "
        '
        'BranchCode
        '
        Me.BranchCode.DisplayMember = "BranchDesc"
        Me.BranchCode.FormattingEnabled = True
        Me.BranchCode.Location = New System.Drawing.Point(12, 43)
        Me.BranchCode.Name = "BranchCode"
        Me.BranchCode.Size = New System.Drawing.Size(285, 21)
        Me.BranchCode.TabIndex = 25
        Me.BranchCode.ValueMember = "BranchCode"
        Me.BranchCode.Visible = False
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(12, 140)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(357, 23)
        Me.ProgressBar1.TabIndex = 26
        '
        'ProgressBar2
        '
        Me.ProgressBar2.Location = New System.Drawing.Point(12, 163)
        Me.ProgressBar2.Name = "ProgressBar2"
        Me.ProgressBar2.Size = New System.Drawing.Size(357, 23)
        Me.ProgressBar2.TabIndex = 27
        '
        'FolderBrowserDialogTextMDB
        '
        Me.FolderBrowserDialogTextMDB.Description = "تعیین مسیرفایل مالیاتی خرید وفروش"
        '
        'FromDate
        '
        Me.FromDate.AllowPromptAsInput = False
        Me.FromDate.BackColor = System.Drawing.Color.White
        Me.FromDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FromDate.ForeColor = System.Drawing.Color.Black
        Me.FromDate.Location = New System.Drawing.Point(152, 11)
        Me.FromDate.Mask = "####/##/##"
        Me.FromDate.Name = "FromDate"
        Me.FromDate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FromDate.Size = New System.Drawing.Size(74, 21)
        Me.FromDate.TabIndex = 1
        '
        'ToDate
        '
        Me.ToDate.AllowPromptAsInput = False
        Me.ToDate.BackColor = System.Drawing.Color.White
        Me.ToDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ToDate.ForeColor = System.Drawing.Color.Black
        Me.ToDate.Location = New System.Drawing.Point(12, 11)
        Me.ToDate.Mask = "####/##/##"
        Me.ToDate.Name = "ToDate"
        Me.ToDate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ToDate.Size = New System.Drawing.Size(74, 21)
        Me.ToDate.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(92, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label1.Size = New System.Drawing.Size(55, 16)
        Me.Label1.TabIndex = 30
        Me.Label1.Text = "تا تاریخ : "
        '
        'ProgressBar3
        '
        Me.ProgressBar3.Location = New System.Drawing.Point(12, 188)
        Me.ProgressBar3.Name = "ProgressBar3"
        Me.ProgressBar3.Size = New System.Drawing.Size(357, 23)
        Me.ProgressBar3.TabIndex = 32
        '
        'frmMakeMaliatKSDisk
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.m_exit
        Me.ClientSize = New System.Drawing.Size(379, 312)
        Me.Controls.Add(Me.ProgressBar3)
        Me.Controls.Add(Me.m_SaveEmtenae)
        Me.Controls.Add(Me.m_SaveForosh)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ToDate)
        Me.Controls.Add(Me.FromDate)
        Me.Controls.Add(Me.ProgressBar2)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.BranchCode)
        Me.Controls.Add(Me.Text2)
        Me.Controls.Add(Me.m_exit)
        Me.Controls.Add(Me.TxtYeeaar)
        Me.Controls.Add(Me.m_SaveKharid)
        Me.Controls.Add(Me.Text1)
        Me.Controls.Add(Me.labeldelay)
        Me.Controls.Add(Me.Line2)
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
        Me.Name = "frmMakeMaliatKSDisk"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "انتقال اطلاعات خرید و فروش"
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.adcBranchSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtckarSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtcworSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents BranchCode As System.Windows.Forms.ComboBox
    Friend WithEvents adcBranchSource As System.Windows.Forms.BindingSource
    Friend WithEvents dtckarSource As System.Windows.Forms.BindingSource
    Friend WithEvents dtcworSource As System.Windows.Forms.BindingSource
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents ProgressBar2 As System.Windows.Forms.ProgressBar
    Friend WithEvents FolderBrowserDialogTextMDB As System.Windows.Forms.FolderBrowserDialog
    Public WithEvents FromDate As System.Windows.Forms.MaskedTextBox
    Public WithEvents ToDate As System.Windows.Forms.MaskedTextBox
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents m_SaveForosh As System.Windows.Forms.Button
    Public WithEvents m_SaveEmtenae As System.Windows.Forms.Button
    Friend WithEvents ProgressBar3 As System.Windows.Forms.ProgressBar
End Class
