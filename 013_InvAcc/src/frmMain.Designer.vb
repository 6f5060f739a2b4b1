<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.C1Ribbon1 = New C1.Win.C1Ribbon.C1Ribbon()
        Me.stbMain = New C1.Win.C1Ribbon.C1StatusBar()
        Me.Report1 = New AxCrystal.AxCrystalReport()
        Me.SuspendLayout()
        '
        'C1Ribbon1
        '
        Me.C1Ribbon1.Name = "C1Ribbon1"
        '
        'stbMain
        '
        Me.stbMain.Name = "stbMain"
        Me.stbMain.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        '
        'Report1
        '
        Me.Report1.Location = New System.Drawing.Point(0, 0)
        Me.Report1.Name = "Report1"
        Me.Report1.Size = New System.Drawing.Size(28, 28)
        Me.Report1.Visible = False
        '
        'frmMain
        '
        Me.ClientSize = New System.Drawing.Size(1024, 700)
        Me.Controls.Add(Me.Report1)
        Me.Controls.Add(Me.stbMain)
        Me.Controls.Add(Me.C1Ribbon1)
        Me.IsMdiContainer = True
        Me.Name = "frmMain"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Text = "سيستم جامع"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Public WithEvents C1Ribbon1 As C1.Win.C1Ribbon.C1Ribbon
    Public WithEvents stbMain As C1.Win.C1Ribbon.C1StatusBar
    Public Report1 As AxCrystal.AxCrystalReport
End Class
