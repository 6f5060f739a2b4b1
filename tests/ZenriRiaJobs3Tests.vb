Imports JMPUB
Imports Xunit
Imports ZenriRia
Imports ZenriRia.DistributionSystem.Sales
Imports J = Tests.ZenriRiaJobsTests

' The C# parts, continued: sending to the statistics service (003), the report screens (011), the clearing disk (001), the print count (010).
Public Class ZenriRiaJobs3Tests
    ' مديريت فروش, "سامانه تیتک / ارسال حواله ها": the invoice's delivery (1803), with Z9401 whose IRC and GTIN the good screen keeps, goes to the TTAC
    ' stand-in at the address the setting gives, with centre 1's branch card (on "معرفي شعبه /انبار"), customer 9401's GLN (on "تعریف مشتریان") and the
    ' good's batch 0 (written by the invoicing) given its expiry on "تعريف سري ساخت"; its log keeps the event's id and awaits the service's answer, and
    ' the count sent is told.
    <Fact>
    Public Sub DeliveryIsSentToTheStatisticsService()
        NoReceipt()
        MainTests.FromRibbon("حسابداري انبار", "معرفي شعبه /انبار", Sub(F)
            Dim W = CType(F, InvAcc.frmInv), B = CType(Members.Field(W, "_adcInventorySource"), BindingSource)
            B.Position = B.Find("InvCode", 1)
            W.txtCardnobranch.Text = "6260001000028"
            Assert.Empty(Dialogs.Answering(Sub() W.cmdSave.PerformClick()))
        End Sub)
        ZenriRiaJobs4Tests.Edited("9401", "Spec37", "6260001000035")
        J.Invoiced()
        MainTests.FromRibbon("انبار", "تعريف سري ساخت", Sub(F)
            Dim C = Function(N As String) Members.Field(F, "_" & N)
            C("GoodCode").Text = "Z9401" : Members.Invoke(C("GoodCode"), "OnLeave", EventArgs.Empty)
            C("BatchNo").Text = "0" : Members.Invoke(C("BatchNo"), "OnLeave", EventArgs.Empty)
            C("mseExpireDate").Text = "1407/04/09"
            Assert.Equal({"ذخیره شود؟"}, InvSaleJobsTests.Confirming(Sub() C("cmdSave").PerformClick()))
        End Sub)
        Assert.Equal({"2028/06/29"}, J.Rows("Select UK_strExpireDate From G_GoodBatch Where GoodCode = N'Z9401' And BatchNo = 0"))
        Dim Said As List(Of String) = Nothing
        J.Screen(Of FrmSalesManager)("مديريت فروش",
            Sub(M)
                Dim W = CType(Members.Field(M, "backgroundWorker1"), ComponentModel.BackgroundWorker)
                Said = Dialogs.Answering(Sub()
                                             J.Click(M, "radMenuItem29")
                                             Dim Until = Now.AddSeconds(60)
                                             Do While W.IsBusy AndAlso Now < Until
                                                 Application.DoEvents() : Threading.Thread.Sleep(50)
                                             Loop
                                         End Sub)
            End Sub)
        Assert.Equal({"تعداد 1 فاکتور با موفقیت در سامانه ثبت گردید"}, Said)
        Assert.Equal({"1803 36 -1"}, J.Rows("Select l.TypeNo, Len(l.EventId), IsNull(l.ResponseResult, -1) From Idm_SupplyChain_TTAC_Receiving_Logs l Join GoodRecDlvH h On h.idRD = l.idRD Where h.DetailCode = 9401"))
    End Sub

    ' ZenriRiaJobsTests' parties and 9401's invoice of 7000 (3 x Z9401, 2 x Z9402); 9401 in customer group "گروه آزمون"; a cheque of 3000 (940101) received from him
    ' against the invoice on 007's "دريافت" (RPJobs6Tests.Received), due on the invoice's day (a later day is refused: the receipt finds no credit days for
    ' the customer at its save and the settings allow none); returns the invoice's number.
    Private Shared Function InvoicedAndPartPaid() As Integer
        NoReceipt()
        ZenriRiaJobs4Tests.Edited("9401", "EMail", "گروه آزمون")
        Dim No = J.Invoiced()
        Assert.Equal({"9401", "3000", ".ثبت انجام شد"}, RPJobs6Tests.Received(No, 3000, True, Sub(F)
                                                                                           F.CheqNo.Text = "940101"
                                                                                           F.BankName.SelectedValue = "بانك ملت"
                                                                                           F.Account.Text = "1234567"
                                                                                           F.SerialNo.Text = "9988776600940101"
                                                                                           F.StrCheqDate.Text = Pub1.curDate
                                                                                       End Sub))
        Return No
    End Function

    ' ZenriRiaJobsTests' parties, without the cheque InvoicedAndPartPaid receives (which would fall on the next invoice of the same number).
    Private Shared Sub NoReceipt()
        ZenriRiaJobs5Tests.Entered()
        J.Parties()
        Ui.Run(Sub() SQLLib.ExecuteX("Delete From R_RPStatus Where idRP In (Select idRP From RecPay Where DevID = 2 And CheqNo = 940101) Delete From RecPayItem Where idRP In (Select idRP From RecPay Where DevID = 2 And CheqNo = 940101) Delete From RecPay Where DevID = 2 And CheqNo = 940101"))
    End Sub

    ' A grid's rows as the named cells' values (amounts to two places) joined by spaces.
    Friend Shared Function Lines(ByVal G As Janus.Windows.GridEX.GridEX, ParamArray Cols() As String) As String()
        Return Enumerable.Range(0, G.RowCount).Select(Function(I) String.Join(" ", Cols.Select(Function(C) G.GetRow(I).Cells(C).Value).Select(Function(V) Convert.ToString(If(TypeOf V Is Double, Math.Round(CDbl(V), 2), V))))).ToArray
    End Function

    ' گزارش تاخیر و تعجیل over the working day, group "گروه آزمون" ticked, 2% a month for delay: 9401's invoice with the cheque received on it (due on the
    ' invoice's day, so no charge) and the 4000 still owed; by customer, 7000 sold, 3000 received, 4000 owed.
    <Fact>
    Public Sub DelayAndEarlyPaymentReportListsTheInvoicesReceiptsAndWhatIsOwed()
        Dim No = InvoicedAndPartPaid()
        J.Screen(Of ZenriRia.DistributionSystem.Reports.Commercial.FrmRptSalesPayment)("گزارش تاخیر و تعجیل",
            Sub(R)
                CType(Members.Field(R, "startdate"), JALNETIXCalendar).TextDate = Pub1.curDate
                CType(Members.Field(R, "enddate"), JALNETIXCalendar).TextDate = Pub1.curDate
                CType(Members.Field(R, "txtTakhir"), Control).Text = "2"
                Dim G = CType(Members.Field(R, "gridInv"), Janus.Windows.GridEX.GridEX)
                Assert.Equal({"گروه آزمون"}, Lines(G, "email"))
                G.GetRow(0).Cells(0).Value = True
                Assert.Empty(Dialogs.Answering(Sub() J.Click(R, "btnOk")))
                Assert.Equal({No & " 0 940101 3000 0 0", No & " 1  0 0 0"}, Lines(CType(Members.Field(R, "gridBasket"), Janus.Windows.GridEX.GridEX), "FactNo", "typeid", "CheqNo", "rowPrice", "Creditdays", "CalAmount"))
                Assert.Equal({"9401 7000 3000 4000"}, Lines(CType(Members.Field(R, "gridRaas"), Janus.Windows.GridEX.GridEX), "DetailCode1", "FactPrice", "Paid", "MandehPrice"))
            End Sub)
    End Sub

    ' گزارش تاخیر و تعجیل with "no cheque" ticked, for an invoice nothing was received on: its 7000 owed, due on its own date.
    <Fact>
    Public Sub DelayReportTakesAnInvoiceWithoutReceipts()
        NoReceipt()
        Dim No = J.Invoiced()
        J.Screen(Of ZenriRia.DistributionSystem.Reports.Commercial.FrmRptSalesPayment)("گزارش تاخیر و تعجیل",
            Sub(R)
                CType(Members.Field(R, "startdate"), JALNETIXCalendar).TextDate = Pub1.curDate
                CType(Members.Field(R, "enddate"), JALNETIXCalendar).TextDate = Pub1.curDate
                CType(Members.Field(R, "ChkNoCheq"), CheckBox).Checked = True
                Assert.Empty(Dialogs.Answering(Sub() J.Click(R, "btnOk")))
                Assert.Equal({No & " 1 7000 " & Pub1.curDate}, Lines(CType(Members.Field(R, "gridBasket"), Janus.Windows.GridEX.GridEX), "FactNo", "typeid", "MandehPrice", "StrCheqDate"))
            End Sub)
    End Sub

    ' گزارش تاخیر و تعجیل, 2% a month for delay, for an invoice issued ten days ago with no credit days (its date moved back, as the days passing
    ' leave it) and nothing received: its 7000 owed is ten days late, 10 / 30 * 2% * 7000.
    <Fact>
    Public Sub DelayReportChargesAnOverdueInvoice()
        NoReceipt()
        Dim No = J.Invoiced()
        Ui.Run(Sub() SQLLib.ExecuteX("Update Fact Set FactDate = FactDate - 10, StrDate = N'" & DateConvert.NtoD(Pub1.curDateN - 10) & "' Where TypeNo = 12 And DetailCode1 = 9401"))
        J.Screen(Of ZenriRia.DistributionSystem.Reports.Commercial.FrmRptSalesPayment)("گزارش تاخیر و تعجیل",
            Sub(R)
                CType(Members.Field(R, "startdate"), JALNETIXCalendar).TextDate = DateConvert.NtoD(Pub1.curDateN - 10)
                CType(Members.Field(R, "enddate"), JALNETIXCalendar).TextDate = Pub1.curDate
                CType(Members.Field(R, "txtTakhir"), Control).Text = "2"
                Assert.Empty(Dialogs.Answering(Sub() J.Click(R, "btnOk")))
                Assert.Equal({No & " 1 7000 -10 46.67"}, Lines(CType(Members.Field(R, "gridBasket"), Janus.Windows.GridEX.GridEX), "FactNo", "typeid", "MandehPrice", "Creditdays", "CalAmount"))
            End Sub)
    End Sub

    ' گزارش اهداف مراکز for this month of 1405: centre 1's goals (2,600,000 of sales and 1,300,000 collected in a month of 30 days, by the day over 26 days; entered
    ' as data, no screen keeps them) against today's invoice of 7000 and the 3000 received on it.
    <Fact>
    Public Sub CentreGoalsReportSetsTheMonthsSalesAndReceiptsAgainstTheGoals()
        InvoicedAndPartPaid()
        Dim Month = CInt(Pub1.curDate.Substring(5, 2))
        Ui.Run(Sub() SQLLib.ExecuteX("Delete From GoodRDBase Where TypeNo = 112 Insert Into GoodRDBase (TypeNo, FinancYear, RDBaseNo, ItemRow, GoodCode, Amount, ItemDesc1) Values (112, N'1405', " & Month & ", 1, N'1', 2600000, N'1300000')"))
        J.Screen(Of ZenriRia.DistributionSystem.Reports.Commercial.FrmRptGoalOverInv)("گزارش اهداف مراکز",
            Sub(R)
                CType(Members.Field(R, "txtD"), Control).Text = CStr(Month)
                CType(Members.Field(R, "txtM"), Control).Text = "1405"
                Assert.Empty(Dialogs.Answering(Sub() J.Click(R, "btnOk")))
                Assert.Equal({"1 7000 3000 100000 50000 7000 3000 2600000 1300000"}, Lines(CType(Members.Field(R, "gridEX1"), Janus.Windows.GridEX.GridEX), "InvCode", "CurPrice", "CurPay", "SalesGoalDaily", "VosolGoalDaily", "Price", "Pay", "SalesGoal", "VosolGoal"))
            End Sub)
    End Sub

    ' گزارش کلی مالی و خزانه, the received cheques' device ticked, by their last state: the cheque received against 9401's invoice, still being collected.
    ' The report lists cheques of a second detail only, which the receipt screen asks of a received cheque where its device has Detail2Name, which no
    ' screen writes: his visitor is given as that detail by SQL.
    <Fact>
    Public Sub FinanceReportListsTheChequeReceivedOnTheInvoice()
        InvoicedAndPartPaid()
        Ui.Run(Sub() SQLLib.ExecuteX("Update RecPay Set DetailCode2 = 9402 Where DevID = 2 And CheqNo = 940101"))
        J.Screen(Of ZenriRia.DistributionSystem.Reports.Payment.FrmRptPaymentAll)("گزارش کلی مالی و خزانه",
            Sub(R)
                Dim D = CType(Members.Field(R, "gridChequeDev"), Janus.Windows.GridEX.GridEX)
                D.Row = 0
                D.GetRow(Enumerable.Range(0, D.RowCount).Single(Function(I) CInt(D.GetRow(I).Cells("DevId").Value) = 2)).Cells(0).Value = True
                CType(Members.Field(R, "rdbLastStatus"), RadioButton).Checked = True
                Assert.Empty(Dialogs.Answering(Sub() J.Click(R, "btnOk")))
                Assert.Equal({"940101 مشتري پخش 3000 در جريان وصول"}, Lines(CType(Members.Field(R, "gridCheque"), Janus.Windows.GridEX.GridEX), "CheqNo", "CustName", "Price", "LastStatusName"))
            End Sub)
    End Sub

    ' 9401's invoice (3 x Z9401 for 3000, 2 x Z9402 for 4000) with its goods in group 9431 of supplier 9431 (class 95), priced on 008's circular
    ' (buying 800 / 1600, selling 1000 / 2000), 10 of each received at centre 1 before it, the sale delivery's type (1803): entered on their screens (ZenriRiaJobs5Tests.Entered).
    Friend Shared Sub SuppliedAndInvoiced()
        NoReceipt()
        J.Invoiced()
    End Sub

    ' Report Button of the "پخش" tab over the working day: its dates set, any other input given by Input, "show" (btnOk) clicked without a message; then Check.
    Friend Shared Sub Report(Of T As Form)(ByVal Button As String, ByVal Input As Action(Of T), ByVal Check As Action(Of T))
        J.Screen(Of T)(Button,
            Sub(R)
                For Each D In {"startdate", "enddate"}
                    Dim F = GetType(T).GetField(D, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                    If F IsNot Nothing Then CType(F.GetValue(R), JALNETIXCalendar).TextDate = Pub1.curDate
                Next
                Input(R)
                Assert.Empty(Dialogs.Answering(Sub() J.Click(R, "btnOk")))
                Check(R)
            End Sub)
    End Sub

    Friend Shared Function Grid(ByVal F As Form, ByVal Name As String) As Janus.Windows.GridEX.GridEX
        Return CType(Members.Field(F, Name), Janus.Windows.GridEX.GridEX)
    End Function

    ' فروش مراکز توزیع: centre 1's one invoice (and no return invoice) of 5 goods for 7000, all of the day's sales.
    <Fact>
    Public Sub CentresSalesReportSumsTheInvoice()
        SuppliedAndInvoiced()
        Report(Of ZenriRia.DistributionSystem.Reports.Sales.FrmRptSalesOverInv)("فروش مراکز توزیع", Sub(R) Return,
            Sub(R) Assert.Equal({"1 1 0 5 7000 100"}, Lines(Grid(R, "gridInv"), "InvCode", "CountFact", "CountFactRet", "SumAmount", "SumPrice", "SalePer")))
    End Sub

    ' گزارش فروش کالا: each good sold with its supplier, Z9402 (4000) ranked above Z9401 (3000) by price.
    <Fact>
    Public Sub GoodsSalesReportRanksTheGoodsSold()
        SuppliedAndInvoiced()
        Report(Of ZenriRia.DistributionSystem.Reports.Sales.FrmRptProductSales)("گزارش فروش کالا", Sub(R) Return,
            Sub(R) Assert.Equal({"Z9401 9431 3 3000 2", "Z9402 9431 2 4000 1"}, Lines(Grid(R, "gridEX2"), "GoodCode", "Capacity", "SumAmount", "SumPrice", "RankPrice").OrderBy(Function(X) X)))
    End Sub

    ' گزارش فروش و موجودی در سطح مراکز و کالا: centre 1 sold 7000 and holds 7 x Z9401 bought at 800 and 8 x Z9402 at 1600.
    <Fact>
    Public Sub CentresSalesAndStockReportSumsTheSalesAndTheStock()
        SuppliedAndInvoiced()
        Report(Of ZenriRia.DistributionSystem.Reports.Commercial.FrmRptSalesAndStockOnInvCode)("گزارش فروش و موجودی در سطح مراکز و کالا", Sub(R) Return,
            Sub(R) Assert.Equal({"1 7000 18400"}, Lines(Grid(R, "gridBasket"), "InvCode", "SumPrice", "StockBuyPrice")))
    End Sub

    ' کاردکس تعدادی و ریالی: Z9401 delivered on its sale (1803), 3 for 3000; its row double-clicked shows that delivery at centre 1.
    <Fact>
    Public Sub KardexShowsTheSaleDelivery()
        SuppliedAndInvoiced()
        Dim ByCentre As String() = Nothing
        Report(Of ZenriRia.DistributionSystem.Reports.Stock.FrmStockTransaction)("کاردکس تعدادی و ریالی", Sub(R) Return,
            Sub(R)
                Dim G = Grid(R, "gridBasket")
                Assert.Contains("Z9401 -3 -3000", Lines(G, "GoodCode", "Stock1803", "Price1803"))
                G.Row = Enumerable.Range(0, G.RowCount).Single(Function(I) CStr(G.GetRow(I).Cells("GoodCode").Value) = "Z9401")
                Dialogs.Answering(Of ZenriRia.DistributionSystem.Reports.Stock.FrmStockTransactionOverInvCode)(Sub() Members.Invoke(G, "OnCellDoubleClick", New DataGridViewCellEventArgs(0, G.Row)),
                    Sub(D)
                        ByCentre = Lines(Grid(D, "gridBasket"), "InvCode", "Stock1803")
                        D.Close()
                    End Sub)
            End Sub)
        Assert.Equal({"1 -3"}, ByCentre)
    End Sub

    ' گزارش موجودی - جوایز - فروش, all goods: each good's supplier, its sales over the day and its stock.
    <Fact>
    Public Sub StockPrizesAndSalesReportListsEachGoodsSales()
        SuppliedAndInvoiced()
        Report(Of ZenriRia.DistributionSystem.Reports.Commercial.FrmRptPromotionAndSales)("گزارش موجودی - جوایز - فروش", Sub(R) CType(Members.Field(R, "rdbAll"), RadioButton).Checked = True,
            Sub(R) Assert.Equal({"9431 Z9401 3 3000 7", "9431 Z9402 2 4000 8"}, Lines(Grid(R, "gridLine"), "DetailAccCode", "goodcode", "sAmount", "sPrice", "stock").OrderBy(Function(X) X)))
    End Sub

    ' گزارش گردش کالا of Z9401: the centre it moved at (its receipt and its sale delivery).
    <Fact>
    Public Sub GoodsMovementReportListsTheCentreItMovedAt()
        SuppliedAndInvoiced()
        Report(Of ZenriRia.DistributionSystem.Reports.Commercial.FrmRptGoodTrans)("گزارش گردش کالا", Sub(R) CType(Members.Field(R, "ucProd"), UCSelector).ID = "Z9401",
            Sub(R) Assert.Equal({"1"}, Lines(Grid(R, "gridInv"), "InvCode")))
    End Sub

    ' گزارش خرید و فروش ماهیانه: this month's sales of each good and its purchase side (the 10 of each received less
    ' those delivered).
    <Fact>
    Public Sub MonthlyReportSetsEachGoodsSalesInItsMonth()
        SuppliedAndInvoiced()
        Dim M = Pub1.curDate.Substring(5, 2)
        Report(Of ZenriRia.DistributionSystem.Reports.Stock.FrmRptSaleAndBuyOverMonth)("گزارش خرید و فروش ماهیانه", Sub(R) Return,
            Sub(R) Assert.Equal({"Z9401 3 3000 7", "Z9402 2 4000 8"}, Lines(Grid(R, "gridProd"), "GoodCode", "SumAmount" & M, "SumPrice" & M, "BuyAmount" & M).OrderBy(Function(X) X)))
    End Sub

    ' موجودی مرکز توزیع: centre 1's row double-clicked lists its goods with their stock (7 x Z9401 and 8 x Z9402 left).
    <Fact>
    Public Sub CentresStockListsItsGoods()
        SuppliedAndInvoiced()
        J.Screen(Of ZenriRia.DistributionSystem.Reports.Stock.FrmRptStockQty)("موجودی مرکز توزیع",
            Sub(R)
                Dim G = Grid(R, "gridInv")
                G.Row = Enumerable.Range(0, G.RowCount).Single(Function(I) CInt(G.GetRow(I).Cells("InvCode").Value) = 1)
                Assert.Empty(Dialogs.Answering(Sub() Members.Invoke(G, "OnCellDoubleClick", New DataGridViewCellEventArgs(0, G.Row))))
                Assert.Equal({"Z9401 7 0", "Z9402 8 0"}, Lines(Grid(R, "gridProd"), "GoodCode", "stock", "BlockAmount").Where(Function(X) X.StartsWith("Z94")).OrderBy(Function(X) X))
            End Sub)
    End Sub

    ' گزارش کلی تامین کنندگان over the working day: supplier 9431's sales of the goods of his batches received (3 x Z9401 for 3000) and his stock (7 x Z9401).
    ' The report matches sales to receipts by batch and the invoicing delivers batch 0: Z9401's receipt is put in batch 0 by SQL (its receipt type's
    ' batch flag, the batch and the receipt's batch column are not yet entered on their screens).
    <Fact>
    Public Sub SuppliersReportSumsTheSalesOfTheGoodsReceivedFromHim()
        SuppliedAndInvoiced()
        Ui.Run(Sub() SQLLib.ExecuteX("Update GoodRecDlv Set BatchNo = 0, BatchYear = N'1405' Where RDType = 1 And GoodCode = N'Z9401' And BatchNo Is Null"))
        Report(Of ZenriRia.DistributionSystem.Reports.Commercial.FrmRptTotalSupplier)("گزارش کلی تامین کنندگان", Sub(R) Return,
            Sub(R) Assert.Equal({"9431 3000 3000 7"}, Lines(Grid(R, "gridProd"), "DetailAccCode", "SalesPriceA", "SumSalesPrice", "StockA")))
    End Sub

    ' آنالیز فروش و وصول روزانه, centre 1 ticked: the day's invoice (7000) and the cheque received on it (3000), with no return (one invoice, no return
    ' invoice); then 1 x Z9401 returned on it (مدیریت فاکتورهای برگشتی).
    <Fact>
    Public Sub DailySalesReportSetsTheDaysSalesReturnsAndReceipts()
        InvoicedAndPartPaid()
        Report(Of ZenriRia.DistributionSystem.Reports.Sales.FrmRptSaleDaily)("آنالیز فروش و وصول روزانه",
            Sub(R)
                Dim C = CType(Members.Field(R, "cmbInv"), Telerik.WinControls.UI.RadCheckedDropDownList)
                C.SetItemChecked(Enumerable.Range(0, C.Items.Count).Single(Function(I) CInt(CType(C.Items(I), DataRowView)("InvCode")) = 1), True)
            End Sub,
            Sub(R) Assert.Equal({Pub1.curDate & " 1 0 7000  3000"}, Lines(Grid(R, "gridInv"), "StrDate", "CountFact", "CountFactRet", "Price", "RetPer", "VPrice")))
        J.Screen(Of FrmFactReturnHeader)("مدیریت فاکتورهای برگشتی",
            Sub(H)
                Dialogs.Answering(Of FrmFactReturnEntry)(Sub() J.Click(H, "radMenuItem2"),
                    Sub(E)
                        CType(Members.Field(E, "ucDS"), UCSelector).ID = "1"
                        CType(Members.Field(E, "ucCustomer"), UCSelector).ID = "9401"
                        Dim G = Grid(E, "gridFactProd")
                        G.GetRow(Enumerable.Range(0, G.RowCount).Single(Function(I) CStr(G.GetRow(I).Cells("GoodCode").Value) = "Z9401")).Cells("RetQty").Value = 1
                        Assert.Empty(Dialogs.Answering(Sub() J.Click(E, "btnCheck")))
                        Dialogs.Answering(Of FrmConfirmFactReturn)(Sub() J.Click(E, "btnOk"), Sub(F) Dialogs.Answering(Sub() J.Click(F, "btnOk")))
                    End Sub)
            End Sub)
        Report(Of ZenriRia.DistributionSystem.Reports.Sales.FrmRptSaleDaily)("آنالیز فروش و وصول روزانه",
            Sub(R)
                Dim C = CType(Members.Field(R, "cmbInv"), Telerik.WinControls.UI.RadCheckedDropDownList)
                C.SetItemChecked(Enumerable.Range(0, C.Items.Count).Single(Function(I) CInt(CType(C.Items(I), DataRowView)("InvCode")) = 1), True)
            End Sub,
            Sub(R) Assert.Equal({Pub1.curDate & " 7000 -1000 6000 100 3000"}, Lines(Grid(R, "gridInv"), "StrDate", "Price", "RetPrice", "SumPrice", "RetPer", "VPrice")))
    End Sub

    ' ساخت دیسک کلر (دريافت و پرداخت) for the Tejarat duty bank: loading before a duty bank is chosen is refused; depositor 9412 (a bank's detail account
    ' entered on its screen; its account and branch in R_BankAccount, which no screen writes) typed (his account and branch found), the cheque received on 9401's invoice loaded, ticked, its branch code typed and saved: the clearing file holds its fixed-width line.
    <Fact>
    Public Sub ClearingDiskWritesTheTickedChequesLine()
        InvoicedAndPartPaid()
        Dim Path = IO.Path.Combine(IO.Path.GetTempPath(), "ZenriRiaJobs3-Cftb.dat")
        IO.File.Delete(Path)
        ZenriRiaJobs5Tests.Account(26, 9412, "شركت پخش")
        Ui.Run(Sub() SQLLib.ExecuteX("Insert Into R_BankAccount (DetailAccCode, AccountNo, BranchCode) Values (9412, N'654321', N'123456')"))
        MainTests.FromRibbon("دريافت و پرداخت", "ساخت دیسک کلر",
            Sub(F)
                Assert.Equal({"ابتدا باید بانک عهده انتخاب شود"}, Dialogs.Answering(Sub() J.Click(F, "btnLoad")))
                Dim D = CType(Members.Field(F, "cmbDutyBank"), DevExpress.XtraEditors.ComboBoxEdit)
                D.SelectedIndex = Enumerable.Range(0, D.Properties.Items.Count).Single(Function(I) D.Properties.Items(I).ToString = "بانك تجارت")
                Dim C = CType(Members.Field(F, "txtDetailCode"), Control)
                C.Text = "9412"
                Members.Invoke(C, "OnLeave", EventArgs.Empty)
                Assert.Equal("654321 123456", CType(Members.Field(F, "txtReciverAccountNo"), Control).Text & " " & CType(Members.Field(F, "txtReciverBranchCode"), Control).Text)
                Assert.Empty(Dialogs.Answering(Sub() J.Click(F, "btnLoad")))
                Dim G = CType(Members.Field(F, "gridViewCheq"), DevExpress.XtraGrid.Views.Grid.GridView)
                Dim Row = Enumerable.Range(0, G.RowCount).Single(Function(I) Convert.ToString(G.GetRowCellValue(I, "CheqNo")) = "940101")
                G.SetRowCellValue(Row, "SelectedRow", True)
                G.SetRowCellValue(Row, "EconomicCode", "1234")
                Dialogs.Answering(Of Form)(Sub() J.Click(F, "btnSave"),
                    Sub(S)
                        Dim Dlg = S.GetType.GetFields(Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Select(Function(X) X.GetValue(S)).OfType(Of FileDialog).Single
                        CType(SalaryJobsTests.Own(Dlg, "fileNameComboBox"), Control).Text = Path
                        CType(SalaryJobsTests.Own(Dlg, "openSaveButton"), Button).PerformClick()
                    End Sub)
            End Sub)
        Dim Due = Pub1.curDate.Replace("/", "").Substring(2)
        Assert.Equal({"123456" & "0000654321" & "940101" & "12" & "00001234" & "18" & "0000000003000" & Due & "0001234567"}, IO.File.ReadAllLines(Path))
    End Sub

    ' مديريت فروش, "گزارش ریز فروش" over the working day: admin (a developer) finds the invoice's two lines; a user whose type is allowed centre 1 in the
    ' warehouse system only (so he logs in there) and no sales centre finds none of them.
    <Fact>
    Public Sub SalesDetailsReportListsOnlyTheCentresAllowedToTheUser()
        SuppliedAndInvoiced()
        Dim Clean = "Delete From Z_Usersys Where UserCode = 93 Delete From I_UserTypeInvAllow Where UserTypeCode = 93 Delete From Z_UserType Where UserTypeCode = 93 Delete From Z_Users Where UserCode = 93"
        Ui.Run(Sub() SQLLib.ExecuteX(Clean & " Insert Into Z_Users (UserCode, UserName, UserID, Password) Values (93, N'انباردار', N'test93', N'')" &
                                     " Insert Into Z_UserType (SysCode, UserTypeCode, UserTypeDesc) Values (3, 93, N'انباردار') Insert Into Z_Usersys (SysCode, UserTypeCode, UserCode) Values (3, 93, 93)" &
                                     " Update I_UserTypeInvAllow Set AllowFlag = 1 Where SysCode = 3 And UserTypeCode = 93 And InvCode = 1"))
        Dim Details = Function(M As Form)
                          Members.Field(M, "radPageView1").SelectedPage = Members.Field(M, "radPageViewPage4")
                          CType(Members.Field(M, "jalnetixCalendar5"), JALNETIXCalendar).TextDate = Pub1.curDate
                          CType(Members.Field(M, "jalnetixCalendar6"), JALNETIXCalendar).TextDate = Pub1.curDate
                          Assert.Empty(Dialogs.Answering(Sub() J.Click(M, "btnOk")))
                          Return Lines(Grid(M, "gridRptSalesDetails"), "InvCode", "GoodCode")
                      End Function
        J.Screen(Of FrmSalesManager)("مديريت فروش", Sub(M) Assert.Equal({"1 Z9401", "1 Z9402"}, Details(M).OrderBy(Function(X) X)))
        Ui.Run(Sub()
                   BuyConfigJobs3Tests.LoggedInAs("test93", "")
                   Dim Main As New InvAcc.frmMain
                   Try
                       Dialogs.Answering(Sub() Main.Show())
                       Main.C1Ribbon1.Tabs.Cast(Of C1.Win.C1Ribbon.RibbonTab).Single(Function(T) T.Text = "پخش").Groups(0).Items.Cast(Of C1.Win.C1Ribbon.RibbonItem).Single(Function(I) I.Text = "مديريت فروش").PerformClick()
                       Assert.Empty(Details(Main.MdiChildren.Single))
                   Finally
                       Main.Close()
                       InvAcc.DevTools.CloseConnection()
                       TestDb.LoggedIn()
                       SQLLib.ExecuteX(Clean)
                   End Try
               End Sub)
    End Sub

    ' گزارش فروش - موجودی - جوایز for 1405 (the year typed): each good's sales in this month's column (3 x Z9401, 2 x Z9402), no prizes.
    <Fact>
    Public Sub SalesStockAndPrizesReportSetsTheSalesInTheirMonth()
        SuppliedAndInvoiced()
        Dim M = CInt(Pub1.curDate.Substring(5, 2))
        J.Screen(Of ZenriRia.DistributionSystem.Reports.Commercial.FrmRptGoodSalesStockPromotion)("گزارش فروش - موجودی - جوایز",
            Sub(R)
                Dim Y = CType(Members.Field(R, "comboBox1"), ComboBox)
                Y.Text = "14"
                Assert.Equal({"فرمت 4 رقمی سال وارد گردد"}, Dialogs.Answering(Sub() J.Click(R, "btnOk")))
                Y.Text = "1405"
                Assert.Empty(Dialogs.Answering(Sub() J.Click(R, "btnOk")))
                Assert.Equal({"Z9401 : كالاي پخش يك 3 0", "Z9402 : كالاي پخش دو 2 0"}, Lines(Grid(R, "gridBatch"), "GoodName", "s" & M, "m" & M).OrderBy(Function(X) X))
            End Sub)
    End Sub
End Class
