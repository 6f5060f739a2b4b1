Imports JMPUB
Imports InvAcc
Imports Xunit

' Evaluations, their vouchers and the period-end screens of inventory accounting (013_InvAcc) from frmMain's ribbon.
Public Class InvAccCosting3Tests
    ' Prices Cat-1's lines of the seeded receipt and delivery (InvAccCostingTests.Seed) with their shares (60/30/10 of the fee),
    ' as the standard rate (Standard) or the product costing leaves them.
    Private Shared Sub Evaluated(ByVal Cat As Integer, ByVal FirstNo As Integer, ByVal Standard As Boolean)
        InvAccCostingTests.Seed(Cat, FirstNo)
        ' SQL on Seed's priced lines (SQL, see Seed), over which the rate screens refuse a rate (a priced receipt in the year)
        SQLLib.ExecuteX("Update GoodRecDlv Set MatPrice = Price * 0.6, WagePrice = Price * 0.3, OverPrice = Price * 0.1 Where RDNo Between " & FirstNo & " And " & FirstNo + 1 & " And GoodCode = N'" & Cat & "-1'" &
                        " Delete From INA_StandardFee Where GoodCode Like N'" & Cat & "-%'" &
                        If(Standard, " Insert Into INA_StandardFee (FinancYear, GoodCode, MatShare, WageShare, OverShare, StdMatShare, StdWageShare, StdOverShare) Values (N'1405', N'" & Cat & "-1', 60, 30, 10, 60, 30, 10)", ""))
    End Sub

    ' The standard evaluations without voucher are listed (the receipt not priced is not); the ticked receipt's evaluated line is unpriced
    ' again (its other line and the delivery keep their prices) and it leaves the list.
    <Fact>
    Public Sub StandardEvaluationIsDeleted()
        Ui.Run(Sub() Evaluated(9731, 97301, True))
        InvAccCostingTests.FromRibbon(Of frmDocControl)("حذف ارزيابي هاي استاندارد",
                   Sub(F)
                       F.cmdRemFilter.PerformClick()
                       InvAccCostingTests.Worked(F, F.CmdRet)
                       Assert.True(InvAccCostingTests.Listed(F, 97301) > 0 AndAlso InvAccCostingTests.Listed(F, 97302) > 0)
                       Assert.Equal(-1, InvAccCostingTests.Listed(F, 97303))
                       InvAccCostingTests.Ticked(F, 97301)
                       InvAccCostingTests.Worked(F, F.CmdDocDel)
                       InvAccCostingTests.Worked(F, F.CmdRet)
                       Assert.Equal(-1, InvAccCostingTests.Listed(F, 97301))
                       Assert.True(InvAccCostingTests.Listed(F, 97302) > 0)
                   End Sub)
        Assert.Equal("9731-1: 9731-2:200 9731-1:400", String.Join(" ", SQLLib.SelectX("Select GoodCode, Price From GoodRecDlv Where RDNo Between 97301 And 97302 Order By RDNo, GoodCode").Rows.Cast(Of DataRow).
                     Select(Function(R) R(0) & ":" & R(1).ToString)))
    End Sub

    ' A product's receipt and delivery priced by product costing are listed as process-technology evaluations and get their balanced vouchers.
    <Fact>
    Public Sub ProcessEvaluationsGetTheirVouchers()
        Ui.Run(Sub() Evaluated(9732, 97311, False))
        Try
            InvAccCostingTests.FromRibbon(Of frmDocControl)("صدور اسناد انبار در تكنولوژي فرآيند",
                       Sub(F)
                           F.cmdRemFilter.PerformClick()
                           InvAccCostingTests.Worked(F, F.CmdRet)
                           Assert.Equal(-1, InvAccCostingTests.Listed(F, 97313))
                           F.optDocDateRD.Checked = True
                           InvAccCostingTests.Ticked(F, 97311, 97312)
                           InvAccCostingTests.Worked(F, F.CmdDocIns)
                           InvAccCostingTests.Worked(F, F.CmdRet)
                           Assert.Equal(-1, InvAccCostingTests.Listed(F, 97311))
                       End Sub)
            Assert.Equal("11101:1200/0 11301:0/1200", InvAccCostingTests.Voucher(97311))
            Assert.Equal("11101:0/400 11301:400/0", InvAccCostingTests.Voucher(97312))
        Finally
            InvAccCostingTests.Unissued(97311)
        End Try
    End Sub

    ' A delivery of 7 against a stock of 5 (shortfall 2) is listed with the receipt proposed to be dated back to it: by amount the later
    ' receipt of 5, by date the nearer one of 3; saved (past a stocktaking of the warehouse), the receipt takes the delivery's date, its
    ' voucher is issued again on it, and the error is gone.
    <Fact>
    Public Sub NegativeStockIsMendedByDatingAReceiptBack()
        Ui.Run(Sub()
                   InvAccCostingTests.Seed(9733, 97321)
                   ' SQL on Seed's priced lines and a priced receipt (the receipt screen saves no fee, see Seed)
                   SQLLib.ExecuteX("Update GoodRecDlv Set GoodCode = N'9733-2', Amount = 7 Where RDType = 2 And RDNo = 97322" &
                                   " Update GoodRecDlv Set Fee = 40, Price = 120 Where RDNo = 97323" &
                                   " Delete From GoodRecDlv Where RDNo = 97324 Delete From GoodRecDlvH Where RDNo = 97324" &
                                   " Insert Into GoodRecDlvH (RDType, FinancYear, InvCode, RDNo, TypeNo, RDDate, StrDate) Values (1, N'1405', 1, 97324, 101, " & DateConvert.DtoN("1405/09/15") & ", N'1405/09/15')" &
                                   " Insert Into GoodRecDlv (idRD, RDType, FinancYear, InvCode, RDNo, GoodCode, Amount, Fee, Price) Select idRD, 1, N'1405', 1, 97324, N'9733-2', 5, 40, 200 From GoodRecDlvH Where RDType = 1 And RDNo = 97324" &
                                   " Exec INA_spDocControlDocGenWithiDRD N'1405', 1, Null, 3, 1, " & CInt(TestDb.Scalar("Select idRD From GoodRecDlvH Where RDType = 1 And RDNo = 97323")) &
                                   " Insert Into I_InvVerify (FinancYear, [Month], InvCode, TagNo, GoodCode, ToDate, strToDate) Values (N'1405', 9, 1, 97321, N'9733-1', " & DateConvert.DtoN("1405/09/30") & ", N'1405/09/30')")
               End Sub)
        Dim Rows = Function(F As frmCalcRemErrs) String.Join(" ", Enumerable.Range(1, F.fgList.Rows - 1).Where(Function(R) F.fgList.TextMatrix(R, 16) <> "").
                                                        Select(Function(R) F.fgList.TextMatrix(R, 10) & ":" & F.fgList.TextMatrix(R, 16) & ":" & F.fgList.TextMatrix(R, 9)))
        Try
            PricingTests.FromRibbon(Of frmCalculatePricing)("قيمت گذاري رسيد و حواله",
                   Sub(P)
                       Dim Texts As New List(Of String)
                       Texts.AddRange(Dialogs.Answering(Of frmCalcRemErrs)(Sub() P.cmdRemErr.PerformClick(),
                                 Sub(F)
                                     Try
                                         F.cmbCatCode.SelectedValue = 9733
                                         CObj(F.Controls.Find("ChkComboGood", True)(0)).CheckAll()
                                         F.mseToDate.Text = "1405/09/30"
                                         F.RadSelDocType.SelectedIndex = 0
                                         F.Command1(2).PerformClick()
                                         Assert.Equal("97322:2:1405/09/11 97324:1:1405/09/11", Rows(F))
                                         F.RadSelDocType.SelectedIndex = 1
                                         F.Command1(2).PerformClick()
                                         Assert.Equal("97322:2:1405/09/11 97323:1:1405/09/11", Rows(F))
                                         F.chkForm(0).CheckState = CheckState.Checked
                                         Texts.AddRange(InvAccCostingTests.SayingYes(Sub() F.Command1(1).PerformClick()))
                                         Assert.Equal("", Rows(F))
                                     Finally
                                         F.Close()
                                     End Try
                                 End Sub))
                       Assert.Contains(".اطلاعات ثبت گرديد", Texts)
                   End Sub)
            Assert.Equal("1405/09/11 1405/09/11", String.Join(" ", SQLLib.SelectX("Select H.StrDate, D.strDocDate From GoodRecDlvH H Join A_AccDocuments D On D.FinancYear = H.FinancYear And D.TempDocNo = H.AutoDocNo Where H.RDType = 1 And H.RDNo = 97323").Rows(0).ItemArray))
            Assert.Equal("11101:120/0 11301:0/120", InvAccCostingTests.Voucher(97323))
            Assert.Equal("1405/09/15", CStr(TestDb.Scalar("Select StrDate From GoodRecDlvH Where RDNo = 97324")))
        Finally
            Ui.Run(Sub() SQLLib.ExecuteX("Delete From I_InvVerify Where TagNo = 97321"))
            InvAccCostingTests.Unissued(97321)
        End Try
    End Sub

    ' A purchase invoice (its type takes the line's price and its share of the additions) of the receipt's two lines, 1100 and 200 with 130
    ' added, is listed with their finished prices 1210 and 220; evaluated, the receipt lines take them and the receipt's voucher is issued again.
    <Fact>
    Public Sub PurchaseCostIsEvaluatedFromTheInvoice()
        Ui.Run(Sub()
                   InvAccCostingTests.Seed(9734, 97331)
                   Dim Uid = Function(G As String) CInt(TestDb.Scalar("Select RD_UID From GoodRecDlv Where RDType = 1 And RDNo = 97331 And GoodCode = N'" & G & "'"))
                   ' SQL: no screen adds an invoice type (FactType) or issues a purchase invoice on a receipt's lines (FactItem1.RD_UID)
                   SQLLib.ExecuteX("Delete From FactItem1 Where TypeNo = 9734 Delete From Fact Where TypeNo = 9734 Delete From FactType Where TypeNo = 9734" &
                                   " Insert Into FactType (TypeNo, TypeDsc, PricingMask) Values (9734, N'فاكتور خريد', 3)" &
                                   " Insert Into Fact (TypeNo, FinancYear, FactNo, FactDate, StrDate, InvCode, FactPrice, AddTotal, RedTotal) Values (9734, N'1405', 97331, " & DateConvert.DtoN("1405/09/10") & ", N'1405/09/10', 1, 1430, 130, 50)" &
                                   " Insert Into FactItem1 (TypeNo, FinancYear, FactNo, FactRowId, GoodCode, Amount, Fee, Price, TotPrice, RD_UID) Values (9734, N'1405', 97331, 1, N'9734-1', 10, 110, 1100, 1100, " & Uid("9734-1") & ")" &
                                   " Insert Into FactItem1 (TypeNo, FinancYear, FactNo, FactRowId, GoodCode, Amount, Fee, Price, TotPrice, RD_UID) Values (9734, N'1405', 97331, 2, N'9734-2', 5, 40, 200, 200, " & Uid("9734-2") & ")" &
                                   " Exec INA_spDocControlDocGenWithiDRD N'1405', 1, Null, 3, 1, " & CInt(TestDb.Scalar("Select idRD From GoodRecDlvH Where RDType = 1 And RDNo = 97331")))
               End Sub)
        Dim Rows = Function(F As frmEvaluateGoodRdPricd) String.Join(" ", Enumerable.Range(1, F.flxEvaluate.Rows - 1).Where(Function(R) F.flxEvaluate.TextMatrix(R, 8) Like "9734-*").
                                                        Select(Function(R) F.flxEvaluate.TextMatrix(R, 8) & ":" & F.flxEvaluate.TextMatrix(R, 10) & ":" & F.flxEvaluate.TextMatrix(R, 12)))
        Try
            InvAccCostingTests.FromRibbon(Of frmEvaluateGoodRdPricd)("ارزيابي قيمت تمام شده خريد",
                       Sub(F)
                           F.mskFormDate.Text = "1405/12/29"
                           F.chkFactType.CheckState = CheckState.Checked
                           F.dcmFactType.SelectedValue = CShort(9734)
                           F.cmdAction(2).PerformClick()
                           Assert.Equal("9734-1:1210: 9734-2:220:", Rows(F))
                           F.chkAllSelect.CheckState = CheckState.Checked
                           Assert.Empty(InvAccCostingTests.SayingYes(Sub() F.cmdAction(1).PerformClick()))
                           Assert.Equal("9734-1:1210:97331 9734-2:220:97331", Rows(F))
                       End Sub)
            Assert.Equal("1210/121 220/44", String.Join(" ", SQLLib.SelectX("Select Price, Fee From GoodRecDlv Where RDType = 1 And RDNo = 97331 Order By GoodCode").Rows.Cast(Of DataRow).Select(Function(R) R(0) & "/" & R(1))))
            Assert.Equal("11101:1430/0 11301:0/1430", InvAccCostingTests.Voucher(97331))
        Finally
            InvAccCostingTests.Unissued(97331)
        End Try
    End Sub

    ' Of the category's two pricing runs (1405/09/05 and 09/20) the last is deleted: the delivery of 09/11 it priced is unpriced again; the
    ' earlier run, now the last, may be deleted in turn.
    <Fact>
    Public Sub LastPricingRunIsTakenBack()
        Ui.Run(Sub()
                   InvAccCostingTests.Seed(9735, 97341)
                   ' SQL: a run on "قيمت گذاري رسيد و حواله" up to 09/05, before the seeded moves, prices nothing and is not kept
                   SQLLib.ExecuteX("Delete From INA_CalculateHistory Where CatCode = 9735" &
                                   " Insert Into INA_CalculateHistory (CalculateDate, CalculateNumber, strCalculateDate, UserCode, SysCode, CatCode, FinancYear) Values (" & DateConvert.DtoN("1405/09/05") & ", 1, N'1405/09/05', 1, 3, 9735, 1405)" &
                                   " Insert Into INA_CalculateHistory (CalculateDate, CalculateNumber, strCalculateDate, UserCode, SysCode, CatCode, FinancYear) Values (" & DateConvert.DtoN("1405/09/20") & ", 2, N'1405/09/20', 1, 3, 9735, 1405)")
               End Sub)
        PricingTests.FromRibbon(Of frmCalcDelete)("برگشت قيمت گذاري مواد و كالا",
                   Sub(F)
                       Dim Runs = Function() Enumerable.Range(1, F.flxGood.Rows - 1).Where(Function(R) F.flxGood.TextMatrix(R, 2) = "9735").ToList()
                       Assert.Equal(2, Runs().Count)
                       F.flxGood.Row = Runs()(1)
                       Members.Invoke(F.flxGood, "OnClick", EventArgs.Empty)
                       Assert.False(F.cmdDelete.Enabled)
                       F.flxGood.Row = Runs()(0)
                       Members.Invoke(F.flxGood, "OnClick", EventArgs.Empty)
                       Assert.Equal("2", F.flxGood.TextMatrix(F.flxGood.Row, 10))
                       Assert.Empty(InvAccCostingTests.SayingYes(Sub() F.cmdDelete.PerformClick()).Where(Function(T) T <> "آيابراي حذف محاسبات مطمين هستيد؟"))
                       Assert.Equal(1, Runs().Count)
                       F.flxGood.Row = Runs()(0)
                       Members.Invoke(F.flxGood, "OnClick", EventArgs.Empty)
                       Assert.True(F.cmdDelete.Enabled)
                   End Sub)
        Assert.Equal("Null 200", String.Join(" ", SQLLib.SelectX("Select IsNull(Cast(Price As nvarchar(20)), 'Null') From GoodRecDlv Where RDNo Between 97341 And 97342 And RDType = 2 Or (RDNo = 97341 And GoodCode = N'9735-2') Order By RDType Desc").Rows.Cast(Of DataRow).Select(Function(R) CStr(R(0)))))
    End Sub

    ' A receipt's line of 10 is corrected to 8 (the warehouse's stock follows); a missing receipt number is refused first.
    <Fact>
    Public Sub ReceiptQuantityIsCorrected()
        Ui.Run(Sub()
                   InvAccCostingTests.Seed(9736, 97351)
                   SQLLib.ExecuteX("Delete From GoodStock Where GoodCode Like N'9736-%' Exec I_spDRInsert " & CInt(TestDb.Scalar("Select idRD From GoodRecDlvH Where RDType = 1 And RDNo = 97351")))
               End Sub)
        InvAccCostingTests.FromRibbon(Of frmAmountUpdate)("اصلاح اقلام رسيد / تحويل در حسابدارى انبار ...",
                   Sub(F)
                       F.opnObject(0).Checked = True
                       F.txtObject(1).Text = "1"
                       Assert.Equal({"لطفا شماره رسيد / تحويل را وارد نماييد"}, Dialogs.Answering(Sub() F.cmbAction(0).PerformClick()).ToArray())
                       F.txtObject(3).Text = "97351"
                       F.cmbAction(0).PerformClick()
                       Assert.Equal("9736-1 9736-2", F.flxDetail.TextMatrix(1, 1) & " " & F.flxDetail.TextMatrix(2, 1))
                       F.flxDetail.Select(1, 4)
                       Assert.True(F.flxDetail.StartEditing(1, 4))
                       F.flxDetail.EditText = "8"
                       Assert.True(F.flxDetail.FinishEditing())
                       Assert.Equal({"تغييرات انجام شده است"}, Dialogs.Answering(Sub() F.cmbAction(1).PerformClick()).ToArray())
                       Assert.Equal("8", F.flxDetail.TextMatrix(1, 3))
                   End Sub)
        Assert.Equal(8.0, CDbl(TestDb.Scalar("Select Amount From GoodRecDlv Where RDType = 1 And RDNo = 97351 And GoodCode = N'9736-1'")))
        Assert.Equal(8.0, CDbl(TestDb.Scalar("Select Stock From GoodStock Where InvCode = 1 And GoodCode = N'9736-1'")))
    End Sub

    ' The receipts and deliveries of a number range are listed per good with the running stock and its value (10 worth 1000, then 6 worth
    ' 600 after a delivery of 4), the base the imported revised values are compared with.
    <Fact>
    Public Sub PricingAnalysisListsTheRunningStockAndValue()
        Ui.Run(Sub() InvAccCostingTests.Seed(9737, 97361))
        InvAccCostingTests.FromRibbon(Of frmGoodPricingCompare)("آنالیز قیمت گذاری رسید ها و تحویل های انبار",
                   Sub(F)
                       F.RadSelDocType.SelectedIndex = 1
                       F.txtDocF.Text = "97361"
                       F.txtDocTo.Text = "97362"
                       Assert.Empty(InvAccCostingTests.SayingYes(Sub() F.CmdRet.PerformClick()))
                       Dim V = F.GridRDView
                       Assert.Equal("9737-1:10:1000 9737-1:6:600 9737-2:5:200", String.Join(" ", Enumerable.Range(0, V.RowCount).Where(Function(R) CStr(V.GetRowCellValue(R, "GoodCode")) Like "9737-*").
                                    Select(Function(R) V.GetRowCellValue(R, "GoodCode") & ":" & V.GetRowCellValue(R, "Stock") & ":" & If(IsDBNull(V.GetRowCellValue(R, "Price")), "", CStr(V.GetRowCellValue(R, "StockPrice"))))))
                   End Sub)
    End Sub
End Class
