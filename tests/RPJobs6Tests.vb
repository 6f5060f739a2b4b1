Imports JMPUB
Imports Xunit

' 007_RP's cash receipt ("دريافت نقدي") on a source of sale invoices.
Public Class RPJobs6Tests
    ' Source 9601 on sale invoices (type 12), its payer the invoice's customer, saved on "معرفي منابع" once.
    Private Shared Sub Source()
        Ui.Run(AddressOf TestDb.LoggedIn)
        If CInt(TestDb.Scalar("Select Count(*) From RecPayType Where RPID = 9601")) > 0 Then Return
        RPJobsTests.FromRibbon("معرفي منابع", 0, Sub(G)
            Dim S = CType(G, RP.frmSUse)
            If S.cmdIns.Text = "اضافه" Then S.cmdIns.PerformClick()
            S.RPID.Text = "9601"
            S.RPDsc.Text = "وصول فاكتور فروش"
            Assert.Empty(RPJobsTests.Accounted(S, "فروش كالا"))
            S.cmbBaseType.SelectedIndex = 2
            S.dtcBaseTypeNo.SelectedIndex = Enumerable.Range(0, S.dtcBaseTypeNo.Items.Count).Single(Function(I) CInt(CType(S.dtcBaseTypeNo.Items(I), DataRowView)("TypeNo")) = 12)
            S.chkDetail1.Checked = True
            Assert.Empty(RPJobsTests.Shown(Sub() S.cmdSave.PerformClick()))
        End Sub)
    End Sub

    ' A source on sale invoices (type 12) saved on "معرفي منابع" shows the invoice type's text over the invoice number and the credit days.
    <Fact>
    Public Sub CashReceiptOnASourceOfSaleInvoicesShowsTheInvoiceTypeOverItsNumber()
        Source()
        ' Recalled by its code in add mode and saved again: it keeps its invoice type.
        RPJobsTests.FromRibbon("معرفي منابع", 0, Sub(G)
            Dim S = CType(G, RP.frmSUse)
            If S.cmdIns.Text = "اضافه" Then S.cmdIns.PerformClick()
            S.RPID.Text = "9601"
            Assert.Empty(RPJobsTests.Shown(Sub() Members.Invoke(S, "RPID_KeyDown", S.RPID, New KeyEventArgs(Keys.Return))))
            Members.Invoke(S.RPDsc, "OnKeyPress", New KeyPressEventArgs("ي"c))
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

    ' A cash receipt of Price under source 9601 on sale invoice No of 1405 on "دريافت نقدي" (or a cheque on "دريافت", its boxes filled by Cheque): the
    ' customer and the amount that the invoice's number gives, then what the screen said; saved where Save.
    Friend Shared Function Received(ByVal No As Integer, ByVal Price As Decimal, ByVal Save As Boolean, Optional ByVal Cheque As Action(Of RP.frmRecPay_new) = Nothing) As String()
        Source()
        Dim Seen As String() = Nothing
        RPJobsTests.FromRibbon(If(Cheque Is Nothing, "دريافت نقدي", "دريافت"), 0, Sub(G)
            Dim F = CType(G, RP.frmRecPay_new)
            If Cheque IsNot Nothing Then Cheque(F)
            F.ntxtPrice.Value = Price
            Members.Invoke(F, "ntxtPrice_Leave", F.ntxtPrice, EventArgs.Empty)
            F.Branch.SelectedIndex = 0
            F.txtRPID.Text = "9601"
            Members.Invoke(F, "txtRPID_Validating", F.txtRPID, New System.ComponentModel.CancelEventArgs())
            F.txtBaseYear.Text = "1405" : F.txtBaseNo.Text = CStr(No)
            Dim Said = RPJobsTests.Shown(Sub() Members.Invoke(F, "txtBaseNo_Leave", F.txtBaseNo, EventArgs.Empty))
            Seen = {F.DetailCode1.Text, CStr(F.RowPrice.Value)}.Concat(Said).ToArray
            If Said.Count = 0 And Save Then Seen = Seen.Concat(RPJobsTests.Shown(Sub() F.cmdRowSave.PerformClick())).Concat(RPJobsTests.Shown(Sub() F.cmdSave.PerformClick())).ToArray
            F.txtRPID.Text = "" ' closing the screen checks the source again
        End Sub)
        Return Seen
    End Function

    ' 9401's invoice of 7000 (its order invoiced on مديريت فروش): a cash receipt of 3000 takes the invoice's customer and 3000 from its number and
    ' is saved on it; the next receipt, of 10000, is offered the 4000 that remains.
    <Fact>
    Public Sub CashReceiptOnASaleInvoiceLeavesTheRemainderForTheNext()
        Dim No = ZenriRiaJobs5Tests.Sold()
        Assert.Equal({"9401", "3000", ".ثبت انجام شد"}, Received(No, 3000, True))
        Assert.Equal({"9401", "4000"}, Received(No, 10000, False))
        Assert.Equal({"5 12 1405 " & No & " 3000"}, ZenriRiaJobsTests.Rows("Select BaseType, BaseTypeNo, BaseYear, BaseNo, RowPrice From RecPayItem Where RPID = 9601"))
    End Sub
End Class
