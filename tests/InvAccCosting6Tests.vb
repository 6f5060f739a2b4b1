Imports JMPUB
Imports InvAcc
Imports Xunit

' Costing of inventory accounting (013_InvAcc) from frmMain's ribbon: pricing taken back (product pricing runs with their vouchers, the end-of-period reversal).
Public Class InvAccCosting6Tests
    ' Product category 31's two pricing runs (1405/09/05 and 09/20; a run of category 1 is not listed): the last priced the delivery of
    ' 09/11, whose voucher holds it (delete refused); the voucher is deleted on the documents screen that the run opens, then the run
    ' goes and the delivery is unpriced again.
    <Fact>
    Public Sub ProductPricingRunIsTakenBackAfterItsVouchers()
        Ui.Run(Sub()
                   InvAccCostingTests.Seed(31, 97601)
                   SQLLib.ExecuteX("Delete From INA_CalculateHistory" &
                                   " Insert Into INA_CalculateHistory (CalculateDate, CalculateNumber, strCalculateDate, UserCode, SysCode, CatCode, FinancYear) Values (" & DateConvert.DtoN("1405/09/05") & ", 1, N'1405/09/05', 1, 3, 31, 1405)" &
                                   " Insert Into INA_CalculateHistory (CalculateDate, CalculateNumber, strCalculateDate, UserCode, SysCode, CatCode, FinancYear) Values (" & DateConvert.DtoN("1405/09/20") & ", 2, N'1405/09/20', 1, 3, 31, 1405)" &
                                   " Insert Into INA_CalculateHistory (CalculateDate, CalculateNumber, strCalculateDate, UserCode, SysCode, CatCode, FinancYear) Values (" & DateConvert.DtoN("1405/09/20") & ", 1, N'1405/09/20', 1, 3, 1, 1405)" &
                                   " Declare @I int Select @I = idRD From GoodRecDlvH Where RDType = 2 And RDNo = 97602 Exec INA_spDocControlDocGenWithiDRD N'1405', 1, Null, 3, 1, @I")
               End Sub)
        Try
            PricingTests.FromRibbon(Of frmCalcDelete)("برگشت قيمت گذاري محصول",
                       Sub(F)
                           Assert.Equal({"31", "31"}, Enumerable.Range(1, F.flxGood.Rows - 1).Select(Function(R) F.flxGood.TextMatrix(R, 2)).ToArray())
                           F.flxGood.Row = 1
                           Members.Invoke(F.flxGood, "OnClick", EventArgs.Empty)
                           Assert.False(F.cmdDelete.Enabled)
                           Dim Listed As String() = Nothing
                           Dialogs.Answering(Of frmDocDelete)(Sub() F.cmdDeleteDoc.PerformClick(),
                                                              Sub(D)
                                                                  Listed = {D.fglist.TextMatrix(2, 4), D.fglist.TextMatrix(2, 6), D.fglist.TextMatrix(2, 11)}
                                                                  D._chkForm_0.CheckState = CheckState.Checked
                                                                  InvAccCostingTests.SayingYes(Sub()
                                                                                                   D.cmdDelete.PerformClick()
                                                                                                   Do While D.BackgroundWorker1.IsBusy
                                                                                                       Application.DoEvents()
                                                                                                   Loop
                                                                                               End Sub)
                                                                  D.Close()
                                                              End Sub)
                           Assert.Equal({"97602", "31-1", "400"}, Listed)
                           Assert.Equal("", InvAccCostingTests.Voucher(97602))
                           F.flxGood.Row = 1
                           Members.Invoke(F.flxGood, "OnClick", EventArgs.Empty)
                           Assert.True(F.cmdDelete.Enabled)
                           InvAccCostingTests.SayingYes(Sub() F.cmdDelete.PerformClick())
                           Assert.Equal(2, F.flxGood.Rows)
                       End Sub)
            Assert.True(IsDBNull(TestDb.Scalar("Select Price From GoodRecDlv Where RDType = 2 And RDNo = 97602")))
        Finally
            InvAccCostingTests.Unissued(97601)
        End Try
    End Sub

    ' End-of-period reversal: category 9762's delivery of 1405/09/11 is priced already (4 x 100) when its receipt's fee is corrected to 120;
    ' the screen lists the good as priced with its days from its first move (09/10) and prices the delivery again: 4 x 120 = 480.
    <Fact>
    Public Sub EndOfPeriodReversalPricesAPricedDeliveryAgain()
        Ui.Run(Sub()
                   InvAccCostingTests.Seed(9762, 97621)
                   ' SQL: the receipt's fee corrected after its delivery was priced; the receipt screen saves no fee (see Seed)
                   SQLLib.ExecuteX("Update GoodRecDlv Set Fee = 120, Price = 1200 Where RDType = 1 And RDNo = 97621 And GoodCode = N'9762-1'")
               End Sub)
        Dim Texts As New List(Of String)
        PricingTests.FromRibbon(Of frmCalculatePricing)("برگشت عمليات پايان دوره",
                   Sub(D)
                       Assert.Equal("برگشت عمليات پايان دوره", D.Text)
                       D.cmbCatCode.SelectedValue = 9762
                       CObj(D.Controls.Find("ChkComboGood", True)(0)).CheckAll()
                       D.cmdLoadData.PerformClick()
                       Assert.Equal({"9762-1", "قيمت گذاري شده", "1405/09/10", "1405/09/11"}, {D.flxGoods.TextMatrix(1, 1), D.flxGoods.TextMatrix(1, 6), D.flxGoodDays.TextMatrix(1, 1), D.flxGoodDays.TextMatrix(2, 1)})
                       Texts = Dialogs.Answering(Sub()
                                                     D.cmdCalculate.PerformClick()
                                                     Do Until D.cmdCalculate.Visible
                                                         Application.DoEvents()
                                                     Loop
                                                 End Sub)
                   End Sub)
        Assert.Contains("محاسبه انجام شد", Texts)
        Assert.Equal("120 480", String.Join(" ", SQLLib.SelectX("Select Fee, Price From GoodRecDlv Where RDType = 2 And RDNo = 97622").Rows(0).ItemArray))
    End Sub
End Class

