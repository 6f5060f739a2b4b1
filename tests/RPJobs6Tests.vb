Imports JMPUB
Imports Xunit

' 007_RP's cash receipt ("دريافت نقدي") on a source of sale invoices.
Public Class RPJobs6Tests
    ' A source on sale invoices (type 12) saved on "معرفي منابع" shows the invoice type's text over the invoice number and the credit days.
    <Fact>
    Public Sub CashReceiptOnASourceOfSaleInvoicesShowsTheInvoiceTypeOverItsNumber()
        Ui.Run(AddressOf TestDb.LoggedIn)
        RPJobsTests.FromRibbon("معرفي منابع", 0, Sub(G)
            Dim S = CType(G, RP.frmSUse)
            If S.cmdIns.Text = "اضافه" Then S.cmdIns.PerformClick()
            S.RPID.Text = "9601"
            S.RPDsc.Text = "وصول فاكتور فروش"
            Assert.Empty(Dialogs.Answering(Of InvAcc.frmDescSearch)(Sub() S.cmdHelp.PerformClick(),
                Sub(D)
                    D.Description.Text = "فروش كالا"
                    D.Command1.PerformClick()
                    D.cmdOk.PerformClick()
                End Sub))
            S.cmbBaseType.SelectedIndex = 2
            S.dtcBaseTypeNo.SelectedIndex = Enumerable.Range(0, S.dtcBaseTypeNo.Items.Count).Single(Function(I) CInt(CType(S.dtcBaseTypeNo.Items(I), DataRowView)("TypeNo")) = 12)
            S.chkDetail1.Checked = True
            Assert.Empty(RPJobsTests.Shown(Sub() S.cmdSave.PerformClick()))
        End Sub)
        Assert.Equal("5 12 1", String.Join(" ", SQLLib.SelectX("Select BaseType, BaseTypeNo, BaseDetailNo From RecPayType Where RPID = 9601").Rows(0).ItemArray))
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
