<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmQuery
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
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
	Public WithEvents Text4 As System.Windows.Forms.TextBox
	Public WithEvents txtQName As System.Windows.Forms.TextBox
	Public WithEvents Text2 As System.Windows.Forms.TextBox
	Public WithEvents txtQType As System.Windows.Forms.TextBox
	Public WithEvents Frame2 As System.Windows.Forms.GroupBox
	Public WithEvents cmdClip As System.Windows.Forms.Button
	Public WithEvents cmdexit As System.Windows.Forms.Button
	Public WithEvents txtQuery As System.Windows.Forms.TextBox
	Public WithEvents lblRPName As System.Windows.Forms.TextBox
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmQuery))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.CmdRptDesign = New System.Windows.Forms.Button
        Me.CmdSetPath = New System.Windows.Forms.Button
        Me.CmdFilePath = New System.Windows.Forms.Button
        Me.Frame2 = New System.Windows.Forms.GroupBox
        Me.Text4 = New System.Windows.Forms.TextBox
        Me.txtQName = New System.Windows.Forms.TextBox
        Me.Text2 = New System.Windows.Forms.TextBox
        Me.txtQType = New System.Windows.Forms.TextBox
        Me.cmdClip = New System.Windows.Forms.Button
        Me.cmdexit = New System.Windows.Forms.Button
        Me.txtQuery = New System.Windows.Forms.TextBox
        Me.Frame1 = New System.Windows.Forms.GroupBox
        Me.TxtFolder = New System.Windows.Forms.TextBox
        Me.lblRPName = New System.Windows.Forms.TextBox
        Me.FldReports = New System.Windows.Forms.FolderBrowserDialog
        Me.Frame2.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.SuspendLayout()
        '
        'CmdRptDesign
        '
        Me.CmdRptDesign.BackColor = System.Drawing.SystemColors.Control
        Me.CmdRptDesign.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdRptDesign.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CmdRptDesign.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdRptDesign.Image = CType(resources.GetObject("CmdRptDesign.Image"), System.Drawing.Image)
        Me.CmdRptDesign.Location = New System.Drawing.Point(591, 20)
        Me.CmdRptDesign.Name = "CmdRptDesign"
        Me.CmdRptDesign.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CmdRptDesign.Size = New System.Drawing.Size(40, 25)
        Me.CmdRptDesign.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.CmdRptDesign, "طراحی فایل گزارش")
        Me.CmdRptDesign.UseVisualStyleBackColor = False
        '
        'CmdSetPath
        '
        Me.CmdSetPath.BackColor = System.Drawing.SystemColors.Control
        Me.CmdSetPath.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdSetPath.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CmdSetPath.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdSetPath.Image = CType(resources.GetObject("CmdSetPath.Image"), System.Drawing.Image)
        Me.CmdSetPath.Location = New System.Drawing.Point(436, 264)
        Me.CmdSetPath.Name = "CmdSetPath"
        Me.CmdSetPath.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CmdSetPath.Size = New System.Drawing.Size(150, 25)
        Me.CmdSetPath.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.CmdSetPath, "تعیین مسیر در صورت نیاز مسیر روبرو را تغییر داده و سپس ثبت نمایید ")
        Me.CmdSetPath.UseVisualStyleBackColor = False
        Me.CmdSetPath.Visible = False
        '
        'CmdFilePath
        '
        Me.CmdFilePath.BackColor = System.Drawing.SystemColors.Control
        Me.CmdFilePath.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdFilePath.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CmdFilePath.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdFilePath.Location = New System.Drawing.Point(8, 23)
        Me.CmdFilePath.Name = "CmdFilePath"
        Me.CmdFilePath.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CmdFilePath.Size = New System.Drawing.Size(29, 22)
        Me.CmdFilePath.TabIndex = 8
        Me.CmdFilePath.Text = "..."
        Me.ToolTip1.SetToolTip(Me.CmdFilePath, "طراحی فایل گزارش")
        Me.CmdFilePath.UseVisualStyleBackColor = False
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.Text4)
        Me.Frame2.Controls.Add(Me.txtQName)
        Me.Frame2.Controls.Add(Me.Text2)
        Me.Frame2.Controls.Add(Me.txtQType)
        Me.Frame2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Frame2.Location = New System.Drawing.Point(2, 0)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Frame2.Size = New System.Drawing.Size(637, 41)
        Me.Frame2.TabIndex = 5
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "  منظره :  "
        '
        'Text4
        '
        Me.Text4.AcceptsReturn = True
        Me.Text4.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.Text4.BackColor = System.Drawing.SystemColors.Control
        Me.Text4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Text4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Text4.Location = New System.Drawing.Point(590, 15)
        Me.Text4.MaxLength = 0
        Me.Text4.Name = "Text4"
        Me.Text4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text4.Size = New System.Drawing.Size(29, 14)
        Me.Text4.TabIndex = 9
        Me.Text4.TabStop = False
        Me.Text4.Text = ": نام "
        '
        'txtQName
        '
        Me.txtQName.AcceptsReturn = True
        Me.txtQName.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.txtQName.BackColor = System.Drawing.SystemColors.Control
        Me.txtQName.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtQName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtQName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtQName.Location = New System.Drawing.Point(397, 15)
        Me.txtQName.MaxLength = 0
        Me.txtQName.Name = "txtQName"
        Me.txtQName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtQName.Size = New System.Drawing.Size(187, 14)
        Me.txtQName.TabIndex = 8
        Me.txtQName.TabStop = False
        Me.txtQName.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Text2
        '
        Me.Text2.AcceptsReturn = True
        Me.Text2.BackColor = System.Drawing.SystemColors.Control
        Me.Text2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Text2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Text2.Location = New System.Drawing.Point(112, 14)
        Me.Text2.MaxLength = 0
        Me.Text2.Name = "Text2"
        Me.Text2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text2.Size = New System.Drawing.Size(29, 14)
        Me.Text2.TabIndex = 7
        Me.Text2.TabStop = False
        Me.Text2.Text = ": نوع"
        Me.Text2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtQType
        '
        Me.txtQType.AcceptsReturn = True
        Me.txtQType.BackColor = System.Drawing.SystemColors.Control
        Me.txtQType.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtQType.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtQType.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtQType.Location = New System.Drawing.Point(24, 14)
        Me.txtQType.MaxLength = 0
        Me.txtQType.Name = "txtQType"
        Me.txtQType.ReadOnly = True
        Me.txtQType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtQType.Size = New System.Drawing.Size(88, 14)
        Me.txtQType.TabIndex = 6
        Me.txtQType.TabStop = False
        Me.txtQType.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmdClip
        '
        Me.cmdClip.BackColor = System.Drawing.SystemColors.Control
        Me.cmdClip.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdClip.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdClip.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdClip.Image = CType(resources.GetObject("cmdClip.Image"), System.Drawing.Image)
        Me.cmdClip.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdClip.Location = New System.Drawing.Point(72, 263)
        Me.cmdClip.Name = "cmdClip"
        Me.cmdClip.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmdClip.Size = New System.Drawing.Size(123, 26)
        Me.cmdClip.TabIndex = 2
        Me.cmdClip.Text = "كپي به ClipBoard"
        Me.cmdClip.UseVisualStyleBackColor = False
        '
        'cmdexit
        '
        Me.cmdexit.BackColor = System.Drawing.SystemColors.Control
        Me.cmdexit.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdexit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdexit.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdexit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdexit.Image = CType(resources.GetObject("cmdexit.Image"), System.Drawing.Image)
        Me.cmdexit.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdexit.Location = New System.Drawing.Point(9, 263)
        Me.cmdexit.Name = "cmdexit"
        Me.cmdexit.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmdexit.Size = New System.Drawing.Size(57, 25)
        Me.cmdexit.TabIndex = 1
        Me.cmdexit.Text = "خروج"
        Me.cmdexit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdexit.UseVisualStyleBackColor = False
        '
        'txtQuery
        '
        Me.txtQuery.AcceptsReturn = True
        Me.txtQuery.BackColor = System.Drawing.SystemColors.Window
        Me.txtQuery.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtQuery.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtQuery.Location = New System.Drawing.Point(1, 41)
        Me.txtQuery.MaxLength = 0
        Me.txtQuery.Multiline = True
        Me.txtQuery.Name = "txtQuery"
        Me.txtQuery.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtQuery.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtQuery.Size = New System.Drawing.Size(638, 128)
        Me.txtQuery.TabIndex = 0
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.TxtFolder)
        Me.Frame1.Controls.Add(Me.CmdFilePath)
        Me.Frame1.Controls.Add(Me.CmdRptDesign)
        Me.Frame1.Controls.Add(Me.lblRPName)
        Me.Frame1.ForeColor = System.Drawing.Color.Blue
        Me.Frame1.Location = New System.Drawing.Point(1, 168)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Frame1.Size = New System.Drawing.Size(638, 87)
        Me.Frame1.TabIndex = 3
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "  نام فايل گزارش :   "
        '
        'TxtFolder
        '
        Me.TxtFolder.AcceptsReturn = True
        Me.TxtFolder.BackColor = System.Drawing.SystemColors.Control
        Me.TxtFolder.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtFolder.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtFolder.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtFolder.Location = New System.Drawing.Point(43, 51)
        Me.TxtFolder.MaxLength = 0
        Me.TxtFolder.Multiline = True
        Me.TxtFolder.Name = "TxtFolder"
        Me.TxtFolder.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtFolder.Size = New System.Drawing.Size(532, 22)
        Me.TxtFolder.TabIndex = 9
        '
        'lblRPName
        '
        Me.lblRPName.AcceptsReturn = True
        Me.lblRPName.BackColor = System.Drawing.SystemColors.Control
        Me.lblRPName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRPName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.lblRPName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblRPName.Location = New System.Drawing.Point(43, 23)
        Me.lblRPName.MaxLength = 0
        Me.lblRPName.Multiline = True
        Me.lblRPName.Name = "lblRPName"
        Me.lblRPName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRPName.Size = New System.Drawing.Size(532, 22)
        Me.lblRPName.TabIndex = 4
        '
        'FldReports
        '
        '
        'frmQuery
        '
        Me.AcceptButton = Me.cmdClip
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdexit
        Me.ClientSize = New System.Drawing.Size(651, 299)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.cmdClip)
        Me.Controls.Add(Me.CmdSetPath)
        Me.Controls.Add(Me.cmdexit)
        Me.Controls.Add(Me.txtQuery)
        Me.Controls.Add(Me.Frame1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmQuery"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "نمايش پرس و جو"
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents CmdRptDesign As System.Windows.Forms.Button
    Public WithEvents CmdSetPath As System.Windows.Forms.Button
    Public WithEvents CmdFilePath As System.Windows.Forms.Button
    Public WithEvents TxtFolder As System.Windows.Forms.TextBox
    Friend WithEvents FldReports As System.Windows.Forms.FolderBrowserDialog
#End Region 
End Class
