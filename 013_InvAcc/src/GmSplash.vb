' Splash window whose progress bar DevTools.MakeConnection advances while connecting (used as the default instance GmSplash).
Public Class GmSplash
    Inherits System.Windows.Forms.Form

    Friend WithEvents ProgressBar1 As New System.Windows.Forms.ProgressBar With {.Dock = DockStyle.Bottom}

    Public Sub New()
        Controls.Add(ProgressBar1)
        Controls.Add(New Label With {.Text = "سيستم جامع", .Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleCenter, .Font = New Font("Tahoma", 16)})
        Name = "GmSplash"
        FormBorderStyle = FormBorderStyle.None
        StartPosition = FormStartPosition.CenterScreen
        ClientSize = New Size(360, 140)
        ShowInTaskbar = False
    End Sub
End Class
