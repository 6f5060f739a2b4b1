Imports JMPUB
Imports InvAcc
Imports Xunit

' Jobs that start from the rows a fresh database holds: the classes of goods categories and the detail classes each subsidiary account may take.
Public Class FreshDbJobs2Tests
    ' The seeded category 1 (with its stock and counter accounts, as frmCategory enters them) takes a receipt of good 1001 (10 x 100) on 1405/09/10
    ' and a delivery of 4 on 09/11; both pricing screens list it, the delivery is priced and the warehouse voucher is issued for both.
    <Fact>
    Public Sub SeededCategoryIsPricedAndItsWarehouseVoucherIssued()
        Ui.Run(Sub()
                   TestDb.LoggedIn()
                   SQLLib.ExecuteX("Update GoodCategory Set AstCode = 11101, DivAstCode = 11301 Where CatCode = 1")
                   For Each V As Integer() In {New Integer() {1, 101, 0, 10, 100}, New Integer() {2, 201, 1, 4, 0}}
                       SQLLib.ExecuteX("Insert Into GoodRecDlvH (RDType, FinancYear, InvCode, RDNo, TypeNo, RDDate, StrDate) Values (" & V(0) & ", N'1405', 1, " & 98101 + V(2) & ", " & V(1) & ", " &
                                       DateConvert.DtoN("1405/09/1" & V(2)) & ", N'1405/09/1" & V(2) & "')" &
                                       " Insert Into GoodRecDlv (idRD, RDType, FinancYear, InvCode, RDNo, GoodCode, Amount, Fee, Price) Select idRD, RDType, FinancYear, InvCode, RDNo, N'1001', " &
                                       V(3) & ", " & If(V(4) = 0, "Null, Null", V(4) & ", " & V(3) * V(4)) & " From GoodRecDlvH Where RDNo = " & 98101 + V(2))
                   Next
               End Sub)
        PricingTests.FromRibbon(Of frmCalculatePricingInv)("قيمت گذاري رسيد / تحويل به تفکیک انبار ...", Sub(D) Assert.Equal(1, CInt(D.cmbCatCode.SelectedValue)))
        PricingTests.FromRibbon(Of frmCalculatePricing)("قيمت گذاري رسيد و حواله",
                   Sub(D)
                       Assert.Equal(1, CInt(D.cmbCatCode.SelectedValue))
                       CObj(D.Controls.Find("ChkComboGood", True)(0)).CheckAll()
                       D.cmdLoadData.PerformClick()
                       Assert.Contains("محاسبه انجام شد", Dialogs.Answering(Sub()
                                                                            D.cmdCalculate.PerformClick()
                                                                            Do Until D.cmdCalculate.Visible
                                                                                Application.DoEvents()
                                                                            Loop
                                                                        End Sub))
                   End Sub)
        Assert.Equal("100 400", BuyConfigJobsTests.Rows("Select Fee, Price From GoodRecDlv Where RDType = 2 And RDNo = 98102"))
        InvAccCostingTests.FromRibbon(Of frmDocControl)("صدور اسناد انبار",
                   Sub(F)
                       F.cmdRemFilter.PerformClick()
                       InvAccCostingTests.Worked(F, F.CmdRet)
                       InvAccCostingTests.Ticked(F, 98101, 98102)
                       InvAccCostingTests.Worked(F, F.CmdDocIns)
                   End Sub)
        Assert.Equal("11101:1000/0 11301:0/1000", InvAccCostingTests.Voucher(98101))
        Assert.Equal("11101:0/400 11301:400/0", InvAccCostingTests.Voucher(98102))
    End Sub

    ' A category of class 4 picked from the class list of frmCategory; 002's base lists then save a unit and an asset name, a good of that category.
    <Fact>
    Public Sub AssetNameIsSavedAsAGoodOfACategoryOfTheAssetClass()
        MainTests.FromRibbon("حسابداري انبار", "معرفي طبقه", Sub(F)
            Dim C = CType(F, frmCategory)
            Dim G = C.VSCATEGORY
            Assert.Empty(Dialogs.Answering(Sub() C.cmdNew.PerformClick()))
            Dim R = G.Rows - 1
            BuyConfigJobsTests.Typed(G, R, 1, "94")
            BuyConfigJobsTests.Typed(G, R, 2, "اموال")
            Assert.True(G.StartEditing(R, 9))
            G.ComboBoxEditor.SelectedIndex = G.ComboBoxEditor.Items.Cast(Of String).ToList.FindIndex(Function(I) I.EndsWith("اموال و دارايي ثابت"))
            Assert.True(G.FinishEditing())
            Assert.Contains("تغييرات ذخيره شد", Dialogs.Answering(Sub() C.cmdSave.PerformClick()))
        End Sub)
        AssetJobsTests.Screen("اموال", "اطلاعات پایه", Sub(F)
            For Each K In {6, 0}
                AssetJobsTests.Box(Of DevExpress.XtraEditors.ComboBoxEdit)(F, "TypeCmb").SelectedIndex = K
                AssetJobsTests.Click(F, "BTNAdd")
                AssetJobsTests.Box(Of Control)(F, "TXTName").Text = If(K = 6, "دستگاه", "رايانه")
                If K = 0 Then AssetJobsTests.Box(Of DevExpress.XtraEditors.LookUpEdit)(F, "Cmbdw").EditValue = "دستگاه"
                Assert.Empty(AssetJobsTests.Shown(Sub() AssetJobsTests.Click(F, "BTNSave")))
            Next
        End Sub)
        Assert.Equal("940001 رايانه دستگاه", BuyConfigJobsTests.Rows("Select GoodCode, GoodName, CountUnit From Good Where CatCode = 94"))
    End Sub

    ' The warehouses' class ticked for the cash and sales accounts (11101, 61101) on 014's list.
    Friend Shared Sub WarehousesAllowed()
        AssetJobsTests.Screen("پيكربندي", "طبقات تفصيل مجاز حسابهاي معين", Sub(F)
            Dim G = AssetJobsTests.Box(Of C1.Win.C1FlexGrid.Classic.C1FlexGridClassic)(F, "vsfGoodList")
            For Each Acc In {"11101", "61101"}
                BuyConfigJobsTests.Typed(G, Enumerable.Range(1, G.Rows - 1).Single(Function(X) G.get_TextMatrix(X, 1) = Acc AndAlso G.get_TextMatrix(X, 3) = "1"), 5, "True")
            Next
            Assert.Equal({"عمليات ثبت به درستي انجام شد."}, AssetJobsTests.Shown(Sub() AssetJobsTests.Click(F, "cmdSave")))
        End Sub)
    End Sub

    ' The warehouses' class ticked for the cash and sales accounts on 014's list; a voucher on 012 then takes detail 1001 on both lines.
    <Fact>
    Public Sub DetailClassAllowedOnTheListIsTakenByAVoucher()
        WarehousesAllowed()
        Dim No As Integer
        MaliJobsTests.FromRibbon("صدور سند", Sub(F)
            Dim D = CType(F, Mali.frmAccDocuments)
            D.TempDocNo.Text = "جديد"
            Members.Invoke(D.TempDocNo, "OnKeyDown", New KeyEventArgs(Keys.Return))
            D.DocDesc.Text = "فروش نقدي"
            Assert.Empty(Dialogs.Answering(Sub()
                                               BuyConfigJobsTests.Typed(D.fgList, 1, 2, "11101") : BuyConfigJobsTests.Typed(D.fgList, 1, 1, "1001")
                                               BuyConfigJobsTests.Typed(D.fgList, 1, 3, "فروش") : BuyConfigJobsTests.Typed(D.fgList, 1, 4, "5000")
                                               BuyConfigJobsTests.Typed(D.fgList, 2, 2, "61101") : BuyConfigJobsTests.Typed(D.fgList, 2, 1, "1001")
                                               BuyConfigJobsTests.Typed(D.fgList, 2, 5, "5000")
                                           End Sub))
            Assert.Equal({".ثبت انجام شد"}, MaliJobsTests.Yes(Sub() D.cmdSave.PerformClick()))
            No = CInt(D.TempDocNo.Text)
        End Sub)
        Assert.Equal("11101 1001 5000 0 | 61101 1001 0 5000", BuyConfigJobsTests.Rows("Select AstAccCode, DetailAccCode, Cast(DebtPrice As int), Cast(CredPrice As int) From A_AccDocItems Where FinancYear = N'1405' And TempDocNo = " & No & " Order By idRow"))
    End Sub

    ' No supplier group on a fresh database: 008's three-price screen lists the goods of category 11 (made on "معرفي طبقه"), among them 1102, entered on
    ' "معرفي كالا" without a group; it is picked, priced, saved as a draft and applied.
    <Fact>
    Public Sub GoodWithoutAGroupIsPricedOnTheThreePriceCircular()
        InvAccCostingTests.CategoryEntered(11, "محصولات")
        InvAccJobsTests.GoodEntered("1102", "كالاي بي گروه", 11)
        AssetJobsTests.Screen("خريد", "معرفی قیمت سه گانه کالا - ثبت و تایید پیش نویس", Sub(F)
            Dim C = CType(F, Buy.frmCircularPriceTemp)
            C.ToolStripNew.PerformClick()
            C.FlexGood.Row = Enumerable.Range(C.FlexGood.FixedRows, C.FlexGood.Rows - C.FlexGood.FixedRows).Single(Function(X) CStr(C.FlexGood(X, 0)) = "1102")
            Members.Invoke(C.FlexGood, "OnKeyDown", New KeyEventArgs(Keys.Enter))
            C.FlexDetail.FinishEditing()
            For Each Col In {5, 6, 7}
                BuyConfigJobsTests.Typed(C.FlexDetail, 1, Col, CStr(1000 * Col))
            Next
            Assert.Equal({".ثبت موقت انجام گرديد"}, AssetJobsTests.Shown(Sub() C.ToolStripSave.PerformClick()))
            Assert.Equal({".بخشنامه قیمت اعمال گرديد"}, AssetJobsTests.Shown(Sub() C.TlbApply.PerformClick()))
        End Sub)
        Assert.Equal("1102 5000 6000 7000", BuyConfigJobsTests.Rows("Select GoodCode, Pfprice, Psprice, Puprice From GoodPriceType Where PId = (Select Max(PId) From GoodPriceTypeH)"))
    End Sub
End Class
