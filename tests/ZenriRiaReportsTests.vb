Imports JMPUB
Imports Xunit
Imports J3 = Tests.ZenriRiaJobs3Tests

' 011's distribution reports with a filter chosen.
Public Class ZenriRiaReportsTests
    ' گزارش خرید و فروش ماهیانه with Z9401 chosen: ZenriRiaJobs3Tests' sale of Z9401 and Z9402 in this month and the month's purchase side (10 x Z9401 received less
    ' the 3 delivered); only Z9401's row.
    <Fact>
    Public Sub MonthlyReportOfOneGoodListsOnlyItsSalesAndPurchases()
        J3.SuppliedAndInvoiced()
        Dim M = Pub1.curDate.Substring(5, 2)
        J3.Report(Of ZenriRia.DistributionSystem.Reports.Stock.FrmRptSaleAndBuyOverMonth)("گزارش خرید و فروش ماهیانه", Sub(R) CType(Members.Field(R, "ucProd"), ZenriRia.UCSelector).ID = "Z9401",
            Sub(R) Assert.Equal({"Z9401 3 3000 7"}, J3.Lines(J3.Grid(R, "gridProd"), "GoodCode", "SumAmount" & M, "SumPrice" & M, "BuyAmount" & M)))
    End Sub
End Class
