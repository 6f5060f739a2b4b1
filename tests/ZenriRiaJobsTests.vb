Imports JMPUB
Imports Xunit
Imports ZenriRia
Imports ZenriRia.DistributionSystem.Sales

' 011's "پخش" screens beyond the sales manager's orders: invoice list, customers and credit, bans, promotions, reports, the A4 invoice.
Public Class ZenriRiaJobsTests
    ' Customer 9401 (visitor 9402), goods Z9401/Z9402; none of their orders or invoices left. Settlement type 1 offered to orders (014's type groups).
    Private Shared Sub Parties()
        Ui.Run(Sub()
                   TestDb.LoggedIn()
                   SQLLib.ExecuteX("Delete From FactItem1 Where Exists (Select 1 From Fact f Where f.TypeNo = FactItem1.TypeNo And f.FinancYear = FactItem1.FinancYear And f.FactNo = FactItem1.FactNo And f.DetailCode1 = 9401)" &
                                   " Delete From Fact Where DetailCode1 = 9401 Delete From Fact_ref Where idGRDB In (Select idGRDB From GRDBHeader Where DetailCode1 = 9401)" &
                                   " Delete From GoodRDBase Where GoodCode In (N'Z9401', N'Z9402') Delete From GRDBHeader Where DetailCode1 = 9401" &
                                   " Delete From CompanyPersonIdent Where CompanyCode = 9401 Delete From S_ProhibitGoodSale Where GoodCode In (N'Z9401', N'Z9402')" &
                                   " Delete From A_DetailAccIdent Where DetailAccCode In (9401, 9402) Delete From Good Where GoodCode In (N'Z9401', N'Z9402')" &
                                   " Insert Into A_DetailAccIdent (DetailAccCode, DetailAccDesc) Values (9401, N'مشتري پخش')" &
                                   " Insert Into A_DetailAccIdent (DetailAccCode, DetailAccDesc) Values (9402, N'ويزيتور پخش')" &
                                   " Insert Into Good (GoodCode, GoodName, SaleFee) Values (N'Z9401', N'كالاي پخش يك', 1000)" &
                                   " Insert Into Good (GoodCode, GoodName, SaleFee) Values (N'Z9402', N'كالاي پخش دو', 2000)" &
                                   " If Not Exists (Select 1 From TypeGroups Where TGCode = 1) Insert Into TypeGroups (TGCode, TGName) Values (1, N'نقدي')" &
                                   " If Not Exists (Select 1 From TypeGroupsAccess Where TypeMode = 1 And TypeNo = 1805) Insert Into TypeGroupsAccess (TypeMode, TypeNo, TGCode) Values (1, 1805, 1)")
               End Sub)
    End Sub

    Private Shared Function Rows(ByVal Sql As String) As String()
        Dim R As String() = Nothing
        Ui.Run(Sub() R = SQLLib.SelectX(Sql).Rows.Cast(Of DataRow).Select(Function(D) String.Join(" ", D.ItemArray)).ToArray)
        Return R
    End Function

    ' The screen of ribbon button Button on tab "پخش", as T.
    Private Shared Sub Screen(Of T As Form)(ByVal Button As String, ByVal Check As Action(Of T))
        MainTests.FromRibbon("پخش", Button, Sub(F) Check(CType(F, T)))
    End Sub

    ' An order of 9401 with 3 x Z9401 and 2 x Z9402 entered, approved and invoiced in the sales manager; returns the invoice's FactNo.
    Private Shared Function Invoiced() As Integer
        Screen(Of FrmSalesManager)("مديريت فروش",
            Sub(M)
                Dialogs.Answering(Of FrmOrderEntry)(Sub() Members.Invoke(M, "radMenuItem2_Click", Nothing, EventArgs.Empty),
                                                    Sub(E)
                                                        E.DSID = "1" : E.Customer = "9401" : E.VisitorID = "9402"
                                                        Dim Lines = CType(Members.Field(E, "dtprodpro"), DataTable)
                                                        Lines.Rows.Add("Z9401", 3D, 1000D) : Lines.Rows.Add("Z9402", 2D, 2000D)
                                                        Dialogs.Answering(Sub() Members.Invoke(E, "btnOk_Click", Nothing, EventArgs.Empty))
                                                    End Sub)
                Dim G = CType(Members.Field(M, "gridBasket"), Janus.Windows.GridEX.GridEX)
                Dialogs.Answering(Sub() Members.Invoke(M, "radMenuItem1_Click", Nothing, EventArgs.Empty))
                G.Row = Enumerable.Range(0, G.RowCount).Single(Function(I) CStr(G.GetRow(I).Cells("DetailCode1").Value) = "9401")
                Dialogs.Answering(Sub() Members.Invoke(M, "radMenuItem7_Click", Nothing, EventArgs.Empty))
                Dim Ok = CType(Members.Field(M, "gridOkOrder"), Janus.Windows.GridEX.GridEX)
                Dialogs.Answering(Sub() Members.Invoke(M, "radMenuRetMain_Click", Nothing, EventArgs.Empty))
                Ok.Row = Enumerable.Range(0, Ok.RowCount).Single(Function(I) CStr(Ok.GetRow(I).Cells("DetailCode1").Value) = "9401")
                Ok.CurrentRow.Cells(1).Value = True
                Dialogs.Answering(Sub() Members.Invoke(M, "radMenuItem13_Click", Nothing, EventArgs.Empty))
            End Sub)
        Return CInt(Rows("Select FactNo From Fact Where TypeNo = 12 And DetailCode1 = 9401")(0))
    End Function

    ' The invoice list (مدیریت فاکتورهای فروش): today's invoices of the customer typed, its lines on view, its print previews its rows.
    <Fact>
    Public Sub InvoiceListShowsViewsAndPrintsTheInvoice()
        Parties()
        Dim No = Invoiced()
        Screen(Of FrmFactHeader)("مدیریت فاکتورهای فروش",
            Sub(F)
                Dim G = CType(Members.Field(F, "gridBasket"), Janus.Windows.GridEX.GridEX)
                CType(Members.Field(F, "ucCustomer"), UCSelector).ID = "9401"
                Assert.Empty(Dialogs.Answering(Sub() CType(Members.Field(F, "radMenuItem1"), ToolStripItem).PerformClick()))
                Assert.Equal({No & " 9401 9402 7000"}, Enumerable.Range(0, G.RowCount).Select(Function(I) String.Join(" ", {"FactNo", "DetailCode1", "DetailCode2", "Total"}.Select(Function(C) G.GetRow(I).Cells(C).Value))).ToArray)
                G.Row = 0
                Dim Lines As String() = Nothing
                Dialogs.Answering(Of FrmShowFactDetail)(Sub() CType(Members.Field(F, "radMenuItem5"), ToolStripItem).PerformClick(),
                                                        Sub(D)
                                                            Dim DG = CType(Members.Field(D, "grid"), Janus.Windows.GridEX.GridEX)
                                                            Lines = Enumerable.Range(0, DG.RowCount).Select(Function(I) String.Format("{0} {1}", DG.GetRow(I).Cells("GoodCode").Value, DG.GetRow(I).Cells("Amount").Value)).ToArray
                                                            D.Close()
                                                        End Sub)
                Assert.Equal({"Z9401 3", "Z9402 2"}, Lines)
                Assert.Empty(Dialogs.Answering(Sub() CType(Members.Field(F, "radMenuItem8"), ToolStripItem).PerformClick()))
                Dim V = Application.OpenForms.Cast(Of Form).Single(Function(X) X.Text.EndsWith("SaleFact4.rpt"))
                Dim T = CType(V.Controls.OfType(Of DataGridView).Single.DataSource, DataTable)
                V.Close()
                Assert.Equal({"Z9401 3", "Z9402 2"}, T.Rows.Cast(Of DataRow).Select(Function(R) String.Format("{0} {1}", R("GoodCode"), R("Amount"))).ToArray)
            End Sub)
    End Sub
End Class
