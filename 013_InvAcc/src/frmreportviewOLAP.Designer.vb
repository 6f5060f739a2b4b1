<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmreportviewOLAP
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
    Public WithEvents txtQuery As System.Windows.Forms.TextBox
    Public WithEvents txtMessageShow As System.Windows.Forms.TextBox
    Public ToolTip1 As System.Windows.Forms.ToolTip

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.printingSystem1 = New DevExpress.XtraPrinting.PrintingSystem(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtQuery = New System.Windows.Forms.TextBox()
        Me.txtMessageShow = New System.Windows.Forms.TextBox()
        Me.ViewreportTitle = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.DefaultLookAndFeel1 = New DevExpress.LookAndFeel.DefaultLookAndFeel(Me.components)
        Me.viewGrid = New C1.Win.Olap.C1OlapPage()
        CType(Me.printingSystem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.viewGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtQuery
        '
        Me.txtQuery.AcceptsReturn = True
        Me.txtQuery.BackColor = System.Drawing.SystemColors.Window
        Me.txtQuery.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtQuery.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtQuery.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtQuery.HideSelection = False
        Me.txtQuery.Location = New System.Drawing.Point(160, 56)
        Me.txtQuery.MaxLength = 0
        Me.txtQuery.Multiline = True
        Me.txtQuery.Name = "txtQuery"
        Me.txtQuery.ReadOnly = True
        Me.txtQuery.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtQuery.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtQuery.Size = New System.Drawing.Size(633, 35)
        Me.txtQuery.TabIndex = 5
        '
        'txtMessageShow
        '
        Me.txtMessageShow.AcceptsReturn = True
        Me.txtMessageShow.BackColor = System.Drawing.Color.White
        Me.txtMessageShow.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtMessageShow.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtMessageShow.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtMessageShow.ForeColor = System.Drawing.Color.RoyalBlue
        Me.txtMessageShow.Location = New System.Drawing.Point(185, 56)
        Me.txtMessageShow.MaxLength = 0
        Me.txtMessageShow.Name = "txtMessageShow"
        Me.txtMessageShow.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtMessageShow.Size = New System.Drawing.Size(169, 14)
        Me.txtMessageShow.TabIndex = 6
        Me.txtMessageShow.Text = "در حال بازيابي اطلاعات ......"
        Me.txtMessageShow.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtMessageShow.Visible = False
        '
        'ViewreportTitle
        '
        Me.ViewreportTitle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ViewreportTitle.Location = New System.Drawing.Point(85, 12)
        Me.ViewreportTitle.Name = "ViewreportTitle"
        Me.ViewreportTitle.Size = New System.Drawing.Size(741, 21)
        Me.ViewreportTitle.TabIndex = 6
        Me.ViewreportTitle.Visible = False
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(-6, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label1.Size = New System.Drawing.Size(85, 13)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "عنوان گزارش : "
        Me.Label1.Visible = False
        '
        'viewGrid
        '
        Me.viewGrid.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.viewGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.viewGrid.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.viewGrid.Location = New System.Drawing.Point(0, 0)
        Me.viewGrid.Margin = New System.Windows.Forms.Padding(2)
        Me.viewGrid.Name = "viewGrid"
        Me.viewGrid.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.viewGrid.Size = New System.Drawing.Size(838, 396)
        Me.viewGrid.TabIndex = 8
        Me.viewGrid.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2010Silver
        '
        'frmreportviewOLAP
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(838, 396)
        Me.Controls.Add(Me.viewGrid)
        Me.Controls.Add(Me.txtQuery)
        Me.Controls.Add(Me.txtMessageShow)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ViewreportTitle)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(193, 218)
        Me.Name = "frmreportviewOLAP"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RightToLeftLayout = True
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "آنالیز OLAP"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.printingSystem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.viewGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ViewreportTitle As System.Windows.Forms.TextBox
    Friend WithEvents DefaultLookAndFeel1 As DevExpress.LookAndFeel.DefaultLookAndFeel
    Friend WithEvents printingSystem1 As DevExpress.XtraPrinting.PrintingSystem
    Friend WithEvents viewGrid As C1.Win.Olap.C1OlapPage
End Class
