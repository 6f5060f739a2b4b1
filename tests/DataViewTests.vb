Imports JMPUB
Imports InvAcc
Imports Xunit

' frmDataView, the archive viewer that frmMain's ribbon opens in six modes: it lists the year's archive rows by date,
' and its right-click View opens the focused row's document in that document's own screen.
Public Class DataViewTests
    ' Opens the mode from the ribbon, lists by date, focuses the row whose Key column holds Value and hands the viewer to Check.
    Private Shared Sub Listed(ByVal Button As String, ByVal Key As String, ByVal Value As Object, ByVal Check As Action(Of frmDataView))
        MainTests.FromRibbon("حسابداري انبار", Button, Sub(F)
            Dim D = CType(F, frmDataView)
            D.RadSelDocType.SelectedIndex = 0
            Assert.Empty(Dialogs.Answering(Sub() D.CmdRet.PerformClick()))
            D.EqGrid.FocusedRowHandle = Enumerable.Range(0, D.EqGrid.RowCount).Single(Function(R) Equals(D.EqGrid.GetRowCellValue(R, Key), Value))
            Check(D)
        End Sub)
    End Sub

    ' Runs View on the focused row and returns the document screen it opened.
    Private Shared Function Viewed(Of T As Form)(ByVal D As frmDataView) As T
        Assert.Empty(Dialogs.Answering(Sub() Members.Invoke(D, "MnuGoodRecdlv_Click", D, EventArgs.Empty)))
        Return Application.OpenForms.OfType(Of T).Single
    End Function

    ' Receipt 9101 and delivery 9101 of warehouse 1, one line of good 1001 each.
    Private Shared Sub SeedReceiptAndDelivery()
        Ui.Run(AddressOf TestDb.LoggedIn)
        For Each T In {1, 2}
            SQLLib.ExecuteX("If Not Exists (Select * From GoodRecDlvH Where RDType = " & T & " And FinancYear = N'1405' And RDNo = 9101) Begin " &
                            "Insert Into GoodRecDlvH (RDType, FinancYear, InvCode, RDNo, TypeNo, RDDate, StrDate, Description) Values (" & T & ", N'1405', 1, 9101, " & (T * 100 + 1) & ", 20100, N'1405/01/11', N'آرشيو " & T & "') " &
                            "Insert Into GoodRecDlv (idRD, RDType, FinancYear, InvCode, RDNo, ItemRow, GoodCode, Amount, Fee, Price) Select idRD, RDType, FinancYear, InvCode, RDNo, 1, N'1001', " & (T + 3) & ", 20, " & (T + 3) * 20 & " From GoodRecDlvH Where RDType = " & T & " And FinancYear = N'1405' And RDNo = 9101 End")
        Next
    End Sub

    <Fact>
    Public Sub VoucherArchiveListsTheVoucherAndViewOpensItInTheVoucherScreen()
        Ui.Run(AddressOf TestDb.LoggedIn)
        SQLLib.ExecuteX("If Not Exists (Select * From A_AccDocuments Where FinancYear = N'1405' And TempDocNo = 9101) Begin " &
                        "Insert Into A_AccDocuments (FinancYear, TempDocNo, DocDesc, DocDate, strDocDate, SystemCode, UserCode) Values (N'1405', 9101, N'سند آرشيو خريد و فروش كالاي انبار مركزي براي دوره اول سال مالي جاري', 20100, N'1405/01/11', 3, 1) " &
                        "Insert Into A_AccDocItems (FinancYear, TempDocNo, AstAccCode, ArticleDesc, DebtPrice, CredPrice) Values (N'1405', 9101, 11101, N'بدهكار آرشيو', 700, 0) " &
                        "Insert Into A_AccDocItems (FinancYear, TempDocNo, AstAccCode, ArticleDesc, DebtPrice, CredPrice) Values (N'1405', 9101, 61101, N'بستانكار آرشيو', 0, 700) End")
        Listed("مرور اسناد", "ArticleDesc", "بستانكار آرشيو", Sub(D)
            Assert.Equal(2, Enumerable.Range(0, D.EqGrid.RowCount).Count(Function(R) Equals(D.EqGrid.GetRowCellValue(R, "TempDocNo"), 9101)))
            Assert.Equal("سند آرشيو خريد و فروش كالاي انبار مركزي براي دوره اول سال مالي جاري", D.EqGrid.GetFocusedRowCellValue("DocDesc"))
            Dim V = Viewed(Of RP.frmDocumentRecodring)(D)
            Try
                Assert.Equal("9101", V.TempDocNo.Text)
                Assert.Equal({"بدهكار آرشيو", "بستانكار آرشيو"}, {V.fgList.TextMatrix(1, 6), V.fgList.TextMatrix(2, 6)})
            Finally
                V.Close()
            End Try
        End Sub)
    End Sub

    <Fact>
    Public Sub ReceiptAndDeliveryArchivesListTheirVoucherAndViewOpensItInGoodInOut()
        SeedReceiptAndDelivery()
        For Each M In {New With {.Button = "مرور رسيدها", .RDType = 1S}, New With {.Button = "مرور حواله ها", .RDType = 2S}}
            Listed(M.Button, "RDNo", 9101, Sub(D)
                Assert.Equal(M.RDType, D.EqGrid.GetFocusedRowCellValue("RDType"))
                Assert.Equal("آرشيو " & M.RDType, D.EqGrid.GetFocusedRowCellValue("Description"))
                Dim V = Viewed(Of frmGoodInOut)(D)
                Try
                    Assert.Equal("9101", V.mseRDNo.Text)
                    Assert.Equal("1001", V.vsfGoodList.TextMatrix(1, 5))
                Finally
                    V.Close()
                End Try
            End Sub)
        Next
    End Sub

    <Fact>
    Public Sub BaseArchiveListsTheBaseAndViewOpensItInTheBaseScreen()
        Ui.Run(AddressOf TestDb.LoggedIn)
        SQLLib.ExecuteX("If Not Exists (Select * From BaseType Where TypeNo = 1801) Insert Into BaseType (TypeNo, TypeDsc) Values (1801, N'درخواست تاييد شده')")
        SQLLib.ExecuteX("If Not Exists (Select * From GRDBHeader Where TypeNo = 1801 And FinancYear = N'1405' And RDBaseNo = 9101) Begin " &
                        "Insert Into GRDBHeader (TypeNo, FinancYear, RDBaseNo, BaseDate, StrDate, InvCode, Description) Values (1801, N'1405', 9101, 20100, N'1405/01/11', 1, N'مبناي آرشيو') " &
                        "Insert Into GoodRDBase (TypeNo, FinancYear, RDBaseNo, ItemRow, GoodCode, Amount, Fee) Values (1801, N'1405', 9101, 1, N'1002', 4, 10) End")
        Listed("مرور مبناها", "RDBaseNo", 9101, Sub(D)
            Assert.Equal("مبناي آرشيو", D.EqGrid.GetFocusedRowCellValue("Description"))
            Assert.Equal(40.0, CDbl(D.EqGrid.GetFocusedRowCellValue("Price")))
            Dim V = Viewed(Of frmGRDB)(D)
            Try
                Assert.Equal("9101", V.RDBaseNo.Text)
                Assert.Contains("1002", Enumerable.Range(0, V.fgList.Cols).Select(Function(C) V.fgList.TextMatrix(1, C)))
            Finally
                V.Close()
            End Try
        End Sub)
    End Sub

    <Fact>
    Public Sub InvoiceArchiveListsTheInvoiceWithItsDeliveryAndViewOpensTheInvoice()
        SeedReceiptAndDelivery()
        SQLLib.ExecuteX("If Not Exists (Select * From Fact Where TypeNo = 12 And FinancYear = N'1405' And FactNo = 9101) Begin " &
                        "Insert Into Fact (TypeNo, FinancYear, FactNo, FactDate, StrDate, InvCode, FactPrice, Description) Values (12, N'1405', 9101, 20100, N'1405/01/11', 1, 100, N'فاكتور آرشيو') " &
                        "Insert Into FactItem1 (TypeNo, FinancYear, FactNo, FactRowId, GoodCode, Amount, Price, RD_UID) Select 12, N'1405', 9101, 1, N'1001', 5, 100, RD_UID From GoodRecDlv Where RDType = 2 And FinancYear = N'1405' And RDNo = 9101 End")
        Listed("مرور فاكتورها", "FactNo", 9101, Sub(D)
            Assert.Equal("فاكتور فروش", D.EqGrid.GetFocusedRowCellValue("TypeDsc"))
            Assert.Equal("انبار مركزي", D.EqGrid.GetFocusedRowCellValue("InvName"))
            Dim V = Viewed(Of frmFact)(D)
            Try
                Assert.Equal("9101", V.FactNo.Text)
                Assert.Equal("100", V.FactPrice.Text)
                Assert.Contains("1001", Enumerable.Range(0, V.fgList.Cols).Select(Function(C) V.fgList.TextMatrix(1, C)))
            Finally
                V.Close()
            End Try
        End Sub)
    End Sub

    ' A received cheque whose status went from "in collection" to "collected": the archive shows its last status;
    ' View looks for an invoice number the row does not carry, so it opens nothing.
    <Fact>
    Public Sub StatusChangeArchiveListsTheChequesLastStatus()
        Ui.Run(AddressOf TestDb.LoggedIn)
        SQLLib.ExecuteX("If Not Exists (Select * From RecPay Where FinancYear = N'1405' And DevID = 2 And ReceiveNo = 9101) Begin " &
                        "Insert Into RecPay (FinancYear, DevID, ReceiveNo, RPCode, ReceiveDate, StrReceiveDate, Price, CheqNo, strCheqDate) Values (N'1405', 2, 9101, 1, 20100, N'1405/01/11', 500, 778899, N'1405/02/01') " &
                        "Insert Into R_RPStatus (idRP, FinancYear, DevID, ReceiveNo, StatusCode, StatusDate, StrStatusDate) Select idRP, FinancYear, DevID, ReceiveNo, 1, 20100, N'1405/01/11' From RecPay Where FinancYear = N'1405' And DevID = 2 And ReceiveNo = 9101 " &
                        "Insert Into R_RPStatus (idRP, FinancYear, DevID, ReceiveNo, StatusCode, StatusDate, StrStatusDate) Select idRP, FinancYear, DevID, ReceiveNo, 2, 20110, N'1405/01/21' From RecPay Where FinancYear = N'1405' And DevID = 2 And ReceiveNo = 9101 End")
        Listed("مرور تغيير وضعيتها", "ReceiveNo", 9101, Sub(D)
            Assert.Equal("وصول شده", D.EqGrid.GetFocusedRowCellValue("StatusName"))
            Assert.Equal(778899L, CLng(D.EqGrid.GetFocusedRowCellValue("CheqNo")))
            Dim Before = Application.OpenForms.Count
            Assert.Empty(Dialogs.Answering(Sub() Members.Invoke(D, "MnuGoodRecdlv_Click", D, EventArgs.Empty)))
            Assert.Equal(Before, Application.OpenForms.Count)
        End Sub)
    End Sub

    ' The receipt's change log (frmGoodInOut's "changes" button) shows the archive the triggers kept: its insert, then an edit.
    <Fact>
    Public Sub ReceiptChangeLogListsItsInsertAndItsEdit()
        SeedReceiptAndDelivery()
        SQLLib.ExecuteX("Update GoodRecDlvH Set SerialNo = N'S-9101' Where RDType = 1 And FinancYear = N'1405' And RDNo = 9101")
        MainTests.FromRibbon("حسابداري انبار", "رسيد انبار", Sub(F)
            Dim G = CType(F, frmGoodInOut)
            G.mseFinancYear.Text = "1405" : G.txtInvCode.Text = "1" : G.mseRDNo.Text = "9101"
            Dim Log As New List(Of String)
            Dialogs.Answering(Of frmDataView)(Sub() G.CmdDocChanges.PerformClick(), Sub(D)
                Log.AddRange(Enumerable.Range(0, D.EqGrid.RowCount).Select(Function(R) Convert.ToString(D.EqGrid.GetRowCellValue(R, "SAction")) & ":" & Convert.ToString(D.EqGrid.GetRowCellValue(R, "SerialNo"))))
                D.Close()
            End Sub)
            Assert.Contains("ایجاد:", Log)
            Assert.Contains("اصلاح:S-9101", Log)
        End Sub)
    End Sub
End Class
