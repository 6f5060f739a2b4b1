Imports JMPUB
Imports Xunit
Imports J3 = Tests.ZenriRiaJobs3Tests

' 005's sales-manager window (frmSaleMan), opened from frmMain's "انبار" tab outside the MDI window, and the screens its buttons open inside it.
Public Class SaleManJobsTests
    ' The button of this caption in the ribbon's groups or their menus.
    Private Shared Function Item(ByVal Items As IEnumerable(Of C1.Win.C1Ribbon.RibbonItem), ByVal Text As String) As C1.Win.C1Ribbon.RibbonItem
        Return Items.Select(Function(I) If(I.Text.Trim = Text, I, If(TypeOf I Is C1.Win.C1Ribbon.RibbonMenu, Item(CType(I, C1.Win.C1Ribbon.RibbonMenu).Items.Cast(Of C1.Win.C1Ribbon.RibbonItem), Text), Nothing))).FirstOrDefault(Function(I) I IsNot Nothing)
    End Function

    ' The report that the window's button of this caption opens, over the working day (or the range From..To): "نمایش" clicked without a message; its rows as the named cells.
    Friend Shared Function Report(ByVal S As Form, ByVal Button As String, ByVal Cols() As String, Optional ByVal From As String = Nothing, Optional ByVal [To] As String = Nothing) As String()
        Dim Ribbon = CType(Members.Field(S, "_C1Ribbon1"), C1.Win.C1Ribbon.C1Ribbon)
        CType(Item(Ribbon.Tabs.SelectMany(Function(T) T.Groups).SelectMany(Function(G) G.Items.Cast(Of C1.Win.C1Ribbon.RibbonItem)), Button), C1.Win.C1Ribbon.RibbonButton).PerformClick()
        Dim R = S.MdiChildren.Last
        Try
            CType(Members.Field(R, "startdate"), ZenriRia.JALNETIXCalendar).TextDate = If(From, Pub1.curDate)
            CType(Members.Field(R, "enddate"), ZenriRia.JALNETIXCalendar).TextDate = If([To], Pub1.curDate)
            Assert.Empty(Dialogs.Answering(Sub() ZenriRiaJobsTests.Btn(R, "نمایش").PerformClick()))
            Return J3.Lines(CType(Members.Field(R, "grid"), Janus.Windows.GridEX.GridEX), Cols).OrderBy(Function(X) X).ToArray
        Finally
            R.Close()
        End Try
    End Function

    ' ZenriRiaJobs3Tests' order of 9401 (3 x Z9401 for 3000, 2 x Z9402 for 4000 of supplier 9431) approved and invoiced in the sales manager, its sale delivery
    ' (1803) made; the request button opens the customers' requests (FrmOrderTempHeader), the window's other buttons list the approved order, the invoice's lines, the day's warehouse documents by type (the goods' receipt and the sale delivery), the sales by supplier, and no prize
    ' given (the order earned none); a range before the day finds nothing in any of them.
    <Fact>
    Public Sub SalesManagerWindowsButtonsListTheDaysOrderInvoiceAndDelivery()
        J3.SuppliedAndInvoiced()
        InvAccCostingTests.FromRibbon(Of Inv.frmSaleMan)("مدیریت فروش",
            Sub(S)
                Assert.Null(S.MdiParent)
                CType(Item(CType(Members.Field(S, "_C1Ribbon1"), C1.Win.C1Ribbon.C1Ribbon).Tabs.SelectMany(Function(T) T.Groups).SelectMany(Function(G) G.Items.Cast(Of C1.Win.C1Ribbon.RibbonItem)), "درخواست"), C1.Win.C1Ribbon.RibbonButton).PerformClick()
                Assert.IsType(Of ZenriRia.DistributionSystem.Sales.FrmOrderTempHeader)(S.MdiChildren.Last)
                S.MdiChildren.Last.Close()
                Assert.Equal({"9401 7000"}, Report(S, "تایید درخواست", {"DetailCode1", "SumPrice"}))
                Assert.Equal({"Z9401 3 3000", "Z9402 2 4000"}, Report(S, "گزارش تجمعی کالا", {"GoodCode", "Amount", "Price"}))
                Assert.Equal({"1 101 1 20", "1 1803 1 5"}, Report(S, "گزارش اسناد انبار", {"InvCode", "TypeNo", "DocCount", "Amount"}))
                Assert.Equal({"9431 7000 0"}, Report(S, "گزارش فروش تامين کنندگان در سطح فاکتور", {"SupplierID", "Price", "RetPrice"}))
                Assert.Empty(Report(S, "گزارش جوایز و تخیفات", {"PromotionID"}))
                For Each B In {"تایید درخواست", "گزارش تجمعی کالا", "گزارش اسناد انبار", "گزارش فروش تامين کنندگان در سطح فاکتور", "گزارش جوایز و تخیفات"}
                    Assert.Empty(Report(S, B, New String() {}, "1405/01/01", "1405/01/02"))
                Next
            End Sub, "انبار")
    End Sub
End Class
