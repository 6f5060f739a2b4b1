Imports JMPUB
Imports Xunit
Imports ZenriRia
Imports ZenriRia.DistributionSystem.Sales
Imports J = Tests.ZenriRiaJobsTests

' 011's "پخش" screens by hand: the order entry's boxes, the customer request's save button, the ticks of multi-pick lookups.
Public Class ZenriRiaJobs4Tests
    ' A left click where the user sees cell (Col, Row) of grid G.
    Friend Shared Sub ClickCell(ByVal G As DataGridView, ByVal Row As Integer, ByVal Col As Integer)
        Dim R = G.GetCellDisplayRectangle(Col, Row, False)
        Dim A As New MouseEventArgs(MouseButtons.Left, 1, R.X + R.Width \ 2, R.Y + R.Height \ 2, 0)
        Members.Invoke(G, "OnMouseDown", A)
        Members.Invoke(G, "OnMouseUp", A)
        Members.Invoke(G, "OnMouseClick", A)
    End Sub

    ' The control of form F that a click at the middle of C's rectangle R (C's own coordinates) lands on.
    Private Shared Function Hit(ByVal F As Form, ByVal C As Control, ByVal R As Rectangle) As Control
        Return F.GetChildAtPoint(F.PointToClient(C.PointToScreen(New Point(R.X + R.Width \ 2, R.Y + R.Height \ 2))))
    End Function

    ' Customer Code's row listed on "تعریف مشتریان", edited: his particular Field typed and saved.
    Friend Shared Sub Edited(ByVal Code As String, ByVal Field As String, ByVal Value As String)
        J.Screen(Of ZenriRia.DistributionSystem.Customer.FrmCustomerHeader)("تعریف مشتریان",
            Sub(H)
                Dialogs.Answering(Sub() J.Click(H, "radMenuItem1"))
                Dim G = CType(Members.Field(H, "gridBatch"), Janus.Windows.GridEX.GridEX)
                G.Row = Enumerable.Range(0, G.RowCount).Single(Function(I) Convert.ToString(G.GetRow(I).Cells("DetailAccCode").Value) = Code)
                J.Click(H, "radMenuItem3")
                J.EnterCustomer("", "", Field, Value)
            End Sub)
    End Sub

    ' New order (مديريت فروش, new), visitor 9402 put in the visitors' group on the detail account screen and made 9401's on "تعریف مشتریان": a click on
    ' the centre, visitor and customer boxes and on the goods' first row reaches them; each picked with its button, two goods in the basket, saved;
    ' approved, its tick clicked among the approved orders and invoiced: a sale invoice of 7000.
    <Fact>
    Public Sub OrderIsEnteredOnItsBoxesApprovedAndInvoiced()
        J.Parties()
        Edited("9401", "ActArea", "9402")
        J.Screen(Of FrmSalesManager)("مديريت فروش",
            Sub(M)
                Dialogs.Answering(Of FrmOrderEntry)(Sub() J.Click(M, "radMenuItem2"),
                    Sub(E)
                        For Each U In {"ucDS", "ucVisitor", "ucCustomer"}
                            Dim S = CType(Members.Field(E, U), UCSelector)
                            Assert.Same(S, Hit(E, S, S.ClientRectangle))
                            J.Pick(CType(Members.Field(S, "btnSelect"), Button), If(U = "ucDS", "1", If(U = "ucVisitor", "9402", "9401")))
                        Next
                        Dim P = CType(Members.Field(E, "gridProd"), Janus.Windows.GridEX.GridEX)
                        Assert.Same(Members.Field(E, "radGroupBox2"), Hit(E, P, New Rectangle(0, P.ColumnHeadersHeight, P.Width, P.RowTemplate.Height)))
                        Dim Lines = CType(Members.Field(E, "dtprodpro"), DataTable)
                        Lines.Rows.Add("Z9401", 3D, 1000D) : Lines.Rows.Add("Z9402", 2D, 2000D)
                        Dialogs.Answering(Sub() J.Click(E, "btnOk"))
                        E.Close()
                    End Sub)
                Dim G = CType(Members.Field(M, "gridBasket"), Janus.Windows.GridEX.GridEX)
                Dialogs.Answering(Sub() J.Click(M, "radMenuItem1"))
                G.Row = Enumerable.Range(0, G.RowCount).Single(Function(I) Convert.ToString(G.GetRow(I).Cells("DetailCode1").Value) = "9401")
                Dialogs.Answering(Sub() J.Click(M, "radMenuItem7"))
                Dim Ok = CType(Members.Field(M, "gridOkOrder"), Janus.Windows.GridEX.GridEX)
                Dialogs.Answering(Sub() J.Click(M, "radMenuRetMain"))
                ClickCell(Ok, Enumerable.Range(0, Ok.RowCount).Single(Function(I) Convert.ToString(Ok.GetRow(I).Cells("DetailCode1").Value) = "9401"), 1)
                Dialogs.Answering(Sub() J.Click(M, "radMenuItem13"))
            End Sub)
        Assert.Equal({"1 9402 Z9401 3 7000", "1 9402 Z9402 2 7000"}, J.Rows("Select h.InvCode, f.DetailCode2, i.GoodCode, i.Amount, f.FactPrice From Fact f Join FactItem1 i On i.TypeNo = f.TypeNo And i.FinancYear = f.FinancYear And i.FactNo = f.FactNo" &
                                                                           " Join GRDBHeader h On h.idGRDB = f.idGRDB Where f.TypeNo = 12 And f.DetailCode1 = 9401 Order By i.GoodCode"))
    End Sub

    ' A customer request (new): its "ثبت" button lies inside its panel where the user sees it; clicked with nothing chosen it asks for the parties.
    <Fact>
    Public Sub RequestShowsItsSaveButton()
        J.Parties()
        J.Screen(Of FrmOrderTempHeader)("مدیریت درخواست های مشتری (چاپ پیش فاکتور بدون کنترل موجودی)",
            Sub(H)
                Dialogs.Answering(Of FrmOrderTempEntry)(Sub() J.Click(H, "radMenuItem2"),
                    Sub(E)
                        Dim B = J.Btn(E, "ثبت")
                        Assert.True(B.Parent.ClientRectangle.Contains(B.Bounds))
                        Assert.Equal({"مرکز توزیع، مشتری، ویزیتور و نوع را انتخاب نمایید"}, Dialogs.Answering(Sub() B.PerformClick()))
                        E.Close()
                    End Sub)
            End Sub)
    End Sub

    ' A sale ban (مدیریت ممنوع الفروش کالا, new): centre 1 and Z9401 ticked with a click in the multi-pick lookups and saved.
    <Fact>
    Public Sub BanTakesTheGoodsAndCentresTickedInTheLookups()
        J.Parties()
        J.Screen(Of FrmProhibitGoodSaleHeader)("مدیریت ممنوع الفروش کالا",
            Sub(H)
                Dialogs.Answering(Of FrmProhibitGoodSaleEntry)(Sub() J.Click(H, "radMenuItem2"),
                    Sub(D)
                        CType(Members.Field(D, "cmbPGroup"), ComboBox).SelectedValue = 3
                        For Each P In {({"انتخاب مشمولین", "1"}), ({"انتخاب کالا", "Z9401"})}
                            Dialogs.Answering(Of ZenriRia.UC.FrmShowDataSelector)(Sub() J.Btn(D, P(0)).PerformClick(),
                                Sub(S)
                                    J.Click(S, "uiButton1")
                                    Assert.True(S.Visible)
                                    Dim G = CType(Members.Field(S, "gridEX1"), Janus.Windows.GridEX.GridEX)
                                    ClickCell(G, Enumerable.Range(0, G.RowCount).Single(Function(I) CStr(G.GetRow(I).Cells("ID").Value).Trim = P(1)), 0)
                                    J.Click(S, "uiButton1")
                                End Sub)
                        Next
                        J.Btn(D, "ثبت").PerformClick()
                    End Sub)
            End Sub)
        Assert.Equal({"Z9401 1 3"}, J.Rows("Select GoodCode, LTrim(RTrim(PCode)), PGroupID From S_ProhibitGoodSale Where GoodCode Like N'Z94%'"))
    End Sub

    ' Sale bans of Z9401 and Z9402 to centre 1, listed for today, Z9402's cancelled (ابطال): "برگشت ابطال همه" brings it back and leaves Z9401 active;
    ' "ابطال همه" then cancels both.
    <Fact>
    Public Sub BansAreAllReactivatedAndAllCancelled()
        J.Parties()
        J.Screen(Of FrmProhibitGoodSaleHeader)("مدیریت ممنوع الفروش کالا",
            Sub(H)
                For Each G In {"Z9401", "Z9402"}
                    Dialogs.Answering(Of FrmProhibitGoodSaleEntry)(Sub() J.Click(H, "radMenuItem2"),
                        Sub(D)
                            CType(Members.Field(D, "cmbPGroup"), ComboBox).SelectedValue = 3
                            J.Pick(J.Btn(D, "انتخاب مشمولین"), "1")
                            J.Pick(J.Btn(D, "انتخاب کالا"), G)
                            J.Btn(D, "ثبت").PerformClick()
                        End Sub)
                Next
                CType(Members.Field(H, "startdate"), JALNETIXCalendar).TextDate = Pub1.curDate
                CType(Members.Field(H, "enddate"), JALNETIXCalendar).TextDate = Pub1.curDate
                J.Click(H, "radMenuItem1")
                Dim P = CType(Members.Field(H, "gridProd"), Janus.Windows.GridEX.GridEX)
                P.Row = Enumerable.Range(0, P.RowCount).Single(Function(I) Convert.ToString(P.GetRow(I).Cells("GoodCode").Value) = "Z9402")
                Dialogs.Answering(Sub() J.Click(H, "radMenuItem4"))
                Assert.Equal({"Z9401 1", "Z9402 2"}, J.Rows("Select GoodCode, StatusID From S_ProhibitGoodSale Where GoodCode Like N'Z94%' Order By GoodCode"))
                Assert.Empty(Dialogs.Answering(Sub() J.Click(H, "enuEbtaleHameRet")).Skip(1))
                Assert.Equal({"Z9401 1", "Z9402 1"}, J.Rows("Select GoodCode, StatusID From S_ProhibitGoodSale Where GoodCode Like N'Z94%' Order By GoodCode"))
                Assert.Empty(Dialogs.Answering(Sub() J.Click(H, "enuEbtaleHame")).Skip(1))
            End Sub)
        Assert.Equal({"Z9401 2", "Z9402 2"}, J.Rows("Select GoodCode, StatusID From S_ProhibitGoodSale Where GoodCode Like N'Z94%' Order By GoodCode"))
    End Sub
End Class
