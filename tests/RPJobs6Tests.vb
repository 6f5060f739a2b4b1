Imports JMPUB
Imports Xunit

' 007_RP's cash receipt ("دريافت نقدي") on a source of sale invoices.
Public Class RPJobs6Tests
    ' A source on sale invoices (type 12, as "معرفي منابع" saves it) shows the invoice type's text over the invoice number and the credit days.
    <Fact>
    Public Sub CashReceiptOnASourceOfSaleInvoicesShowsTheInvoiceTypeOverItsNumber()
        Ui.Run(Sub()
                   TestDb.LoggedIn()
                   SQLLib.ExecuteX("Delete From RecPayType Where RPID = 9601 Insert Into RecPayType (RPID, RPCode, RPDsc, AstCode, BaseType, BaseTypeNo, BaseDetailNo) Values (9601, 1, N'وصول فاكتور فروش', 11301, 5, 12, 1)")
               End Sub)
        RPJobsTests.FromRibbon("دريافت نقدي", 0, Sub(G)
            Dim F = CType(G, RP.frmRecPay_new)
            F.txtRPID.Text = "9601"
            Dim Boxes = RPJobsTests.Shown(Sub() Members.Invoke(F, "txtRPID_Validating", F.txtRPID, New System.ComponentModel.CancelEventArgs()))
            Dim Seen = {F.lblBaseTitle.Text, CStr(F.txtBaseNo.Visible), CStr(F.CreditDays.Visible)}
            F.txtRPID.Text = "" ' closing the screen checks the source again
            Assert.Empty(Boxes)
            Assert.Equal({"فاكتور فروش", "True", "True"}, Seen)
        End Sub)
    End Sub
End Class
