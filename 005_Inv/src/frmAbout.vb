' About box of the sales-manager shell (frmSaleMan): the program's name, version and copyright.
Friend Class frmAbout
    Inherits System.Windows.Forms.Form
    Private WithEvents cmdOk As New Button With {.Text = "تاييد", .Dock = DockStyle.Bottom, .DialogResult = DialogResult.OK}

    Public Sub New()
        Dim A As System.Reflection.Assembly = System.Reflection.Assembly.GetEntryAssembly
        If A Is Nothing Then A = System.Reflection.Assembly.GetExecutingAssembly
        Text = "درباره برنامه"
        RightToLeft = RightToLeft.Yes
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterScreen
        MaximizeBox = False : MinimizeBox = False
        ClientSize = New Size(320, 140)
        ' Enter presses cmdOk, and because the button carries DialogResult.OK, a form opened with
        ' ShowDialog closes with that result.
        AcceptButton = cmdOk
        Controls.Add(New Label With {.Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleCenter,
            .Text = A.GetName.Name & vbCrLf & "نسخه " & A.GetName.Version.ToString & vbCrLf & FileVersionInfo.GetVersionInfo(A.Location).LegalCopyright})
        Controls.Add(cmdOk)
    End Sub

    ''' <summary>
    ''' Close is still needed when the form is opened with Show, where the button's DialogResult
    ''' alone does not close it.
    ''' </summary>
    Private Sub cmdOk_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdOk.Click
        Close()
    End Sub
End Class
