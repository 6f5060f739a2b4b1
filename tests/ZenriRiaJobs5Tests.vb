Imports JMPUB
Imports InvAcc
Imports Xunit
Imports ZenriRia
Imports ZenriRia.DistributionSystem.Sales
Imports J = Tests.ZenriRiaJobsTests

' 011 on a fresh database with its rows entered on the screens: the visitor, the quantity of a good without a second unit, the order to its return, 005's sales-manager window.
Public Class ZenriRiaJobs5Tests
    ' Category 11 (class "كالا و محصول") on "معرفي طبقه"; goods Z9401, Z9402 in it on "معرفي كالا", no second unit, their batch box ticked (011's goods lookups
    ' list only such), in goods group 9431 (made in the good's group tree); Z9401's GTIN and IRC in its sixth and seventh texts. Entered unless Z9401 is there.
    Friend Shared Sub Goods()
        If J.Rows("Select 1 From Good Where GoodCode = N'Z9401'").Length > 0 Then Return
        MainTests.FromRibbon("حسابداري انبار", "معرفي طبقه", Sub(F)
            Dim C = CType(F, frmCategory), G = C.VSCATEGORY
            Assert.Empty(Dialogs.Answering(Sub() C.cmdNew.PerformClick()))
            BuyConfigJobsTests.Typed(G, G.Rows - 1, 1, "11")
            BuyConfigJobsTests.Typed(G, G.Rows - 1, 2, "محصولات پخش")
            Assert.True(G.StartEditing(G.Rows - 1, 9))
            G.ComboBoxEditor.SelectedIndex = G.ComboBoxEditor.Items.Cast(Of String).ToList.FindIndex(Function(I) I.EndsWith("كالا و محصول"))
            Assert.True(G.FinishEditing())
            Assert.Contains("تغييرات ذخيره شد", Dialogs.Answering(Sub() C.cmdSave.PerformClick()))
        End Sub)
        For Each Gd In {({"Z9401", "كالاي پخش يك"}), ({"Z9402", "كالاي پخش دو"})}
            MainTests.FromRibbon("حسابداري انبار", "معرفي كالا", Sub(F)
                Dim G = CType(F, frmGood)
                G.cmbCatCode.SelectedValue = 11
                Members.Invoke(G.cmbCatCode, "OnLeave", EventArgs.Empty)
                Assert.Empty(Dialogs.Answering(Sub() G.Command1.PerformClick()))
                G.GoodCode.Text = Gd(0)
                Assert.Empty(Dialogs.Answering(Sub() Members.Invoke(G.GoodCode, "OnKeyDown", New KeyEventArgs(Keys.Enter))))
                If Gd(0) = "Z9401" Then
                    Dim Failed As Exception = Nothing
                    Dialogs.Answering(Of Form)(Sub() Members.Invoke(G.GrpCode, "OnKeyDown", New KeyEventArgs(Keys.F2)),
                        Sub(D)
                            If TypeOf D Is frmGoodGrpEdit Then
                                Dim E = CType(D, frmGoodGrpEdit)
                                InvAccJobs2Tests.WhenActive(E, Sub()
                                                                   E.GCode.Text = "9431" : E.GName.Text = "گروه پخش" : E.Capacity.Text = "9431"
                                                                   InvAccJobs2Tests.Pressed(E.cmdOk)
                                                               End Sub, Sub(Ex) Failed = Ex)
                                Return
                            End If
                            Dim T = CType(D, frmGrpGoodTree)
                            T.BeginInvoke(Sub()
                                              Try
                                                  Dim Root = T.TreeView1.Nodes(0)
                                                  InvAccJobs2Tests.Clicked(T.TreeView1, Root, MouseButtons.Left)
                                                  InvAccJobs2Tests.Clicked(T.TreeView1, Root, MouseButtons.Right)
                                                  T.pop_new.PerformClick()
                                                  Root.Expand()
                                                  InvAccJobs2Tests.Clicked(T.TreeView1, Root.Nodes(0), MouseButtons.Left)
                                                  T.Command1.PerformClick()
                                              Catch Ex As Exception
                                                  If Failed Is Nothing Then Failed = Ex
                                                  T.Close()
                                              End Try
                                          End Sub)
                        End Sub)
                    If Failed IsNot Nothing Then Throw Failed
                Else
                    G.GrpCode.Text = "9431"
                    Members.Invoke(G.GrpCode, "OnValidating", New ComponentModel.CancelEventArgs)
                End If
                G._dcmCountunit_1.Text = "عدد"
                G.BatchFlg.Checked = True
                If Gd(0) = "Z9401" Then G._OtherT_6.Text = "06260001000011" : G._OtherT_7.Text = "1234567890123456"
                G.GoodName.Text = Gd(1)
                Assert.Contains("عمليات ثبت به درستي انجام شد", Dialogs.Answering(Sub() G.cmdSave.PerformClick()))
            End Sub)
        Next
    End Sub

    ' The goods (Goods), their group 9431 of supplier 9431 (class 95); their three prices (selling 1000, 2000) on 008's circular, applied; 10 of each received at warehouse 1; customers' class 94
    ' allowed to admin, customers 9401 and 9403; visitor 9402 of the staff class 3 in the visitors' group (code 153) on the detail account screen; the sale
    ' delivery's type 1803 and the cash type group (014). Entered once.
    Friend Shared Sub Entered()
        Ui.Run(AddressOf TestDb.LoggedIn)
        If CInt(TestDb.Scalar("Select Count(*) From TypeGroupsAccess Where TypeNo = 1805")) > 0 Then Return
        Goods()
        AssetJobsTests.Screen("خريد", "معرفی قیمت سه گانه کالا - ثبت و تایید پیش نویس", Sub(F)
            Dim C = CType(F, Buy.frmCircularPriceTemp)
            C.ToolStripNew.PerformClick()
            For Each R In {1, 2}
                C.FlexGood.Row = Enumerable.Range(C.FlexGood.FixedRows, C.FlexGood.Rows - C.FlexGood.FixedRows).Single(Function(X) CStr(C.FlexGood(X, 0)) = "Z940" & R)
                Members.Invoke(C.FlexGood, "OnKeyDown", New KeyEventArgs(Keys.Enter))
                C.FlexDetail.FinishEditing()
                For Each Col In {5, 6, 7}
                    BuyConfigJobsTests.Typed(C.FlexDetail, R, Col, CStr(R * (Col - 1) * 200))
                Next
            Next
            Assert.Equal({".ثبت موقت انجام گرديد"}, AssetJobsTests.Shown(Sub() C.ToolStripSave.PerformClick()))
            Assert.Equal({".بخشنامه قیمت اعمال گرديد"}, AssetJobsTests.Shown(Sub() C.TlbApply.PerformClick()))
        End Sub)
        MainTests.FromRibbon("حسابداري انبار", "رسيد انبار", Sub(F)
            Dim G = CType(F, frmGoodInOut)
            GoodInOutTests.Shown(Sub() G.cmdNew.PerformClick())
            Assert.Empty(GoodInOutTests.Shown(Sub()
                                                  For Each R In {1, 2}
                                                      GoodInOutTests.Typed(G, R, 5, "Z940" & R)
                                                      GoodInOutTests.Typed(G, R, 13, "10")
                                                  Next
                                                  G.cmdSave.PerformClick()
                                              End Sub))
        End Sub)
        FreshDbJobsTests.NewClass(95, "تامين كنندگان پخش", 11, 9431, "تامين كننده پخش")
        FreshDbJobsTests.NewClass(94, "مشتريان پخش", 2)
        FreshDbJobsTests.Allow(94)
        FreshDbJobsTests.NewCustomer(9401, "مشتري پخش", 94)
        FreshDbJobsTests.NewCustomer(9403, "مشتري دوم", 94)
        Account(3, 9402, "ويزيتور پخش", 153)
        AssetJobsTests.Screen("پيكربندي", "تنظيم انواع رسيد /تحويل", Sub(F)
            AssetJobsTests.Box(Of RadioButton)(F, "_optRDType_1").Checked = True
            Dim Code = AssetJobsTests.Box(Of TextBox)(F, "txtRecDlvType"), Cls = AssetJobsTests.Box(Of TextBox)(F, "txtRDClassCode")
            Code.Text = "1803"
            Members.Invoke(Code, "OnValidating", New ComponentModel.CancelEventArgs)
            AssetJobsTests.Box(Of TextBox)(F, "txtRecDlvTypeDesc").Text = "حواله فروش پخش"
            Dim Box = AssetJobsTests.Box(Of ComboBox)(F, "cmbRDClassCode")
            Box.SelectedIndex = Enumerable.Range(0, Box.Items.Count).Single(Function(I) CInt(CType(Box.Items(I), DataRowView)("typecode")) = 2)
            Assert.Equal("2", Cls.Text)
            Assert.Equal({"ثبت شد"}, AssetJobsTests.Shown(Sub() AssetJobsTests.Click(F, "cmdSaveRD")))
        End Sub)
        ZenriRiaJobs6Tests.TypeGroup(1, "نقدي")
        ZenriRiaJobs6Tests.TypeGiven(1, 1805, 1)
        ZenriRiaJobs6Tests.ReceiptType(1810, "برگشت از فروش")
        ZenriRiaJobs6Tests.TypeGiven(2, 1810, 1)
    End Sub

    ' Detail account Code (Desc) of class Cls in the detail group of code Group (if given), entered from the class's accounts list on "معرفي طبقات تفصیل".
    Friend Shared Sub Account(ByVal Cls As Integer, ByVal Code As Integer, ByVal Desc As String, Optional ByVal Group As Integer = 0)
        MainTests.FromRibbon("حسابداري انبار", "معرفي طبقات تفصیل", Sub(F)
            Dim L = CType(F, frmDetailClassIdent)
            L.AdcDGSource.Position = L.AdcDGSource.Find("ClassCode", Cls)
            Assert.Empty(Dialogs.Answering(Of Form)(Sub() L.cmdDetail.PerformClick(),
                Sub(D)
                    If TypeOf D Is frmDetailAccIdent Then
                        Dim A = CType(D, frmDetailAccIdent)
                        A.BeginInvoke(Sub()
                                          A.cmdIns.PerformClick()
                                          A.cmdExit.PerformClick()
                                      End Sub)
                    ElseIf TypeOf D Is frmDetailAcc Then
                        Dim E = CType(D, frmDetailAcc)
                        E.DetailAccCode.Text = CStr(Code)
                        E.DetailAccDesc.Text = Desc
                        If Group <> 0 Then
                            E.groupCode.Text = CStr(Group)
                            Members.Invoke(E.groupCode, "OnValidating", New ComponentModel.CancelEventArgs)
                        End If
                        E.cmdOk.PerformClick()
                    End If
                End Sub))
        End Sub)
    End Sub

    ' A new order in مديريت فروش with centre 1, visitor 9402 and customer Customer picked with their buttons, handed to Act.
    Friend Shared Sub NewOrder(ByVal M As FrmSalesManager, ByVal Customer As String, ByVal Act As Action(Of FrmOrderEntry))
        Dialogs.Answering(Of FrmOrderEntry)(Sub() J.Click(M, "radMenuItem2"),
            Sub(E)
                For Each U In {({"ucDS", "1"}), ({"ucCustomer", Customer}), ({"ucVisitor", "9402"})}
                    J.Pick(CType(Members.Field(CType(Members.Field(E, U(0)), UCSelector), "btnSelect"), Button), U(1))
                Next
                Act(E)
                E.Close()
            End Sub)
    End Sub

    ' Good Code double-clicked in the order's goods list and Qty typed into the quantity dialog; the messages the dialog gave.
    Friend Shared Function Ordered(ByVal E As FrmOrderEntry, ByVal Code As String, ByVal Qty As String) As List(Of String)
        Dim P = CType(Members.Field(E, "gridProd"), Janus.Windows.GridEX.GridEX), Said As List(Of String) = Nothing
        P.Row = Enumerable.Range(0, P.RowCount).Single(Function(I) CStr(P.GetRow(I).Cells("GoodCode").Value) = Code)
        Dialogs.Answering(Of FrmOrderProdEntry)(Sub() Members.Invoke(P, "OnDoubleClick", EventArgs.Empty),
            Sub(D)
                CType(Members.Field(D, "txtQty1"), TextBox).Text = Qty
                Said = Dialogs.Answering(Sub() Members.Field(D, "btnOk").PerformClick())
                If D.Visible Then D.Close()
            End Sub)
        Return Said
    End Function

    ' The lines of the order's basket: good, quantity, fee.
    Private Shared Function Basket(ByVal E As FrmOrderEntry) As String()
        Return CType(Members.Field(E, "dtprod"), DataTable).Rows.Cast(Of DataRow).Select(Function(R) String.Format("{0} {1} {2}", R("GoodCode"), CDbl(R("ProdQty")), CDbl(R("ProdPrice")))).ToArray
    End Function

    ' The visitors' lookup of a new order lists visitor 9402, whose account was put in the visitors' group on the detail account screen; he is picked.
    <Fact>
    Public Sub VisitorOfTheVisitorsGroupIsPickedOnTheOrder()
        Entered()
        Assert.Equal({"153"}, J.Rows("Select GroupId From A_DetailAccIdent Where DetailAccCode = 9402"))
        J.Screen(Of FrmSalesManager)("مديريت فروش", Sub(M) NewOrder(M, "9401", Sub(E) Assert.Equal("9402", CType(Members.Field(E, "ucVisitor"), UCSelector).ID.Trim)))
    End Sub

    ' Z9401 (no second unit, 10 in stock) double-clicked on a new order: 11 typed into the quantity dialog is refused for the stock, 3 is taken into the basket at 1000.
    <Fact>
    Public Sub QuantityOfAGoodWithoutASecondUnitIsTaken()
        Entered()
        J.Screen(Of FrmSalesManager)("مديريت فروش", Sub(M) NewOrder(M, "9403",
            Sub(E)
                Assert.Equal({"موجودی کافی نمی باشد"}, Ordered(E, "Z9401", "11"))
                Assert.Empty(Ordered(E, "Z9401", "3"))
                Assert.Equal({"Z9401 3 1000"}, Basket(E))
            End Sub))
    End Sub

    ' 9401's order of 3 x Z9401 and 2 x Z9402 typed into the quantity dialog with visitor 9402, saved; approved, listed among the approved orders with credit
    ' control, its tick clicked and invoiced. Once; returns the invoice's number.
    Friend Shared Function Sold() As Integer
        Entered()
        If J.Rows("Select 1 From Fact Where TypeNo = 12 And DetailCode1 = 9401").Length = 0 Then
            J.Screen(Of FrmSalesManager)("مديريت فروش",
                Sub(M)
                    NewOrder(M, "9401", Sub(E)
                                            Assert.Empty(Ordered(E, "Z9401", "3"))
                                            Assert.Empty(Ordered(E, "Z9402", "2"))
                                            Assert.Equal({"Z9401 3 1000", "Z9402 2 2000"}, Basket(E))
                                            Assert.Equal({"آیا برای ثبت مطمئن هستید؟"}, Dialogs.Answering(Sub() J.Click(E, "btnOk")))
                                        End Sub)
                    Dim G = CType(Members.Field(M, "gridBasket"), Janus.Windows.GridEX.GridEX)
                    Assert.Empty(Dialogs.Answering(Sub() J.Click(M, "radMenuItem1")))
                    G.Row = Enumerable.Range(0, G.RowCount).Single(Function(I) Convert.ToString(G.GetRow(I).Cells("DetailCode1").Value) = "9401")
                    Assert.Equal("اطلاعاتی جهت نمایش موجود نیست", Dialogs.Answering(Sub() J.Click(M, "radMenuItem7")).Last)
                    Dim Ok = CType(Members.Field(M, "gridOkOrder"), Janus.Windows.GridEX.GridEX)
                    Assert.Empty(Dialogs.Answering(Sub() CType(Members.Field(M, "radMenuRetMain"), ToolStripMenuItem).DropDownItems(0).PerformClick()))
                    Dim R = Enumerable.Range(0, Ok.RowCount).Single(Function(I) Convert.ToString(Ok.GetRow(I).Cells("DetailCode1").Value) = "9401")
                    Assert.Equal("^_^", Convert.ToString(Ok.GetRow(R).Cells("ErrorDesc").Value))
                    ZenriRiaJobs4Tests.ClickCell(Ok, R, 1)
                    Assert.Contains("فاکتور با موفقیت ثبت شد", Dialogs.Answering(Sub() J.Click(M, "radMenuItem13")))
                End Sub)
        End If
        Return CInt(J.Rows("Select FactNo From Fact Where TypeNo = 12 And DetailCode1 = 9401")(0))
    End Function

    ' The order of 9401 to its invoice (Sold): a sale invoice of 7000 by visitor 9402 with its delivery (1803); "چاپ A4 / فاکتور فروش" previews its lines; on
    ' مدیریت فاکتورهای برگشتی 4 x Z9401 is refused (3 sold) and 1 x Z9401 taken back (a return invoice of 1000 and its receipt), then the return deleted there.
    ' The warehouse's stock (10 of each received) follows: 7 and 8 after the sale, 8 of Z9401 after the return, 7 again once it is deleted.
    <Fact>
    Public Sub OrderIsInvoicedPrintedAndPartReturned()
        Dim No = Sold()
        Dim Stock = Function() J.Rows("Select GoodCode, Stock From GoodStock Where InvCode = 1 And GoodCode In (N'Z9401', N'Z9402') Order By GoodCode")
        Assert.Equal({"Z9401 7", "Z9402 8"}, Stock())
        Assert.Equal({"9402 Z9401 3 7000", "9402 Z9402 2 7000"}, J.Rows("Select f.DetailCode2, i.GoodCode, i.Amount, f.FactPrice From Fact f Join FactItem1 i On i.TypeNo = f.TypeNo And i.FinancYear = f.FinancYear And i.FactNo = f.FactNo Where f.TypeNo = 12 And f.DetailCode1 = 9401 Order By i.GoodCode"))
        Assert.Equal({"1803 Z9401 3", "1803 Z9402 2"}, J.Rows("Select h.TypeNo, d.GoodCode, d.Amount From GoodRecDlvH h Join GoodRecDlv d On d.idRD = h.idRD Where h.RDType = 2 And h.DetailCode = 9401 Order By d.GoodCode"))
        J.Screen(Of FrmSalesManager)("مديريت فروش",
            Sub(M)
                CType(Members.Field(M, "ucCustomerFact"), UCSelector).ID = "9401"
                CType(Members.Field(M, "jalnetixCalendar3"), JALNETIXCalendar).TextDate = Pub1.curDate
                CType(Members.Field(M, "jalnetixCalendar4"), JALNETIXCalendar).TextDate = Pub1.curDate
                Assert.Empty(Dialogs.Answering(Sub() J.Click(M, "radMenuItem16")))
                Dim G = CType(Members.Field(M, "gridFact"), Janus.Windows.GridEX.GridEX)
                G.Row = 0
                G.GetRow(0).IsChecked = True
                Assert.Empty(Dialogs.Answering(Sub() J.Click(M, "radMenuItem26")))
                Dim V = Application.OpenForms.Cast(Of Form).Last
                Dim Cells = V.Controls.OfType(Of DataGridView).Single.Rows.Cast(Of DataGridViewRow).Select(Function(R) R.Cells.Cast(Of DataGridViewCell).Select(Function(C) CStr(C.Value)).ToArray).ToList
                V.Close()
                Dim Head = Cells.First(Function(R) R.Contains("GoodCode"))
                Assert.Equal({"Z9401 3", "Z9402 2", "Z9401 3", "Z9402 2"}, Cells.Where(Function(R) R(Array.IndexOf(Head, "GoodCode")) Like "Z940#").Select(Function(R) R(Array.IndexOf(Head, "GoodCode")) & " " & R(Array.IndexOf(Head, "Amount"))))
            End Sub)
        J.Screen(Of FrmFactReturnHeader)("مدیریت فاکتورهای برگشتی",
            Sub(H)
                Dialogs.Answering(Of FrmFactReturnEntry)(Sub() J.Click(H, "radMenuItem2"),
                    Sub(E)
                        Dim DS = CType(Members.Field(E, "ucDS"), UCSelector)
                        J.Pick(CType(Members.Field(DS, "btnSelect"), Button), "1")
                        CType(Members.Field(DS, "btnUp"), Button).PerformClick()
                        Assert.Equal("1", DS.ID.Trim)
                        J.Pick(CType(Members.Field(CType(Members.Field(E, "ucCustomer"), UCSelector), "btnSelect"), Button), "9401")
                        Dim G = CType(Members.Field(E, "gridFactProd"), Janus.Windows.GridEX.GridEX)
                        Dim Row = Enumerable.Range(0, G.RowCount).Single(Function(I) CStr(G.GetRow(I).Cells("GoodCode").Value) = "Z9401")
                        G.GetRow(Row).Cells("RetQty").Value = 4
                        Assert.Equal({"تعداد برگشتی نباید از تعداد قابل برگشت بیشتر باشد"}, Dialogs.Answering(Sub() J.Click(E, "btnCheck")))
                        G.GetRow(Row).Cells("RetQty").Value = 1
                        Assert.Empty(Dialogs.Answering(Sub() J.Click(E, "btnCheck")))
                        Dialogs.Answering(Of FrmConfirmFactReturn)(Sub() J.Click(E, "btnOk"), Sub(F) Dialogs.Answering(Sub() J.Click(F, "btnOk")))
                    End Sub)
                Dim L = CType(Members.Field(H, "gridBasket"), Janus.Windows.GridEX.GridEX)
                Assert.Equal({"9401 " & No & " 1000"}, Enumerable.Range(0, L.RowCount).Select(Function(I) String.Format("{0} {1} {2}", L.GetRow(I).Cells("DetailCode1").Value, L.GetRow(I).Cells("BaseFactNo").Value, L.GetRow(I).Cells("Total").Value)))
                Assert.Equal({"Z9401 1 1000"}, J.Rows("Select i.GoodCode, i.Amount, i.Fee From Fact f Join FactItem1 i On i.TypeNo = f.TypeNo And i.FinancYear = f.FinancYear And i.FactNo = f.FactNo Where f.TypeNo = 13 And f.DetailCode1 = 9401"))
                Assert.Equal({"1810 Z9401 1"}, J.Rows("Select h.TypeNo, d.GoodCode, d.Amount From GoodRecDlvH h Join GoodRecDlv d On d.idRD = h.idRD Where h.FactType = 13 And h.DetailCode = 9401"))
                Assert.Equal({"Z9401 8", "Z9402 8"}, Stock())
                L.Row = 0
                Assert.Equal({"آیا برای حذف برگشتی مطمئن هستید؟"}, Dialogs.Answering(Sub() J.Click(H, "radMenuItem4")))
            End Sub)
        Assert.Empty(J.Rows("Select 1 From Fact Where TypeNo = 13 And DetailCode1 = 9401"))
        Assert.Equal({"Z9401 7", "Z9402 8"}, Stock())
    End Sub

    ' 005's sales-manager window (انبار, "مدیریت فروش") over the working day: 9401's approved order of 7000, the goods sold on its invoice, no promotion given, the
    ' day's receipt (101, 20 goods) and sale delivery (1803, 5 goods), the sales of supplier 9431 (the goods' group); a range before the day finds nothing in any of them.
    <Fact>
    Public Sub SalesManagerWindowReportsTheOrder()
        Sold()
        InvAccCostingTests.FromRibbon(Of Inv.frmSaleMan)("مدیریت فروش",
            Sub(S)
                Assert.Equal({"9401 7000"}, SaleManJobsTests.Report(S, "تایید درخواست", {"DetailCode1", "SumPrice"}))
                Assert.Equal({"Z9401 3 3000", "Z9402 2 4000"}, SaleManJobsTests.Report(S, "گزارش تجمعی کالا", {"GoodCode", "Amount", "Price"}))
                Assert.Empty(SaleManJobsTests.Report(S, "گزارش جوایز و تخیفات", {"PromotionID"}))
                Assert.Equal({"1 101 1 20", "1 1803 1 5"}, SaleManJobsTests.Report(S, "گزارش اسناد انبار", {"InvCode", "TypeNo", "DocCount", "Amount"}))
                Assert.Equal({"9431 7000 0"}, SaleManJobsTests.Report(S, "گزارش فروش تامين کنندگان در سطح فاکتور", {"SupplierID", "Price", "RetPrice"}))
                For Each B In {"تایید درخواست", "گزارش تجمعی کالا", "گزارش جوایز و تخیفات", "گزارش اسناد انبار", "گزارش فروش تامين کنندگان در سطح فاکتور"}
                    Assert.Empty(SaleManJobsTests.Report(S, B, New String() {}, "1405/01/01", "1405/01/02"))
                Next
            End Sub, "انبار")
    End Sub
End Class
