Imports JMPUB
Imports InvAcc
Imports Xunit

' Costing tail of inventory accounting (013_InvAcc) from frmMain's ribbon: consignment and final purchases.
Public Class InvAccCosting5Tests
    ' Receipts/deliveries and vouchers of category Cat (InvAccCostingTests.Seed), with receipt FirstNo a purchase (type 1207: final) from
    ' supplier Cat whose first good comes as batch 1; the delivery FirstNo + 1 sends 4 of that batch; both get their vouchers.
    Private Shared Sub Purchase(ByVal Cat As Integer, ByVal FirstNo As Integer)
        Ui.Run(Sub()
                   InvAccCostingTests.Seed(Cat, FirstNo)
                   InvAccCostingTests.TypeEntered(1, 1107, "رسيد خريد امانی", 1)
                   InvAccCostingTests.TypeEntered(1, 1207, "رسيد خريد قطعی", 1)
                   ZenriRiaJobs5Tests.Account(1, Cat, "تامين كننده " & Cat)
                   ' SQL on Seed's priced lines (SQL, see Seed): its receipt made a final purchase of the supplier, batch 1, with the vouchers issued
                   SQLLib.ExecuteX("Update GoodRecDlvH Set TypeNo = 1207, DetailCode = " & Cat & " Where RDType = 1 And RDNo = " & FirstNo &
                                   " Update GoodRecDlv Set BatchNo = 1, BatchYear = N'1405' Where RDNo In (" & FirstNo & ", " & FirstNo + 1 & ") And GoodCode = N'" & Cat & "-1'" &
                                   " Declare @I int Select @I = idRD From GoodRecDlvH Where RDType = 1 And RDNo = " & FirstNo & " Exec INA_spDocControlDocGenWithiDRD N'1405', 1, Null, 3, 1, @I" &
                                   " Select @I = idRD From GoodRecDlvH Where RDType = 2 And RDNo = " & FirstNo + 1 & " Exec INA_spDocControlDocGenWithiDRD N'1405', 1, Null, 3, 1, @I")
               End Sub)
    End Sub

    ' The lines of the vouchers of receipts/deliveries No..No + 1: type, account, debit/credit.
    Private Shared Function Vouchers(ByVal No As Integer) As String
        Return String.Join(" ", SQLLib.SelectX("Select H.RDType, H.TypeNo, I.AstAccCode, I.DebtPrice, I.CredPrice From GoodRecDlvH H Join A_AccDocItems I On I.idAutoDoc = H.idEstDoc" &
                                               " Where H.RDNo In (" & No & ", " & No + 1 & ") Order By H.RDType, I.AstAccCode, I.DebtPrice").Rows.Cast(Of DataRow).
                                               Select(Function(R) R(0) & "/" & R(1) & ":" & R(2) & "=" & CDec(R(3)) & "/" & CDec(R(4))))
    End Function

    ' Supplier 9751's final purchase (1000 of batch 1 of 9751-1, 200 of 9751-2) is turned into consignment over Azar (refused first without
    ' the supplier): the receipt is of type 1107, batch 1 consignment, its voucher issued again. Its vouchers renewed with consignment stock
    ' 11102 and final stock 11101 post batch 1's 1000 in and its 400 out to 11102, the 200 without batch to 11101.
    <Fact>
    Public Sub FinalPurchaseTurnedConsignmentIsPostedToTheConsignmentStock()
        Purchase(9751, 97511)
        Try
            InvAccCostingTests.FromRibbon(Of frmModifyBuyType)("اصلاح فرآیند خریدو ثبت های مرتبط  با خرید (تبدیل امانی به قطعی  و برعکس)",
                       Sub(F)
                           F.CmbType.SelectedIndex = 0
                           F.mseFromDate.Text = "1405/09/01"
                           F.mseToDate.Text = "1405/09/30"
                           Assert.Equal({"تامین کننده مشخص گردد."}, InvAccCostingTests.SayingYes(Sub() F.cmdOk.PerformClick()).ToArray())
                           F.DetailAccCode.Text = "9751"
                           Assert.Contains(InvAccCostingTests.SayingYes(Sub() F.cmdOk.PerformClick()), Function(S) S.StartsWith("اتمام عمليات انتقال و تبدیل"))
                       End Sub)
            Assert.Equal("1107/1", String.Join("/", SQLLib.SelectX("Select H.TypeNo, dbo.INA_fnAmani(D.GoodCode, D.BatchNo, D.BatchYear) From GoodRecDlvH H Join GoodRecDlv D On D.idRD = H.idRD Where H.RDType = 1 And H.RDNo = 97511 And D.GoodCode = N'9751-1'").Rows(0).ItemArray))
            Assert.Equal("1/1107:11101=1200/0 1/1107:11301=0/1200 2/201:11101=0/400 2/201:11301=400/0", Vouchers(97511))
            InvAccCostingTests.FromRibbon(Of frmRenewInvAccDocs)("ثبت مجدد اسناد انبار تفکیک صحیح امانی و قطعی",
                       Sub(F)
                           F.BaseDate1.Text = "1405/09/10"
                           F.BaseDate2.Text = "1405/09/11"
                           F.TxtAstAccCodeGati.Text = "11101"
                           F.TxtAstAccCodeAmani.Text = "11102"
                           Assert.Contains("اتمام عملیات", InvAccCostingTests.SayingYes(Sub() F.cmdOk.PerformClick()))
                       End Sub)
            Assert.Equal("1/1107:11101=200/0 1/1107:11102=1000/0 1/1107:11301=0/1200 2/201:11102=0/400 2/201:11301=400/0", Vouchers(97511))
        Finally
            InvAccCostingTests.Unissued(97511)
        End Try
    End Sub
    ' Receipt 97521 (final purchase, 10 of 9752-1 in batch 1 of 1405, 5 of 9752-2, its voucher issued) is loaded by its number (the load
    ' is disabled until it is typed): the line shows its batch as final; batch 2 typed over the next line alone is saved and the voucher
    ' issued again.
    <Fact>
    Public Sub BatchOfAReceiptLineIsCorrected()
        Purchase(9752, 97521)
        For Each B In {"9752-1/1", "9752-1/2", "9752-2/2"}
            MainTests.FromRibbon("انبار", "تعريف سري ساخت", Sub(F)
                Dim C = Function(N As String) Members.Field(F, "_" & N)
                C("GoodCode").Text = Split(B, "/")(0) : Members.Invoke(C("GoodCode"), "OnLeave", EventArgs.Empty)
                C("BatchNo").Text = Split(B, "/")(1) : Members.Invoke(C("BatchNo"), "OnLeave", EventArgs.Empty)
                Assert.Equal({"ذخیره شود؟"}, InvSaleJobsTests.Confirming(Sub() C("cmdSave").PerformClick()))
            End Sub)
        Next
        Dim Doc As Func(Of Object) = Function() TestDb.Scalar("Select idEstDoc From GoodRecDlvH Where RDType = 1 And RDNo = 97521")
        Dim OldDoc As Object = Nothing
        Ui.Run(Sub() OldDoc = Doc())
        Try
            InvAccCostingTests.FromRibbon(Of frmBatchUpdate)("اصلاح سري ساخت ...",
                       Sub(F)
                           F._opnLoadType_1.Checked = True
                           F.txtInvCode.Text = "1"
                           F.RadBatchSel.SelectedIndex = 1
                           Assert.False(F._cmdAction_2.Enabled)
                           F.txtRDNo.Text = "97521"
                           Assert.Empty(InvAccCostingTests.SayingYes(Sub() F._cmdAction_2.PerformClick()))
                           Dim G = F.flxGoodList
                           Dim R As Integer = Enumerable.Range(1, G.Rows - 1).Single(Function(I) G.TextMatrix(I, 7) = "9752-1")
                           Assert.Empty(InvAccCostingTests.SayingYes(Sub() G.Row = R))
                           Assert.Equal({"1", "1405", "قطعی", "10"}, {G.TextMatrix(R, 8), G.TextMatrix(R, 9), G.TextMatrix(R, 12), G.TextMatrix(R, 11)})
                           R += 1
                           Assert.Equal("9752-2", G.TextMatrix(R, 7))
                           Assert.Empty(InvAccCostingTests.SayingYes(Sub()
                                                                         G.Row = R : G.Select(R, 8) : G.StartEditing(R, 8) : G.EditText = "2" : G.FinishEditing()
                                                                     End Sub))
                           Assert.Contains("اصلاحات انجام شد.", InvAccCostingTests.SayingYes(Sub() F._cmdAction_1.PerformClick()))
                       End Sub)
            Assert.Equal("2/1405", String.Join("/", SQLLib.SelectX("Select BatchNo, BatchYear From GoodRecDlv Where RDType = 1 And RDNo = 97521 And GoodCode = N'9752-2'").Rows(0).ItemArray))
            Assert.NotEqual(OldDoc, Doc())
            Assert.NotNull(Doc())
        Finally
            InvAccCostingTests.Unissued(97521)
        End Try
    End Sub
    ' Consignment supplier 9753 (a group under 416) had 4 of 9753-1 delivered in Azar, last received at 100: saving without the fee type is refused;
    ' the month's draft at the buying fee without award is 400, with 10% tax and levy 40, payable 440, and is saved for the month; drafted
    ' again at its sale fee 150, its price 600 stays at that fee when its line is edited.
    <Fact>
    Public Sub SupplierRepaymentOfTheMonthIsDraftedAndSaved()
        Dim GId As Integer
        Ui.Run(Sub()
                   InvAccCostingTests.Seed(9753, 97531)
                   SQLLib.ExecuteX("Delete From A_DetailAccIdent Where DetailAccCode = 9753 Delete From GoodGroup Where Capacity = 9753" &
                                   " Insert Into A_DetailAccIdent (DetailAccCode, DetailAccDesc, DetailClass) Values (9753, N'تامين كننده بازپرداخت', 1)" &
                                   " Insert Into GoodGroup (GName, PGId, Capacity) Values (N'تامين كننده بازپرداخت', 416, 9753)")
                   GId = CInt(TestDb.Scalar("Select GID From GoodGroup Where Capacity = 9753"))
                   SQLLib.ExecuteX("Update Good Set GID = " & GId & ", SaleFee = 150 Where CatCode = 9753")
               End Sub)
        Try
            InvAccCostingTests.FromRibbon(Of frmTamin)("بازپرداخت مبلغ تامین کنندگان",
                       Sub(F)
                           Assert.Equal({".نوع قیمت را وارد كنيد"}, InvAccCostingTests.SayingYes(Sub() F.cmdSave.PerformClick()).ToArray())
                           F.CmbCompany.SelectedIndex = CType(F.CmbCompany.DataSource, DataTable).Rows.IndexOf(CType(F.CmbCompany.DataSource, DataTable).Select("GId = " & GId)(0))
                           F.Controls.Find("CMbMonth", True).OfType(Of ComboBox).Single.SelectedIndex = 8
                           F.Controls.Find("CmbFeeType", True).OfType(Of ComboBox).Single.SelectedIndex = 0
                           F.Controls.Find("CmbAward", True).OfType(Of ComboBox).Single.SelectedIndex = 1
                           Assert.Equal({"1405/09/01", "1405/09/30"}, {F.TxtFdate.Text, F.TxtTdate.Text})
                           Assert.Empty(InvAccCostingTests.SayingYes(Sub() F.CmdRet.PerformClick()))
                           Assert.Equal(1, F.GV.RowCount)
                           Assert.Equal({"9753-1", "4", "100", "400", "40", "440", "قطعی"}, {"GoodCode", "SaleAmount", "BuyFee", "SalePrice", "TaxPrice", "GhabelPrice", "BuyStatusName"}.Select(Function(C) CStr(F.GV.GetRowCellValue(0, C))).ToArray())
                           Assert.Contains(".ثبت انجام شد", InvAccCostingTests.SayingYes(Sub() F.cmdSave.PerformClick()))
                           F.Controls.Find("CmbFeeType", True).OfType(Of ComboBox).Single.SelectedIndex = 1
                           Dialogs.Answering(Sub() F.CmdRet.PerformClick())
                           F.GV.FocusedRowHandle = 0
                           F.GV.SetRowCellValue(0, "CreditDays", 30)
                           F.GV.UpdateCurrentRow()
                           Assert.Equal("600", CStr(F.GV.GetRowCellValue(0, "SalePrice")))
                       End Sub)
            Assert.Equal("9753-1/4/440/1405/09/01", String.Join("/", SQLLib.SelectX("Select GoodCode, SaleAmount, GhabelPrice, FromDate From B_BuzPardakht Where FinancYear = N'1405' And Month = 9 And GId = " & GId).Rows(0).ItemArray))
        Finally
            Ui.Run(Sub() SQLLib.ExecuteX("Delete From B_BuzPardakht Where GId = " & GId & " Delete From GoodGroup Where GID = " & GId & " Delete From A_DetailAccIdent Where DetailAccCode = 9753"))
        End Try
    End Sub
    ' The invoice vouchers' lines load without an error; nothing in the suite posts an invoice to a voucher (Fact.TempDocNo), so none is listed.
    <Fact>
    Public Sub InvoiceVoucherLinesLoad()
        InvAccCostingTests.FromRibbon(Of frmUpdateFactDocument)("اصلاح اسناد صورتحساب ...",
                   Sub(F)
                       Assert.Empty(InvAccCostingTests.SayingYes(Sub() F.cmdAction(1).PerformClick()))
                       Assert.Equal(1, F.flxDocumentListFact.Rows)
                   End Sub)
    End Sub
End Class
