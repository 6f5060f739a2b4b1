Imports JMPUB
Imports InvAcc
Imports Xunit

' The reports 008_Buy and 006_Sale open by number, from their ribbon screens: the sales circulars' filter (597001)
' and the goods distribution sheet (970007).
Public Class BuySaleTests
    ' Types Value into the first value cell of field row Row of the parameter screen opened last.
    Private Shared Function Typed(ByVal Row As Integer, ByVal Value As String) As frmReportGenerator
        Dim G = Application.OpenForms.OfType(Of frmReportGenerator).Last
        G.reportField.StartEditing(Row, 4)
        G.reportField.EditText = Value
        G.reportField.FinishEditing()
        Return G
    End Function

    ' A good code returned by the filter screen leaves only the circular holding it, and its rows load on the next move.
    <Fact>
    Public Sub CircularFilterKeepsTheCircularOfTheFilteredGood()
        Ui.Run(Sub()
                   TestDb.LoggedIn()
                   ' 008's circular screens (frmCircular) list only goods of category 11: the circulars of goods 1001, 1002 (category 1) go in by SQL
                   SQLLib.ExecuteX("Delete From GoodAward Where AId In (9901, 9902) Delete From GoodAwardH Where AId In (9901, 9902)" &
                                   " Insert Into GoodAwardH (AId, InDate, FromDate, ToDate, InvClass, Aref) Values (9901, 20100, 20100, 20200, 1, N'0')" &
                                   " Insert Into GoodAwardH (AId, InDate, FromDate, ToDate, InvClass, Aref) Values (9902, 20110, 20110, 20210, 1, N'0')" &
                                   " Insert Into GoodAward (AId, GoodCode, gcount, gaward) Values (9901, N'1001', 10, 1)" &
                                   " Insert Into GoodAward (AId, GoodCode, gcount, gaward) Values (9902, N'1002', 20, 2)")
               End Sub)
        MainTests.FromRibbon("خريد", "بخشنامه جايزه تعدادي فروش",
                             Sub(F)
                                 Dim C = CType(F, Buy.frmCircular)
                                 Try
                                     Assert.Empty(Dialogs.Answering(Sub() C.TlbFilter.PerformClick()))
                                     Typed(6, "1001").returnButton.PerformClick()
                                     Assert.Empty(Dialogs.Answering(Sub() C.BindingNavigatorMoveLastItem.PerformClick()))
                                     Assert.Equal(1, C.HeaderSource.Count)
                                     Assert.Equal(9901, CInt(C.HeaderSource.Current("AId")))
                                     Assert.Equal({"1001", "10", "1"}, {C.FlexDetail.TextMatrix(1, 1), C.FlexDetail.TextMatrix(1, 2), C.FlexDetail.TextMatrix(1, 3)})
                                 Finally
                                     Dsc_Srch.fvpCond = ""
                                 End Try
                             End Sub)
    End Sub

    ' The sheet of one sender's distribution shows the goods of the invoices that sender delivered, and no other.
    <Fact>
    Public Sub DistributionSheetShowsTheGoodsOfTheSendersInvoices()
        Ui.Run(Sub()
                   TestDb.LoggedIn()
                   For Each N As Integer In {9201, 9202}
                       SQLLib.ExecuteX("Delete From FactDeliveries Where TypeNo = 12 And idFact = " & N & " Delete From FactItem1 Where TypeNo = 12 And FactNo = " & N & " Delete From Fact Where TypeNo = 12 And FactNo = " & N &
                                       " Insert Into Fact (TypeNo, FinancYear, FactNo, FactDate, StrDate, DetailCode1, InvCode) Values (12, N'1405', " & N & ", 20360, N'1405/09/24', 1001, 1)" &
                                       " Insert Into FactItem1 (TypeNo, FinancYear, FactNo, FactRowId, GoodCode, Amount) Values (12, N'1405', " & N & ", 1, N'1001', 5)" &
                                       " Insert Into FactDeliveries (TypeNo, FinancYear, idFact, STATUS, StrDate, Sender, receiver) Values (12, N'1405', " & N & ", 1, GETDATE(), N'" & If(N = 9201, "راننده الف", "راننده ب") & "', N'مشتري')")
                   Next
                   SQLLib.ExecuteX("Insert Into FactItem1 (TypeNo, FinancYear, FactNo, FactRowId, GoodCode, Amount) Values (12, N'1405', 9201, 2, N'1002', 7)")
               End Sub)
        MainTests.FromRibbon("فروش", "توزیع کالا",
                             Sub(F)
                                 Dim D = CType(F, Sale.frmDist)
                                 Assert.Empty(Dialogs.Answering(Sub() D.CmdChapToziKala.PerformClick()))
                                 Dim G = Typed(4, "راننده الف")
                                 Try
                                     Assert.Empty(Dialogs.Answering(Sub() G.viewButton.PerformClick()))
                                     Dim V = Application.OpenForms.OfType(Of frmreportview).Single
                                     Dim Rows = CType(V.viewGrid.DataSource, DataTable).Rows.Cast(Of DataRow).Select(Function(R) R("FactNo") & " " & R("GoodCode") & " " & R("Amount")).ToArray
                                     V.Close()
                                     Assert.Equal({"9201 1001 5", "9201 1002 7"}, Rows)
                                 Finally
                                     G.Close()
                                 End Try
                             End Sub)
    End Sub
End Class
