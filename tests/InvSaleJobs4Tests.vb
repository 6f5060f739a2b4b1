' Seeds customers, goods and approved sale requests directly into the tables, issues automatic
' invoices for them on the invoice screen after picking them in its search dialog, and checks the
' resulting invoice lines by joining Fact to FactItem1 on type, year and invoice number. One test
' pauses issuing with a click queued before Calculate and resumes it with a second Calculate. The
' location test builds a good, two locations and a two-line receipt through their screens, places
' one line at a location, and checks both the receipt lines and the location's stock. Rows turns
' query results into space-joined strings for the asserts.
Imports JMPUB
Imports Xunit

' 006_Sale automatic invoices (ribbon "فروش") and 005_Inv locations (ribbon "انبار"); codes 94xx are this file's own.
Public Class InvSaleJobs4Tests
    ''' <summary>
    ''' Friend makes it callable from other classes of the test assembly; each row becomes its
    ''' values joined by spaces, and NULL gives "", so (NULL, 3) reads " 3".
    ''' </summary>
    Friend Shared Function Rows(ByVal Sql As String) As String()
        Dim T As DataTable = Nothing
        Ui.Run(Sub() T = SQLLib.SelectX(Sql))
        Return T.Rows.Cast(Of DataRow).Select(Function(R) String.Join(" ", R.ItemArray)).ToArray
    End Function

    ' Automatic invoices (frmFactAuto): two approved requests of today are picked in the search dialog (one row each, with
    ' its number, customer and total), issued, and each gets its sale invoice; a second issue of the same list is refused on its rows.
    <Fact>
    Public Sub AutomaticInvoicesAreIssuedForTheApprovedRequestsPicked()
        Dim Y As String = Nothing
        Ui.Run(Sub()
                   TestDb.LoggedIn()
                   ' The year is the first four characters of the current date; for 1405/01/11 it
                   ' is 1405.
                   Y = Pub1.curDate.Substring(0, 4)
                   ' Invoice items are deleted while their Fact rows still exist, since the Exists
                   ' test finds them through Fact; Fact_ref is likewise cleared through GRDBHeader
                   ' before those headers go.
                   SQLLib.ExecuteX("Delete From FactItem1 Where Exists (Select 1 From Fact f Where f.TypeNo = FactItem1.TypeNo And f.FinancYear = FactItem1.FinancYear And f.FactNo = FactItem1.FactNo And f.DetailCode1 In (9401, 9402))" &
                                   " Delete From Fact Where DetailCode1 In (9401, 9402) Delete From Fact_ref Where idGRDB In (Select idGRDB From GRDBHeader Where DetailCode1 In (9401, 9402))" &
                                   " Delete From GoodRDBase Where GoodCode In (N'Z9401', N'Z9402') Delete From GRDBHeader Where DetailCode1 In (9401, 9402)" &
                                   " Delete From A_DetailAccIdent Where DetailAccCode In (9401, 9402) Delete From Good Where GoodCode In (N'Z9401', N'Z9402')" &
                                   " Insert Into A_DetailAccIdent (DetailAccCode, DetailAccDesc) Values (9401, N'مشتري اول')" &
                                   " Insert Into A_DetailAccIdent (DetailAccCode, DetailAccDesc) Values (9402, N'مشتري دوم')" &
                                   " Insert Into Good (GoodCode, GoodName, SaleFee) Values (N'Z9401', N'كالاي يك', 1000)" &
                                   " Insert Into Good (GoodCode, GoodName, SaleFee) Values (N'Z9402', N'كالاي دو', 2000)")
                   For Each K In {1, 2}
                       ' Each request takes the next free number of type 1801 for the year; on an
                       ' empty year IsNull makes it 1.
                       Dim No = CInt(TestDb.Scalar("Select IsNull(Max(RDBaseNo), 0) + 1 From GRDBHeader Where TypeNo = 1801 And FinancYear = N'" & Y & "'"))
                       ' Request K belongs to customer 9400 + K and holds K of Z9401 and one
                       ' Z9402. At fees of 1000 and 2000, customer 9401 totals 1000 + 2000 = 3000
                       ' and customer 9402 totals 2000 + 2000 = 4000, which are the totals listed
                       ' below.
                       SQLLib.ExecuteX("Insert Into GRDBHeader (TypeNo, FinancYear, RDBaseNo, BaseDate, StrDate, DetailCode1, InvCode, CompFlag, UserCode) Values (1801, N'" & Y & "', " & No & ", " & Pub1.curDateN & ", N'" & Pub1.curDate & "', " & (9400 + K) & ", 1, 0, 1)" &
                                       " Insert Into GoodRDBase (TypeNo, FinancYear, RDBaseNo, ItemRow, GoodCode, Amount) Values (1801, N'" & Y & "', " & No & ", 1, N'Z9401', " & K & ")" &
                                       " Insert Into GoodRDBase (TypeNo, FinancYear, RDBaseNo, ItemRow, GoodCode, Amount) Values (1801, N'" & Y & "', " & No & ", 2, N'Z9402', 1)")
                   Next
               End Sub)
        Dim Listed As String() = Nothing, Again As String() = Nothing
        MainTests.FromRibbon("فروش", "صدور فاکتور",
                             Sub(F)
                                 Dim A = CType(F, Sale.frmFactAuto)
                                 Dim G = A.flxGRDB
                                 Dialogs.Answering(Of Sale.frmCustomBaseSearchNested)(Sub() A.cmdLoadData.PerformClick(),
                                                                                     Sub(S)
                                                                                         ' An empty customer code filters on no customer, so
                                                                                         ' every pending request is listed.
                                                                                         S.DetailCode1.Text = "" : S.CmdFilter.PerformClick()
                                                                                         For I = 1 To S.fgList.Rows - 1
                                                                                             ' Column 1 becomes "True" only on a request's
                                                                                             ' subtotal row whose name in column 8 begins with
                                                                                             ' the customers' shared word, and every detail line
                                                                                             ' gets "False".
                                                                                             S.fgList.set_TextMatrix(I, 1, CStr(S.fgList.get_IsSubtotal(I) AndAlso S.fgList.get_TextMatrix(I, 8).StartsWith("مشتري ")))
                                                                                         Next
                                                                                         S.cmdOk.PerformClick()
                                                                                     End Sub)
                                 ' Columns 4 and 10 give each picked request's customer and total.
                                 Listed = Enumerable.Range(1, G.Rows - 1).Select(Function(I) G.get_TextMatrix(I, 4) & " " & G.get_TextMatrix(I, 10)).ToArray
                                 ' Trim makes whitespace around the message text not matter.
                                 Assert.Equal({"صدور فاکتور انجام شد"}, Dialogs.Answering(Sub() A.cmdCalculate.PerformClick()).Select(Function(T) T.Trim))
                                 Again = Dialogs.Answering(Sub()
                                                               A.CmdRefresh.PerformClick()
                                                               A.cmdCalculate.PerformClick()
                                                           End Sub).ToArray
                                 ' After the second run, column 8 of every row must contain the
                                 ' word the screen writes for an already-issued request.
                                 Assert.All(Enumerable.Range(1, G.Rows - 1), Sub(I) Assert.Contains("قبلا", G.get_TextMatrix(I, 8)))
                             End Sub)
        Assert.Equal({"مشتري اول 3000", "مشتري دوم 4000"}, Listed)
        ' Each invoice line keeps the quantity of its request and the good's sale fee.
        Assert.Equal({"9401 Z9401 1 1000", "9401 Z9402 1 2000", "9402 Z9401 2 1000", "9402 Z9402 1 2000"},
                     Rows("Select f.DetailCode1, i.GoodCode, i.Amount, i.Fee From Fact f Join FactItem1 i On i.TypeNo = f.TypeNo And i.FinancYear = f.FinancYear And i.FactNo = f.FactNo Where f.TypeNo = 12 And f.DetailCode1 In (9401, 9402) Order By f.DetailCode1, i.GoodCode"))
    End Sub
    ' Automatic invoices paused (frmFactAuto): Pause clicked while the events are pumped on the first pending row stops before that
    ' row is sent; Calculate again goes on from it and issues its invoice.
    <Fact>
    Public Sub AutomaticInvoicePausedOnItsRowIsIssuedOnTheNextRun()
        Ui.Run(Sub()
                   TestDb.LoggedIn()
                   Dim Y = Pub1.curDate.Substring(0, 4)
                   ' The request takes the next free number of type 1801 for the year.
                   Dim No = CInt(TestDb.Scalar("Select IsNull(Max(RDBaseNo), 0) + 1 From GRDBHeader Where TypeNo = 1801 And FinancYear = N'" & Y & "'"))
                   SQLLib.ExecuteX("Insert Into A_DetailAccIdent (DetailAccCode, DetailAccDesc) Values (9421, N'خريدار مكث')" &
                                   " Insert Into Good (GoodCode, GoodName, SaleFee) Values (N'Z9421', N'كالاي مكث', 1500)" &
                                   " Insert Into GRDBHeader (TypeNo, FinancYear, RDBaseNo, BaseDate, StrDate, DetailCode1, InvCode, CompFlag, UserCode) Values (1801, N'" & Y & "', " & No & ", " & Pub1.curDateN & ", N'" & Pub1.curDate & "', 9421, 1, 0, 1)" &
                                   " Insert Into GoodRDBase (TypeNo, FinancYear, RDBaseNo, ItemRow, GoodCode, Amount) Values (1801, N'" & Y & "', " & No & ", 1, N'Z9421', 2)")
               End Sub)
        Dim Paused As List(Of String) = Nothing, Resumed As List(Of String) = Nothing
        MainTests.FromRibbon("فروش", "صدور فاکتور",
                             Sub(F)
                                 Dim A = CType(F, Sale.frmFactAuto)
                                 Dialogs.Answering(Of Sale.frmCustomBaseSearchNested)(Sub() A.cmdLoadData.PerformClick(),
                                                                                     Sub(S)
                                                                                         S.DetailCode1.Text = "" : S.CmdFilter.PerformClick()
                                                                                         For I = 1 To S.fgList.Rows - 1
                                                                                             ' Only the subtotal row of this test's customer is
                                                                                             ' ticked.
                                                                                             S.fgList.set_TextMatrix(I, 1, CStr(S.fgList.get_IsSubtotal(I) AndAlso S.fgList.get_TextMatrix(I, 8) = "خريدار مكث"))
                                                                                         Next
                                                                                         S.cmdOk.PerformClick()
                                                                                     End Sub)
                                 ' One header row plus the single picked request.
                                 Assert.Equal(2, A.flxGRDB.Rows)
                                 ' the user's click on Pause waits in the queue until the loop pumps the events
                                 Paused = Dialogs.Answering(Sub()
                                                                ' The queued click runs only once Calculate's loop
                                                                ' pumps events, so Pause lands while the first row
                                                                ' is pending.
                                                                A.BeginInvoke(Sub() A.cmdPause.PerformClick())
                                                                A.cmdCalculate.PerformClick()
                                                            End Sub)
                                 ' The second Calculate continues from the paused row.
                                 Resumed = Dialogs.Answering(Sub() A.cmdCalculate.PerformClick())
                             End Sub)
        Assert.Equal({"صدور فاکتور متوقف شد"}, Paused.Select(Function(T) T.Trim))
        Assert.Equal({"صدور فاکتور انجام شد"}, Resumed.Select(Function(T) T.Trim))
        ' A single invoice line, at the quantity 2 of the request and the fee of 1500.
        Assert.Equal({"9421 Z9421 2 1500"},
                     Rows("Select f.DetailCode1, i.GoodCode, i.Amount, i.Fee From Fact f Join FactItem1 i On i.TypeNo = f.TypeNo And i.FinancYear = f.FinancYear And i.FactNo = f.FactNo Where f.TypeNo = 12 And f.DetailCode1 = 9421"))
    End Sub
    ' Locations (frmLocationUpdate): a receipt's two lines are listed by its number, the store's locations beside them; a line placed by
    ' double-click on a location and saved keeps it, and the location's stock shows the amount.
    <Fact>
    Public Sub ReceiptLinePlacedAtALocationIsSavedAndCountsInItsStock()
        ' the good on "معرفي كالا", two locations of warehouse 1 under its node of the locations tree, the receipt of two lines on "رسيد انبار"
        InvAccJobsTests.GoodEntered("Z9411", "كالاي مكان", 1)
        ' Each location dialog takes the next code and name pair in turn, so the first dialog is
        ' given L9411.
        Dim Failed As Exception = Nothing, Names As New Queue(Of String())({({"L9411", "قفسه يك"}), ({"L9412", "قفسه دو"})})
        MainTests.FromRibbon("حسابداري انبار", "تعیین استقرار کالا در انبار", Sub(F)
            Dim T = CType(F, InvAcc.frmLocationTree)
            Assert.Empty(Dialogs.Answering(Of InvAcc.frmModLcn)(Sub()
                                                                    For I = 1 To 2
                                                                        ' Each pass right-clicks the root node and opens a
                                                                        ' new-location dialog from its menu.
                                                                        InvAccJobs2Tests.Clicked(T.TreeView1, T.TreeView1.Nodes(0), MouseButtons.Right)
                                                                        T.pop_new.PerformClick()
                                                                    Next
                                                                End Sub, Sub(E)
                                                                             Dim N = Names.Dequeue()
                                                                             ' An exception from the dialog's callback is kept in
                                                                             ' Failed and rethrown once the screen has closed.
                                                                             InvAccJobs2Tests.WhenActive(E, Sub()
                                                                                                                E.LcnCode.Text = N(0) : E.LcnName.Text = N(1)
                                                                                                                InvAccJobs2Tests.Pressed(E.cmdOk)
                                                                                                            End Sub, Sub(Ex) Failed = Ex)
                                                                         End Sub))
        End Sub)
        If Failed IsNot Nothing Then Throw Failed
        ' One receipt with two lines of Z9411, amounts 5 and 3.
        Dim RNo = GoodInOutTests.Entered("رسيد انبار", "", "Z9411", "5", "Z9411", "3")
        Dim Lines As String() = Nothing, Saved As List(Of String) = Nothing
        MainTests.FromRibbon("انبار", "مدیریت مکان های کالا ...",
                             Sub(F)
                                 ' Held as Object so the form's controls are reached late-bound by
                                 ' name.
                                 Dim L As Object = F
                                 L._opnLoadType_1.Checked = True : L._opnRDType_0.Checked = True
                                 L.txtInvCode.Text = "1" : CType(Members.Field(F, "_RadBatchSel"), DevExpress.XtraEditors.RadioGroup).SelectedIndex = 1
                                 L.txtRDNo.Text = RNo
                                 ' Validating the number loads that receipt.
                                 Members.Invoke(L.txtRDNo, "OnValidating", New System.ComponentModel.CancelEventArgs)
                                 Assert.Empty(Dialogs.Answering(Sub() L.cmdAction(2).PerformClick()))
                                 Dim G = CType(Members.Field(F, "_flxGoodList"), C1.Win.C1FlexGrid.Classic.C1FlexGridClassic), N = CType(Members.Field(F, "_flxLocationList"), C1.Win.C1FlexGrid.Classic.C1FlexGridClassic)
                                 ' Columns 8, 16 and 17 read good, amount and running total: 5
                                 ' then 3, giving 5 then 8.
                                 Lines = Enumerable.Range(1, G.Rows - 1).Select(Function(I) G.get_TextMatrix(I, 8) & " " & G.get_TextMatrix(I, 16) & " " & G.get_TextMatrix(I, 17)).ToArray
                                 G.Row = 1
                                 ' The first location row that is not a subtotal and holds L9411
                                 ' in column 6.
                                 N.Row = Enumerable.Range(1, N.Rows - 1).First(Function(I) Not N.get_IsSubtotal(I) AndAlso N.get_TextMatrix(I, 6) = "L9411")
                                 ' The double-click places the selected good line, row 1, at the
                                 ' selected location.
                                 Members.Invoke(N, "OnDoubleClick", EventArgs.Empty)
                                 Saved = Dialogs.Answering(Sub() L.cmdAction(1).PerformClick())
                             End Sub)
        Assert.Equal({"Z9411 5 5", "Z9411 3 8"}, Lines)
        Assert.Equal({"اصلاحات انجام شد."}, Saved)
        ' The left join keeps the unplaced line, whose empty code gives " 3".
        Assert.Equal({"L9411 5", " 3"}, Rows("Select IsNull(L.LcnCode, N''), D.Amount From GoodRecDlv D Left Join I_Location L On L.LcnID = D.LcnID Where D.GoodCode = N'Z9411' Order By D.ItemRow"))
        ' Only the placed line of 5 counts in the location's stock.
        Assert.Equal({"Z9411 5"}, Rows("Select GoodCode, Stock From GoodStock_Lcn Where LcnCode = N'L9411'"))
    End Sub
End Class
