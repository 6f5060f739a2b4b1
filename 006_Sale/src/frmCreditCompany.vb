' Credit dialog of a customer, opened by frmCompanyLimit (and 012 frmCompanyPersonIdent): credit amount (Dsc3), credit days (Dsc4) and credit date (StrDate).
Public Class frmCreditCompany
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Dsc3 takes up to 13 digits. ExcludePromptAndLiterals makes Text return only the typed
    ''' digits, so code reading Text gets no prompt characters.
    ''' </summary>
    Public WithEvents Dsc3 As New MaskedTextBox With {.Mask = "#############", .TextMaskFormat = MaskFormat.ExcludePromptAndLiterals, .Location = New Point(90, 15), .Size = New Size(110, 20)}
    ''' <summary>
    ''' Dsc4 uses the same text format as Dsc3 but allows only six digits.
    ''' </summary>
    Public WithEvents Dsc4 As New MaskedTextBox With {.Mask = "######", .TextMaskFormat = MaskFormat.ExcludePromptAndLiterals, .Location = New Point(90, 45), .Size = New Size(60, 20)}
    ''' <summary>
    ''' TextMaskFormat is left at its default here, so StrDate's Text keeps the slashes.
    ''' AllowPromptAsInput False stops the prompt character from being typed as data.
    ''' </summary>
    Public WithEvents StrDate As New MaskedTextBox With {.Mask = "####/##/##", .AllowPromptAsInput = False, .Location = New Point(90, 75), .Size = New Size(80, 20)}
    ''' <summary>
    ''' DialogResult on each button closes a dialog opened with ShowDialog and returns that result,
    ''' without any click handler.
    ''' </summary>
    Private WithEvents cmdOk As New Button With {.Text = "تاييد", .Location = New Point(20, 110), .DialogResult = DialogResult.OK}
    Private WithEvents cmdCancel As New Button With {.Text = "انصراف", .Location = New Point(110, 110), .DialogResult = DialogResult.Cancel}

    Public Sub New()
        Text = "اعتبار"
        RightToLeft = RightToLeft.Yes
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterParent
        ClientSize = New Size(300, 150)
        ' Enter presses cmdOk and Esc presses cmdCancel.
        AcceptButton = cmdOk
        CancelButton = cmdCancel
        ' The labels sit at x=210, to the right of their boxes. RightToLeftLayout is not set, so
        ' these positions are used as written and not mirrored.
        Controls.AddRange(New Control() {Dsc3, Dsc4, StrDate, cmdOk, cmdCancel, _
            New Label With {.Text = "اعتبار (ريال):", .Location = New Point(210, 18), .AutoSize = True}, _
            New Label With {.Text = "مدت (روز):", .Location = New Point(210, 48), .AutoSize = True}, _
            New Label With {.Text = "تاريخ:", .Location = New Point(210, 78), .AutoSize = True}})
    End Sub
End Class
