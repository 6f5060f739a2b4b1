' Drives the RP cheque forms on the UI through Ui.Run after TestDb.LoggedIn and checks three
' results: the button array reaches Command1_Click with distinct indexes, the cheque print preview
' fills its labels with the amount, date and payee, and the settings dialog's slash box changes
' the payee line. Values are gathered into locals captured by the lambdas, so several assertions
' run after Ui.Run has returned.
Imports Xunit

' 007_RP: the cheque-series drop-down joins its VB6 button array (_Command1_0.._4) to Command1_Click by index.
Public Class RPTests
    <Fact>
    Public Sub ButtonArrayReachesCommand1ClickWithTheButtonsIndex()
        Ui.Run(Sub()
                   TestDb.LoggedIn()
                   Dim F As New RP.frmCheqDef
                   Dialogs.Answering(Sub() F.Show())
                   ' Clicking index 1 must leave the form open and only index 0 closes it, which
                   ' shows that each button passes its own index to the shared handler.
                   Dialogs.Answering(Sub() F._Command1_1.PerformClick())
                   Assert.False(F.IsDisposed)
                   Dialogs.Answering(Sub() F._Command1_0.PerformClick())
                   Assert.True(F.IsDisposed)
               End Sub)
    End Sub
    ' The payment screen's cheque print (toolbar "چاپ چک") previews the cheque leaf: amount and date in words, and the payee line (by default the voucher's description).
    <Fact>
    Public Sub ChequePrintPreviewsTheAmountAndDateInWordsAndThePayee()
        ' Filled inside the UI lambda and read after Ui.Run returns, so the label checks at the
        ' end run outside the UI code.
        Dim Texts As New Dictionary(Of String, String)
        Ui.Run(Sub()
                   TestDb.LoggedIn()
                   ' accessOpCode is set in the initializer, so it is already in place when
                   ' outcall runs on the next line.
                   Dim F As New RP.frmRecPay_new With {.accessOpCode = 2}
                   Dialogs.Answering(Sub() F.outcall(2, 1))
                   F.StrCheqDate.Text = "1405/10/15"
                   F.ntxtPrice.Value = 12500000
                   F.CheqNo.Text = "778899"
                   F.Description.Text = "در وجه شرکت پارس فولاد"
                   Dim Boxes = Dialogs.Answering(Of RP.FrmCheqPrint)(Sub() F.TlbChapCheq.PerformClick(),
                       Sub(P)
                           P.button1.PerformClick()
                           ' The preview is found by its caption among all open forms; Single
                           ' fails if no window or more than one carries that caption.
                           Dim V = Application.OpenForms.Cast(Of Form).Single(Function(X) X.Text = "cheque.mrt")
                           ' Only labels one level inside the preview's direct child controls are
                           ' read, keyed by name, so a later label with the same name overwrites
                           ' an earlier one.
                           For Each L As Label In V.Controls.Cast(Of Control).SelectMany(Function(C) C.Controls.OfType(Of Label))
                               Texts(L.Name) = L.Text
                           Next
                           V.Close()
                           P.Close()
                       End Sub)
                   F.Close()
                   ' The collection returned for the toolbar click must be empty for the test to
                   ' pass.
                   Assert.Empty(Boxes)
               End Sub)
        Assert.Equal("  دوازده ميليون و پانصد  هزار ریال", Texts("t25"))
        Assert.Equal("  پانزده دی ماه   يك هزار و چهارصد‌ و پنج", Texts("t24"))
        Assert.Equal("در وجه شرکت پارس فولاد", Texts("t26"))
        Assert.Equal("#", Texts("t1"))
        ' The year is split over four labels; read in the order t23, t22, t21, t20, they give 1405
        ' from the date 1405/10/15 set above.
        Assert.Equal("1405", Texts("t23") & Texts("t22") & Texts("t21") & Texts("t20"))
    End Sub
    ' With the settings' slash box ticked, the cheque opens with its payee line between slashes (the first setting is put back after).
    <Fact>
    Public Sub ChequePrintWrapsThePayeeInSlashesWhenTheSettingSaysSo()
        ' Payees gets one entry per opening of the print dialog, and First keeps the slash box's
        ' state from before the test changed it.
        Dim Payees As New List(Of String), First As Boolean
        Ui.Run(Sub()
                   TestDb.LoggedIn()
                   Dim F As New RP.frmRecPay_new With {.accessOpCode = 2}
                   Dialogs.Answering(Sub() F.outcall(2, 1))
                   F.StrCheqDate.Text = "1405/10/15"
                   F.ntxtPrice.Value = 1000
                   F.Description.Text = "در وجه شرکت پارس فولاد"
                   ' On the first opening the payee is recorded under the original setting and the
                   ' box is ticked; on the second the payee is recorded with the new setting and
                   ' First is written back.
                   For Each Opening In {1, 2}
                       Dialogs.Answering(Of Form)(Sub() F.TlbChapCheq.PerformClick(),
                           Sub(D)
                               If TypeOf D Is RP.FrmCheqPrint Then
                                   Dim P = CType(D, RP.FrmCheqPrint)
                                   ' The payee is read when the dialog is first handed over,
                                   ' before the settings are opened, so Payees(1) reflects the box
                                   ' as saved during the first opening.
                                   Payees.Add(CType(Members.Field(P, "LBL_Vajh"), Label).Text)
                                   ' BeginInvoke queues the settings click and the close onto the
                                   ' form's message loop, so they run after this callback has
                                   ' returned.
                                   P.BeginInvoke(Sub()
                                                     Members.Invoke(P.PIC_Settings, "OnClick", EventArgs.Empty)
                                                     P.Close()
                                                 End Sub)
                               ElseIf TypeOf D Is RP.frmCheqSetting Then
                                   Dim Slash = CType(Members.Field(D, "CH_Support"), CheckBox)
                                   ' In this single-line If, both statements after Then run on the
                                   ' first opening; the Else branch restores the saved state on
                                   ' the second.
                                   If Opening = 1 Then First = Slash.Checked : Slash.Checked = True Else Slash.Checked = First
                                   D.BeginInvoke(Sub() CType(Members.Field(D, "BTN_Save"), Button).PerformClick())
                               End If
                           End Sub)
                   Next
                   F.Close()
               End Sub)
        ' Only the second entry is checked; the first holds the payee under whatever the setting
        ' was before the test.
        Assert.Equal("//در وجه شرکت پارس فولاد//", Payees(1))
    End Sub
End Class
