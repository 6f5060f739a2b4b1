Imports JMPUB
Imports InvAcc
Imports Xunit

' frmDataView, the archive viewer that frmMain's ribbon opens in six modes: it lists the year's archive rows by date,
' and its right-click View opens the focused row's document in that document's own screen.
Public Class DataViewTests
    ' Opens the mode from the ribbon, lists by date, focuses the row whose Key column holds Value (and Key2 Value2) and hands the viewer to Check.
    Private Shared Sub Listed(ByVal Button As String, ByVal Key As String, ByVal Value As Object, ByVal Check As Action(Of frmDataView), Optional ByVal Key2 As String = Nothing, Optional ByVal Value2 As Object = Nothing)
        MainTests.FromRibbon("حسابداري انبار", Button, Sub(F)
            Dim D = CType(F, frmDataView)
            D.RadSelDocType.SelectedIndex = 0
            Assert.Empty(Dialogs.Answering(Sub() D.CmdRet.PerformClick()))
            D.EqGrid.FocusedRowHandle = Enumerable.Range(0, D.EqGrid.RowCount).Single(Function(R) Equals(D.EqGrid.GetRowCellValue(R, Key), Value) AndAlso (Key2 Is Nothing OrElse Equals(D.EqGrid.GetRowCellValue(R, Key2), Value2)))
            Check(D)
        End Sub)
    End Sub

    ' Runs View on the focused row and returns the document screen it opened.
    Private Shared Function Viewed(Of T As Form)(ByVal D As frmDataView) As T
        Assert.Empty(Dialogs.Answering(Sub() Members.Invoke(D, "MnuGoodRecdlv_Click", D, EventArgs.Empty)))
        Return Application.OpenForms.OfType(Of T).Single
    End Function

    ' Receipt and delivery of warehouse 1 described "آرشيو 1" and "آرشيو 2", one line of good 1001 each (5 in, 4 out), entered on their screens
    ' unless there; returns their numbers.
    Private Shared Function Entered() As Integer()
        Ui.Run(AddressOf TestDb.LoggedIn)
        Dim No = Function(T As Integer) CInt(TestDb.Scalar("Select IsNull(Max(RDNo), 0) From GoodRecDlvH Where RDType = " & T & " And Description = N'آرشيو " & T & "'"))
        For Each T In {1, 2}
            If No(T) = 0 Then MainTests.FromRibbon("حسابداري انبار", If(T = 1, "رسيد انبار", "حواله انبار"), Sub(F)
                Dim G = CType(F, frmGoodInOut)
                GoodInOutTests.Shown(Sub() G.cmdNew.PerformClick())
                G.txtDesc.Text = "آرشيو " & T
                Assert.Empty(GoodInOutTests.Shown(Sub()
                                                      GoodInOutTests.Typed(G, 1, 5, "1001") : GoodInOutTests.Typed(G, 1, 13, CStr(6 - T))
                                                      G.cmdSave.PerformClick()
                                                  End Sub))
            End Sub)
        Next
        Return {No(1), No(2)}
    End Function

    ' A voucher of two lines (11101 debtor, 61101 creditor, detail 1001 of the class allowed on 014) typed on 012's "صدور سند".
    <Fact>
    Public Sub VoucherArchiveListsTheVoucherAndViewOpensItInTheVoucherScreen()
        Dim No = 0
        FreshDbJobs2Tests.WarehousesAllowed()
        MaliJobsTests.FromRibbon("صدور سند", Sub(F)
            Dim A = CType(F, Mali.frmAccDocuments)
            A.TempDocNo.Text = "جديد"
            Assert.Empty(Dialogs.Answering(Sub() Members.Invoke(A.TempDocNo, "OnKeyDown", New KeyEventArgs(Keys.Return))))
            A.DocDesc.Text = "سند آرشيو خريد و فروش كالاي انبار مركزي براي دوره اول سال مالي جاري"
            Assert.Empty(Dialogs.Answering(Sub()
                                               BuyConfigJobsTests.Typed(A.fgList, 1, 2, "11101") : BuyConfigJobsTests.Typed(A.fgList, 1, 1, "1001") : BuyConfigJobsTests.Typed(A.fgList, 1, 3, "بدهكار آرشيو") : BuyConfigJobsTests.Typed(A.fgList, 1, 4, "700")
                                               BuyConfigJobsTests.Typed(A.fgList, 2, 2, "61101") : BuyConfigJobsTests.Typed(A.fgList, 2, 1, "1001") : BuyConfigJobsTests.Typed(A.fgList, 2, 3, "بستانكار آرشيو") : BuyConfigJobsTests.Typed(A.fgList, 2, 5, "700")
                                           End Sub))
            Assert.Equal({".ثبت انجام شد"}, MaliJobsTests.Yes(Sub() A.cmdSave.PerformClick()))
            No = CInt(A.TempDocNo.Text)
        End Sub)
        Listed("مرور اسناد", "ArticleDesc", "بستانكار آرشيو", Sub(D)
            Assert.Equal(2, Enumerable.Range(0, D.EqGrid.RowCount).Count(Function(R) Equals(D.EqGrid.GetRowCellValue(R, "TempDocNo"), No)))
            Assert.Equal("سند آرشيو خريد و فروش كالاي انبار مركزي براي دوره اول سال مالي جاري", D.EqGrid.GetFocusedRowCellValue("DocDesc"))
            Dim V = Viewed(Of RP.frmDocumentRecodring)(D)
            Try
                Assert.Equal(CStr(No), V.TempDocNo.Text)
                Assert.Equal({"بدهكار آرشيو", "بستانكار آرشيو"}, {V.fgList.TextMatrix(1, 6), V.fgList.TextMatrix(2, 6)})
            Finally
                V.Close()
            End Try
        End Sub)
    End Sub

    <Fact>
    Public Sub ReceiptAndDeliveryArchivesListTheirVoucherAndViewOpensItInGoodInOut()
        Dim Nos = Entered()
        For Each M In {New With {.Button = "مرور رسيدها", .RDType = 1S}, New With {.Button = "مرور حواله ها", .RDType = 2S}}
            Listed(M.Button, "RDNo", Nos(M.RDType - 1), Sub(D)
                Assert.Equal(M.RDType, D.EqGrid.GetFocusedRowCellValue("RDType"))
                Assert.Equal("آرشيو " & M.RDType, D.EqGrid.GetFocusedRowCellValue("Description"))
                Dim V = Viewed(Of frmGoodInOut)(D)
                Try
                    Assert.Equal(CStr(Nos(M.RDType - 1)), V.mseRDNo.Text)
                    Assert.Equal("1001", V.vsfGoodList.TextMatrix(1, 5))
                Finally
                    V.Close()
                End Try
            End Sub)
        Next
    End Sub

    ' The approved request (1801 no. 1) of 3 x Z9401 and 2 x Z9402 that 011's sales manager makes of 9401's order (ZenriRiaJobs5Tests.Sold).
    <Fact>
    Public Sub BaseArchiveListsTheBaseAndViewOpensItInTheBaseScreen()
        ZenriRiaJobs5Tests.Sold()
        Listed("مرور مبناها", "GoodCode", "Z9401", Sub(D)
            Assert.Equal({"1", "تایید درخواست مشتری", "9401", "3000"}, {CStr(D.EqGrid.GetFocusedRowCellValue("RDBaseNo")), Convert.ToString(D.EqGrid.GetFocusedRowCellValue("TypeDsc")), CStr(D.EqGrid.GetFocusedRowCellValue("DetailCode1")), CStr(CDbl(D.EqGrid.GetFocusedRowCellValue("Price")))})
            Dim V = Viewed(Of frmGRDB)(D)
            Try
                Assert.Equal("1", V.RDBaseNo.Text)
                Assert.Contains("Z9401", Enumerable.Range(0, V.fgList.Cols).Select(Function(C) V.fgList.TextMatrix(1, C)))
            Finally
                V.Close()
            End Try
        End Sub, "TypeNo", 1801S)
    End Sub

    ' The sale invoice of 3 x Z9401 and 2 x Z9402 that 011's sales manager issues with its delivery (ZenriRiaJobs5Tests.Sold).
    <Fact>
    Public Sub InvoiceArchiveListsTheInvoiceWithItsDeliveryAndViewOpensTheInvoice()
        Dim No = ZenriRiaJobs5Tests.Sold()
        Listed("مرور فاكتورها", "GoodCode", "Z9401", Sub(D)
            Assert.Equal(No, D.EqGrid.GetFocusedRowCellValue("FactNo"))
            Assert.Equal("فاكتور فروش", D.EqGrid.GetFocusedRowCellValue("TypeDsc"))
            Assert.Equal("انبار مركزي", D.EqGrid.GetFocusedRowCellValue("InvName"))
            Dim V = Viewed(Of frmFact)(D)
            Try
                Assert.Equal(CStr(No), V.FactNo.Text)
                Assert.Equal("7000", V.FactPrice.Text)
                Assert.Contains("Z9401", Enumerable.Range(0, V.fgList.Cols).Select(Function(C) V.fgList.TextMatrix(1, C)))
            Finally
                V.Close()
            End Try
        End Sub)
    End Sub

    ' A received cheque entered on 007's "دريافت", its status moved from "in collection" to "collected" on "تغيير وضعيت دريافتي":
    ' the archive shows its last status; View looks for an invoice number the row does not carry, so it opens nothing.
    <Fact>
    Public Sub StatusChangeArchiveListsTheChequesLastStatus()
        RPJobsTests.Seeded()
        Dim No = RPJobsTests.ChequeReceived("778899", 500)
        RPJobsTests.FromRibbon("تغيير وضعيت دريافتي", 0, Sub(G)
            Dim F = CType(G, RP.frmStatusChange)
            F.txtCheqNo.Text = "778899"
            Assert.Empty(RPJobsTests.Shown(Sub() F.cmdLoad.PerformClick()))
            Assert.Empty(RPJobsTests.Shown(Sub() F.cnb1.PerformClick()))
            Assert.Equal({"اتمام عملیات"}, RPJobsTests.Shown(Sub() F.cmdOk.PerformClick()))
        End Sub)
        Listed("مرور تغيير وضعيتها", "ReceiveNo", No, Sub(D)
            Assert.Equal("وصول شده", D.EqGrid.GetFocusedRowCellValue("StatusName"))
            Assert.Equal(778899L, CLng(D.EqGrid.GetFocusedRowCellValue("CheqNo")))
            Dim Before = Application.OpenForms.Count
            Assert.Empty(Dialogs.Answering(Sub() Members.Invoke(D, "MnuGoodRecdlv_Click", D, EventArgs.Empty)))
            Assert.Equal(Before, Application.OpenForms.Count)
        End Sub)
        ' The payer and the bank go again: 011's invoice above enters its customer 9401 and visitor 9402 on its own screens.
        Ui.Run(Sub() SQLLib.ExecuteX("Delete From A_DetailAccIdent Where DetailAccCode In (9401, 9402, 9412)"))
    End Sub

    ' The receipt's change log (frmGoodInOut's "changes" button) shows the archive the triggers kept: its insert, then an edit of its description
    ' on the screen, which saves the receipt anew (the old one deleted, the new one inserted).
    <Fact>
    Public Sub ReceiptChangeLogListsItsInsertAndItsEdit()
        Dim No = Entered()(0)
        MainTests.FromRibbon("حسابداري انبار", "رسيد انبار", Sub(F)
            Dim G = CType(F, frmGoodInOut)
            G.mseRDNo.Text = CStr(No)
            Assert.Empty(GoodInOutTests.Shown(Sub() Members.Invoke(G, "mseRDNo_KeyDown", G.mseRDNo, New KeyEventArgs(Keys.Enter))))
            Assert.Empty(GoodInOutTests.Shown(Sub() G.TlbModify.PerformClick()))
            G.txtDesc.Text = "آرشيو اصلاح شده"
            Assert.Empty(GoodInOutTests.Shown(Sub() G.cmdSave.PerformClick()))
            Dim Log As New List(Of String)
            Dialogs.Answering(Of frmDataView)(Sub() G.CmdDocChanges.PerformClick(), Sub(D)
                Log.AddRange(Enumerable.Range(0, D.EqGrid.RowCount).Select(Function(R) Convert.ToString(D.EqGrid.GetRowCellValue(R, "SAction")) & ":" & Convert.ToString(D.EqGrid.GetRowCellValue(R, "Description"))))
                D.Close()
            End Sub)
            Assert.Equal({"ایجاد:آرشيو 1", "ایجاد:آرشيو اصلاح شده", "حذف:آرشيو 1"}, Log.OrderBy(Function(L) L, StringComparer.Ordinal))
        End Sub)
    End Sub
End Class
