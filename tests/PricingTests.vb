Imports JMPUB
Imports InvAcc
Imports Xunit

' Pricing of receipts and deliveries (013_InvAcc) from frmMain's ribbon: the method per category, then the weighted average.
Public Class PricingTests
    ' Category Cat with good Good (on "معرفي طبقه" and "معرفي كالا"): receipts of 10 at 100 and 30 at 200 on 1405/09/01 and 09/03, a delivery of 4 on 09/05
    ' (warehouse 1; SQL: the receipt screen saves no fee, and the delivery draws on stock that only a receipt's save posts).
    Private Shared Sub Seed(ByVal Cat As Integer, ByVal Good As String, ByVal FirstNo As Integer)
        TestDb.LoggedIn()
        SQLLib.ExecuteX("Delete From GoodRecDlv Where GoodCode = N'" & Good & "' Delete From GoodRecDlvH Where RDNo Between " & FirstNo & " And " & FirstNo + 2)
        If InvAccCostingTests.CategoryEntered(Cat, "آزمون") Then InvAccJobsTests.GoodEntered(Good, "آزمون", Cat)
        For Each V As Integer() In {New Integer() {1, 101, 0, 10, 100}, New Integer() {1, 101, 2, 30, 200}, New Integer() {2, 201, 4, 4, 0}}
            Dim No As Integer = FirstNo + V(2) \ 2
            SQLLib.ExecuteX("Insert Into GoodRecDlvH (RDType, FinancYear, InvCode, RDNo, TypeNo, RDDate, StrDate) Values (" & V(0) & ", N'1405', 1, " & No & ", " & V(1) & ", " &
                            DateConvert.DtoN("1405/09/0" & V(2) + 1) & ", N'1405/09/0" & V(2) + 1 & "')" &
                            " Insert Into GoodRecDlv (idRD, RDType, FinancYear, InvCode, RDNo, GoodCode, Amount, Fee, Price) Select idRD, RDType, FinancYear, InvCode, RDNo, N'" & Good & "', " &
                            V(3) & ", " & If(V(4) = 0, "Null, Null", V(4) & ", " & V(3) * V(4)) & " From GoodRecDlvH Where RDType = " & V(0) & " And RDNo = " & No)
        Next
    End Sub

    ' Clicks a ribbon button of the inventory-accounting tab and hands the dialog of type T it shows to Check, then closes it.
    Friend Shared Sub FromRibbon(Of T As Form)(ByVal Button As String, ByVal Check As Action(Of T))
        Ui.Run(Sub()
                   Dim M As New frmMain
                   Try
                       Dialogs.Answering(Sub() M.Show())
                       Dim Btn = M.C1Ribbon1.Tabs.Cast(Of C1.Win.C1Ribbon.RibbonTab).Single(Function(Tb) Tb.Text = "حسابداري انبار").Groups(0).Items.
                                 Cast(Of C1.Win.C1Ribbon.RibbonItem).Single(Function(I) I.Text = Button)
                       Dim Failed As Exception = Nothing
                       Dialogs.Answering(Of T)(Sub() Btn.PerformClick(), Sub(D)
                                                                               Try
                                                                                   Check(D)
                                                                               Catch Ex As Exception
                                                                                   Failed = Ex
                                                                               Finally
                                                                                   D.Close()
                                                                               End Try
                                                                           End Sub)
                       If Failed IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(Failed).Throw()
                   Finally
                       M.Close()
                   End Try
               End Sub)
    End Sub

    Private Shared Function Priced(ByVal Good As String) As String
        Return String.Join(" ", SQLLib.SelectX("Select Fee, Price From GoodRecDlv Where RDType = 2 And GoodCode = N'" & Good & "'").Rows(0).ItemArray)
    End Function

    ' The method chosen for the loaded category is written to its goods.
    <Fact>
    Public Sub PricingTypeChosenForACategoryIsSaved()
        Ui.Run(Sub()
                   Seed(9601, "PT1", 96001)
                   SQLLib.ExecuteX("Update Good Set CalculatePricingType = 0 Where GoodCode = N'PT1'") ' shown first as AVG: معرفي كالا saves no method, only this screen does
               End Sub)
        MainTests.FromRibbon("حسابداري انبار", "فرم تعيين نوع قيمت گذاري کالا",
                             Sub(F)
                                 Dim P = CType(F, frmCalculatePricingType)
                                 P.cmbCategory.SelectedValue = 9601
                                 P.cmdAction(2).PerformClick()
                                 Assert.Equal({"PT1", "AVG"}, {P.flxTypeCalCulate.TextMatrix(1, 2), P.flxTypeCalCulate.TextMatrix(1, 4)})
                                 P.Option1(1).Checked = True
                                 P.Command1.PerformClick()
                                 Assert.Contains("تغييرات ثبت شد", Dialogs.Answering(Sub() P.cmdAction(1).PerformClick()))
                             End Sub)
        Assert.Equal(1, CInt(TestDb.Scalar("Select CalculatePricingType From Good Where GoodCode = N'PT1'")))
    End Sub

    ' The delivery is priced at the weighted average of the two receipts before it: (1000 + 6000) / 40 = 175, 4 x 175 = 700.
    <Fact>
    Public Sub DeliveryIsPricedAtTheWeightedAverageOfTheReceiptsBeforeIt()
        Ui.Run(Sub() Seed(9602, "PT2", 96011))
        Dim Texts As New List(Of String)
        FromRibbon(Of frmCalculatePricing)("قيمت گذاري رسيد و حواله",
                   Sub(D)
                       D.cmbCatCode.SelectedValue = 9602
                       CObj(D.Controls.Find("ChkComboGood", True)(0)).CheckAll()
                       D.cmdLoadData.PerformClick()
                       Assert.Equal({"PT2", "AVG", "1405/09/05", "4(1)"}, {D.flxGoods.TextMatrix(1, 1), D.flxGoods.TextMatrix(1, 7), D.flxGoodDays.TextMatrix(1, 1), D.flxGoodDays.TextMatrix(1, 3)})
                       Texts = Dialogs.Answering(Sub()
                                                     D.cmdCalculate.PerformClick()
                                                     Do Until D.cmdCalculate.Visible
                                                         Application.DoEvents()
                                                     Loop
                                                 End Sub)
                   End Sub)
        Assert.Contains("محاسبه انجام شد", Texts)
        Assert.Equal("175 700", Priced("PT2"))
    End Sub

    ' Per warehouse: the same average within warehouse 1; a delivery beyond the stock is refused and left unpriced.
    <Fact>
    Public Sub PerWarehousePricingPricesWithinTheWarehouseAndRefusesMissingStock()
        Ui.Run(Sub()
                   Seed(9603, "PT3", 96021) ' the delivery made 50, above the stock (its screen refuses that), by SQL
                   SQLLib.ExecuteX("Update GoodRecDlv Set Amount = 50 Where RDType = 2 And GoodCode = N'PT3'")
               End Sub)
        FromRibbon(Of frmCalculatePricingInv)("قيمت گذاري رسيد / تحويل به تفکیک انبار ...",
                   Sub(D)
                       D.cmbCatCode.SelectedValue = 9603
                       CObj(D.Controls.Find("ChkComboInv", True)(0)).CheckAll()
                       D.cmdLoadData.PerformClick()
                       Dialogs.Answering(Sub() D.cmdCalculate.PerformClick())
                       Assert.Equal("موجودي كافي نيست", D.flxGoodDays.TextMatrix(1, 4))
                       SQLLib.ExecuteX("Update GoodRecDlv Set Amount = 4 Where RDType = 2 And GoodCode = N'PT3'")
                       D.CmdResetRet.PerformClick()
                       D.cmdLoadData.PerformClick()
                       Dialogs.Answering(Sub() D.cmdCalculate.PerformClick())
                   End Sub)
        Assert.Equal("175 700", Priced("PT3"))
    End Sub
End Class
