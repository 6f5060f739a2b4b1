' Login dialog of the start: user name and password.
Friend Class frmLogin
    Inherits Form

    ''' <summary>
    ''' These boxes are Friend so that Program.Main can read their text after ShowDialog returns.
    ''' </summary>
    Friend txtUser As New TextBox With {.Location = New Point(20, 20), .Size = New Size(160, 24)}
    Friend txtPass As New TextBox With {.Location = New Point(20, 55), .Size = New Size(160, 24), .PasswordChar = "*"c}

    Public Sub New()
        ' Setting DialogResult on the buttons closes the dialog with that result without a click
        ' handler; Program.Main only goes on when the result is OK.
        Dim cmdOk As New Button With {.Text = "ورود", .Location = New Point(150, 95), .Size = New Size(90, 28), .DialogResult = DialogResult.OK}
        Dim cmdCancel As New Button With {.Text = "انصراف", .Location = New Point(50, 95), .Size = New Size(90, 28), .DialogResult = DialogResult.Cancel}
        Controls.Add(New Label With {.Text = "نام كاربر:", .Location = New Point(190, 23), .AutoSize = True})
        Controls.Add(New Label With {.Text = "كلمه عبور:", .Location = New Point(190, 58), .AutoSize = True})
        Controls.AddRange(New Control() {txtUser, txtPass, cmdOk, cmdCancel})
        ' These let Enter act as OK and Esc act as Cancel.
        AcceptButton = cmdOk
        CancelButton = cmdCancel
        Text = "ورود به سيستم"
        ClientSize = New Size(290, 140)
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterScreen
        MaximizeBox = False
        MinimizeBox = False
    End Sub

    Protected Overrides Sub OnShown(e As EventArgs)
        MyBase.OnShown(e)
        ' Program.Main shows the same instance again after a failed connection, so the password is
        ' cleared while the user name is kept, and focus goes to the password box.
        txtPass.Text = ""
        If txtUser.Text = "" Then txtUser.Focus() Else txtPass.Focus()
    End Sub
End Class
