' Tests of the sales manager that drive its forms and then check the database. Each test first
' runs Parties to reset customer 9301, visitor 9302 and goods Z9301/Z9302, and may seed an open
' order with Order. Manager opens FrmSalesManager from the ribbon and calls its handlers by name,
' answering any dialogs. Rows then reads the saved rows back as space-joined strings. The invoice
' test has to approve the order first, because only the approved request (1801) can be invoiced.
Imports JMPUB
Imports Xunit
Imports ZenriRia
Imports ZenriRia.DistributionSystem.Sales

' 011's sales manager (ribbon "پخش" / "مديريت فروش"): customer orders entered (FrmOrderEntry), edited, approved and turned into invoices.
Public Class ZenriRiaTests
    ' Customer 9301 (visitor 9302), goods Z9301/Z9302; no order, approval or invoice of them left.
    Private Shared Sub Parties()
        Ui.Run(Sub()
                   TestDb.LoggedIn()
                   ' Child rows go before their parents: FactItem1 is found through Fact, and
                   ' Fact_ref through GRDBHeader, so those subqueries still match when they run.
                   SQLLib.ExecuteX("Delete From FactItem1 Where Exists (Select 1 From Fact f Where f.TypeNo = FactItem1.TypeNo And f.FinancYear = FactItem1.FinancYear And f.FactNo = FactItem1.FactNo And f.DetailCode1 = 9301)" &
                                   " Delete From Fact Where DetailCode1 = 9301 Delete From Fact_ref Where idGRDB In (Select idGRDB From GRDBHeader Where DetailCode1 = 9301)" &
                                   " Delete From GoodRDBase Where GoodCode In (N'Z9301', N'Z9302') Delete From GRDBHeader Where DetailCode1 = 9301" &
                                   " Delete From A_DetailAccIdent Where DetailAccCode In (9301, 9302) Delete From Good Where GoodCode In (N'Z9301', N'Z9302')" &
                                   " Insert Into A_DetailAccIdent (DetailAccCode, DetailAccDesc) Values (9301, N'مشتري سفارش')" &
                                   " Insert Into A_DetailAccIdent (DetailAccCode, DetailAccDesc) Values (9302, N'ويزيتور سفارش')" &
                                   " Insert Into Good (GoodCode, GoodName, SaleFee) Values (N'Z9301', N'كالاي يك', 1000)" &
                                   " Insert Into Good (GoodCode, GoodName, SaleFee) Values (N'Z9302', N'كالاي دو', 2000)")
               End Sub)
    End Sub

    ' An open order (1805) of today for 9301 at centre 1, settlement 1, with 3 x Z9301 at 1000; returns its RDBaseNo.
    Private Shared Function Order() As Integer
        Dim No As Integer
        Ui.Run(Sub()
                   ' The first four characters of curDate are used as the FinancYear key, both
                   ' here and in the later queries.
                   Dim Y = Pub1.curDate.Substring(0, 4)
                   ' Takes the next number after the highest 1805 number of that year, or 1 when
                   ' there is none; a maximum of 7 gives 8.
                   No = CInt(TestDb.Scalar("Select IsNull(Max(RDBaseNo), 0) + 1 From GRDBHeader Where TypeNo = 1805 And FinancYear = N'" & Y & "'"))
                   ' The header and its single row share TypeNo, FinancYear and RDBaseNo, which is
                   ' the key the tests join on.
                   SQLLib.ExecuteX("Insert Into GRDBHeader (TypeNo, FinancYear, RDBaseNo, BaseDate, StrDate, DetailCode1, DetailCode2, InvCode, TGCode) Values (1805, N'" & Y & "', " & No & ", " & Pub1.curDateN & ", N'" & Pub1.curDate & "', 9301, 9302, 1, 1)" &
                                   " Insert Into GoodRDBase (TypeNo, FinancYear, RDBaseNo, ItemRow, GoodCode, Amount, Fee) Values (1805, N'" & Y & "', " & No & ", 1, N'Z9301', 3, 1000)")
               End Sub)
        Return No
    End Function

    Private Shared Function Rows(ByVal Sql As String) As String()
        Dim R As String() = Nothing
        ' Each row's values are joined with single spaces in column order, so 1805, 9301, 9302, 1,
        ' Z9301, 3, 1000 becomes "1805 9301 9302 1 Z9301 3 1000"; a bit column reads "True".
        Ui.Run(Sub() R = SQLLib.SelectX(Sql).Rows.Cast(Of DataRow).Select(Function(D) String.Join(" ", D.ItemArray)).ToArray)
        Return R
    End Function

    ' The manager, its order list of today loaded and the row of order No current.
    Private Shared Sub Manager(ByVal Check As Action(Of FrmSalesManager, Janus.Windows.GridEX.GridEX), Optional ByVal No As Integer = 0, Optional ByVal Grid As String = "gridBasket", Optional ByVal Load As String = "radMenuItem1_Click")
        MainTests.FromRibbon("پخش", "مديريت فروش",
                             Sub(F)
                                 Dim M = CType(F, FrmSalesManager)
                                 ' The caller picks the grid: gridBasket lists orders and
                                 ' gridOkOrder lists approved requests.
                                 Dim G = CType(Members.Field(M, Grid), Janus.Windows.GridEX.GridEX)
                                 ' When No is 0, nothing is loaded or selected, and Check gets the
                                 ' form as it opened.
                                 If No <> 0 Then
                                     ' The load handler must finish without showing any dialog.
                                     Assert.Empty(Dialogs.Answering(Sub() Members.Invoke(M, Load, Nothing, EventArgs.Empty)))
                                     ' Single fails the test if no row, or more than one row,
                                     ' carries the order number; the matching row becomes current
                                     ' for the handlers that act on it.
                                     G.Row = Enumerable.Range(0, G.RowCount).Single(Function(I) CInt(G.GetRow(I).Cells("RDBaseNo").Value) = No)
                                 End If
                                 Check(M, G)
                             End Sub)
    End Sub

    ' New order: centre, customer, visitor and two basket lines saved as a request 1805 with its rows.
    <Fact>
    Public Sub NewOrderIsSavedWithItsLines()
        Parties()
        Manager(Sub(M, G)
                    ' This handler opens FrmOrderEntry, and the inner lambda fills it in while it
                    ' is open.
                    Dialogs.Answering(Of FrmOrderEntry)(Sub() Members.Invoke(M, "radMenuItem2_Click", Nothing, EventArgs.Empty),
                                                        Sub(E)
                                                            E.DSID = "1" : E.Customer = "9301" : E.VisitorID = "9302"
                                                            Dim Lines = CType(Members.Field(E, "dtprodpro"), DataTable)
                                                            ' Values go in by column position: good code,
                                                            ' quantity, fee.
                                                            Lines.Rows.Add("Z9301", 3D, 1000D) : Lines.Rows.Add("Z9302", 2D, 2000D)
                                                            ' Saving may raise confirmation dialogs, which are
                                                            ' answered so the save goes through.
                                                            Dialogs.Answering(Sub() Members.Invoke(E, "btnOk_Click", Nothing, EventArgs.Empty))
                                                        End Sub)
                End Sub)
        ' Sorting by GoodCode fixes the order of the expected lines; both lines sit under a single
        ' 1805 header.
        Assert.Equal({"1805 9301 9302 1 Z9301 3 1000", "1805 9301 9302 1 Z9302 2 2000"},
                     Rows("Select h.TypeNo, h.DetailCode1, h.DetailCode2, h.InvCode, b.GoodCode, b.Amount, b.Fee From GRDBHeader h Join GoodRDBase b On b.TypeNo = h.TypeNo And b.FinancYear = h.FinancYear And b.RDBaseNo = h.RDBaseNo Where h.DetailCode1 = 9301 Order By b.GoodCode"))
    End Sub

    ' Edit of a listed order: its line changed and a line added replace the order's rows.
    <Fact>
    Public Sub EditedOrderReplacesItsLines()
        Parties()
        ' The order is seeded first so the manager's list contains it.
        Dim No = Order()
        Manager(Sub(M, G)
                    Dialogs.Answering(Of FrmOrderEntry)(Sub() Members.Invoke(M, "radMenuItem3_Click", Nothing, EventArgs.Empty),
                                                        Sub(E)
                                                            Dim Lines = CType(Members.Field(E, "dtprodpro"), DataTable)
                                                            ' Row 0 holds the seeded Z9301 line, and its
                                                            ' quantity goes from 3 to 5.
                                                            Lines.Rows(0)("ProdQty") = 5D : Lines.Rows.Add("Z9302", 2D, 2000D)
                                                            Dialogs.Answering(Sub() Members.Invoke(E, "btnOk_Click", Nothing, EventArgs.Empty))
                                                        End Sub)
                End Sub, No)
        ' Only the two new lines may remain, so a leftover "Z9301 3 1000" row would fail the test.
        Assert.Equal({"Z9301 5 1000", "Z9302 2 2000"}, Rows("Select GoodCode, Amount, Fee From GoodRDBase Where TypeNo = 1805 And RDBaseNo = " & No & " And FinancYear = N'" & Pub1.curDate.Substring(0, 4) & "' Order By GoodCode"))
    End Sub

    ' Approval of a listed order: an approved request (1801) based on it with its rows, and the order closed.
    <Fact>
    Public Sub ApprovalMakesAnApprovedRequestOfTheOrder()
        Parties()
        Dim No = Order()
        ' This handler approves the current row, which Manager positioned on order No.
        Manager(Sub(M, G) Dialogs.Answering(Sub() Members.Invoke(M, "radMenuItem7_Click", Nothing, EventArgs.Empty)), No)
        ' BaseNo ties the 1801 request to the order's RDBaseNo; the quantity and fee are copied
        ' unchanged.
        Assert.Equal({"1801 9301 Z9301 3 1000"}, Rows("Select h.TypeNo, h.DetailCode1, b.GoodCode, b.Amount, b.Fee From GRDBHeader h Join GoodRDBase b On b.TypeNo = h.TypeNo And b.FinancYear = h.FinancYear And b.RDBaseNo = h.RDBaseNo Where h.TypeNo = 1801 And h.BaseNo = " & No & " And h.DetailCode1 = 9301"))
        Assert.Equal({"True"}, Rows("Select CompFlag From GRDBHeader Where TypeNo = 1805 And DetailCode1 = 9301 And RDBaseNo = " & No))
    End Sub
    ' Invoice of a checked approved request, its settlement set to "نامشخص" (none): a sale invoice (12) of the request with its rows, and the request's credit flag set.
    <Fact>
    Public Sub InvoiceIsIssuedForTheApprovedRequest()
        Parties()
        Dim No = Order()
        Manager(Sub(M, G) Dialogs.Answering(Sub() Members.Invoke(M, "radMenuItem7_Click", Nothing, EventArgs.Empty)), No)
        ' Parties removed every earlier header of 9301, so the only 1801 row is the one just made.
        Dim Ok = CInt(Rows("Select RDBaseNo From GRDBHeader Where TypeNo = 1801 And DetailCode1 = 9301")(0))
        Manager(Sub(M, G)
                    ' Column 1 is the check box that marks the request for invoicing.
                    G.CurrentRow.Cells(1).Value = True
                    G.CurrentRow.Cells("TGCode").Value = DBNull.Value
                    Dialogs.Answering(Sub() Members.Invoke(M, "radMenuItem13_Click", Nothing, EventArgs.Empty))
                End Sub, Ok, "gridOkOrder", "radMenuRetMain_Click")
        ' FactPrice 3000 is 3 x 1000. The invoice reaches the request through idGRDB and carries
        ' the visitor 9302 as DetailCode2.
        Assert.Equal({"12 9302 Z9301 3 1000 3000"}, Rows("Select f.TypeNo, f.DetailCode2, i.GoodCode, i.Amount, i.Fee, f.FactPrice From Fact f Join FactItem1 i On i.TypeNo = f.TypeNo And i.FinancYear = f.FinancYear And i.FactNo = f.FactNo Join GRDBHeader h On h.idGRDB = f.idGRDB Where h.TypeNo = 1801 And f.DetailCode1 = 9301"))
        ' After invoicing, Desc3 holds "1" as the request's credit flag.
        Assert.Equal({"1"}, Rows("Select Desc3 From GRDBHeader Where TypeNo = 1801 And DetailCode1 = 9301"))
    End Sub
End Class
