' Credit details of a shareholder company, opened by frmCompanyPersonIdent, which saves StrDate as CreditDate.
Friend Class frmCreditCompany
    Inherits DevExpress.XtraEditors.XtraForm

    Public Dsc3 As New TextBox With {.Location = New Point(20, 20), .Size = New Size(220, 20)}
    Public Dsc4 As New TextBox With {.Location = New Point(20, 50), .Size = New Size(220, 20)}
    Public StrDate As New MaskedTextBox With {.Location = New Point(140, 80), .Size = New Size(100, 20), .Mask = "####/##/##"}
    Private WithEvents cmdOK As New Button With {.Text = "تاييد", .Location = New Point(20, 115)}

    Public Sub New()
        Text = "اعتبار"
        RightToLeft = RightToLeft.Yes
        ClientSize = New Size(360, 150)
        StartPosition = FormStartPosition.CenterParent
        Controls.AddRange(New Control() {Dsc3, Dsc4, StrDate, cmdOK, _
            New Label With {.Text = "شرح اعتبار", .Location = New Point(250, 23), .AutoSize = True}, _
            New Label With {.Text = "توضيحات", .Location = New Point(250, 53), .AutoSize = True}, _
            New Label With {.Text = "تاريخ اعتبار", .Location = New Point(250, 83), .AutoSize = True}})
    End Sub

    Private Sub cmdOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdOK.Click
        Hide()
    End Sub
End Class
