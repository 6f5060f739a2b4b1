Imports JMPUB
Imports InvAcc
Imports Xunit

' Costing tail of inventory accounting (013_InvAcc) from frmMain's ribbon: consignment to final, in-transit difference, product costing,
' material shares, price-circular adjustments.
Public Class InvAccCosting4Tests
    ' Clicks a button of the inventory-accounting tab and hands the screen it opened to Check (no error dialog on the way).
    Private Shared Sub FromRibbon(Of T As Form)(ByVal Button As String, ByVal Check As Action(Of T))
        MainTests.FromRibbon("حسابداري انبار", Button, Sub(F) Check(CType(F, T)))
    End Sub

    ' A control the screen keeps private, by its name.
    Private Shared Function Ctl(Of T As Control)(ByVal F As Form, ByVal Name As String) As T
        Return CType(F.Controls.Find(Name, True)(0), T)
    End Function

    ' Supplier group Code (detail account Code) under the consignment suppliers' group 416, holding the goods of category Code; returns its GId.
    Private Shared Function Supplier(ByVal Code As Integer) As Integer
        SQLLib.ExecuteX("Delete From A_DetailAccIdent Where DetailAccCode = " & Code & " Delete From GoodGroup Where Capacity = " & Code &
                        " Insert Into A_DetailAccIdent (DetailAccCode, DetailAccDesc, DetailClass) Values (" & Code & ", N'تامين كننده آزمون', 1)" &
                        " Insert Into GoodGroup (GName, PGId, Capacity) Values (N'تامين كننده آزمون', 416, " & Code & ")")
        Dim GId As Integer = CInt(TestDb.Scalar("Select GID From GoodGroup Where Capacity = " & Code))
        SQLLib.ExecuteX("Update Good Set GID = " & GId & " Where CatCode = " & Code)
        Return GId
    End Function

    ' The goods of supplier 9741 delivered in Azar (9741-1: 4 at its receipt fee 100) are drafted; the fee typed 120 makes the price 480;
    ' the draft is saved, its voucher debits stock and credits the supplier 480 on the month's last day; the saved draft is then refused a
    ' change until the voucher is deleted; the draft is deleted.
    <Fact>
    Public Sub ConsignmentSalesOfTheMonthBecomeAFinalPurchaseVoucher()
        Dim GId As Integer
        Ui.Run(Sub()
                   InvAccCostingTests.Seed(9741, 97401)
                   GId = Supplier(9741)
               End Sub)
        Dim Draft As Func(Of String) = Function() String.Join(" ", SQLLib.SelectX("Select GoodCode, PSaleAmount, PSaleFee, PSalePrice, IsNull(TempDocNo, 0) From I_AmaniToGhati Where GID = " & GId).Rows.Cast(Of DataRow).Select(Function(R) String.Join("/", R.ItemArray)))
        Try
            FromRibbon(Of frmConvertDocAtoG)("سند تبدیل امانی به قطعی",
                       Sub(F)
                           Dim G = F.fgList
                           F.CmbCompany.SelectedIndex = CType(F.CmbCompany.DataSource, DataTable).Rows.IndexOf(CType(F.CmbCompany.DataSource, DataTable).Select("GId = " & GId)(0))
                           Ctl(Of ComboBox)(F, "FMonth").SelectedIndex = 8
                           F.CmdRet.PerformClick()
                           Assert.Equal(3, G.Rows)
                           Assert.Equal({"9741-1", "4", "100", "400"}, {G.TextMatrix(2, 5), G.TextMatrix(2, 7), G.TextMatrix(2, 8), G.TextMatrix(2, 9)})
                           G.Select(2, 8) : G.StartEditing(2, 8) : G.EditText = "120" : G.FinishEditing()
                           Assert.Equal({"480", "480"}, {G.TextMatrix(2, 9), G.TextMatrix(2, 19)})
                           Assert.Equal({".ثبت موقت انجام شد"}, InvAccCostingTests.SayingYes(Sub() F.okbutton.PerformClick()).ToArray())
                           Assert.Equal("9741-1/4/120/480/0", Draft())
                           Assert.Equal({" عمليات انجام شد "}, InvAccCostingTests.SayingYes(Sub() F.CmdDocIns.PerformClick()).ToArray())
                           Dim DocNo As String = G.TextMatrix(2, 21)
                           Assert.Equal("11101:480/0 11301:0/480", String.Join(" ", SQLLib.SelectX("Select AstAccCode, DebtPrice, CredPrice From A_AccDocItems Where FinancYear = N'1405' And TempDocNo = " & DocNo & " Order By idRow").Rows.Cast(Of DataRow).Select(Function(R) R(0) & ":" & CDec(R(1)) & "/" & CDec(R(2)))))
                           Assert.Equal("1405/09/30 9741", String.Join(" ", SQLLib.SelectX("Select D.strDocDate, I.DetailAccCode From A_AccDocuments D Join A_AccDocItems I On I.FinancYear = D.FinancYear And I.TempDocNo = D.TempDocNo Where D.FinancYear = N'1405' And D.TempDocNo = " & DocNo & " And I.CredPrice > 0").Rows(0).ItemArray))
                           Assert.Contains(InvAccCostingTests.SayingYes(Sub() F.okbutton.PerformClick()), Function(S) S.Contains(DocNo & " .در سیستم موجود است"))
                           Assert.Contains(".حذف سند انجام شد", InvAccCostingTests.SayingYes(Sub() F.CmdDocDel.PerformClick()))
                           Assert.Equal(0, CInt(TestDb.Scalar("Select Count(*) From A_AccDocuments Where FinancYear = N'1405' And TempDocNo = " & DocNo)))
                           Assert.Equal("9741-1/4/120/480/0", Draft())
                           InvAccCostingTests.SayingYes(Sub() F.CmdDelAll.PerformClick())
                       End Sub)
            Assert.Equal("", Draft())
        Finally
            Ui.Run(Sub() SQLLib.ExecuteX("Delete From I_AmaniToGhati Where GID = " & GId & " Delete From GoodGroup Where GID = " & GId & " Delete From A_DetailAccIdent Where DetailAccCode = 9741"))
        End Try
    End Sub
End Class
