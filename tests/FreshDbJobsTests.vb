Imports JMPUB
Imports InvAcc
Imports Xunit

' Jobs a new user starts on a fresh database: detail classes of the kinds the code names, a good recalled, the payroll's refusal list.
Public Class FreshDbJobsTests
    ' Detail class Code of kind Kind added on "معرفي طبقات تفصیل"; with Acc, its detail account Acc (AccDesc) added from the class's accounts list.
    Friend Shared Sub NewClass(ByVal Code As Integer, ByVal Desc As String, ByVal Kind As Short, Optional ByVal Acc As Integer = 0, Optional ByVal AccDesc As String = "")
        MainTests.FromRibbon("حسابداري انبار", "معرفي طبقات تفصیل", Sub(F)
            Dim L = CType(F, frmDetailClassIdent)
            Assert.Empty(Dialogs.Answering(Of frmDetailClass)(Sub() L.cmdIns.PerformClick(),
                Sub(D) D.BeginInvoke(Sub()
                                         D.ClassCode.Text = CStr(Code)
                                         Members.Invoke(D.ClassCode, "OnKeyDown", New KeyEventArgs(Keys.Enter))
                                         D.ClassDesc.Text = Desc
                                         D.classType.SelectedValue = Kind
                                         D.cmdOk.PerformClick()
                                         If D.Visible Then D.Close()
                                     End Sub)))
            If Acc = 0 Then Return
            L.AdcDGSource.Position = L.AdcDGSource.Find("ClassCode", Code)
            Assert.Empty(Dialogs.Answering(Of Form)(Sub() L.cmdDetail.PerformClick(),
                Sub(D)
                    If TypeOf D Is frmDetailAccIdent Then
                        Dim A = CType(D, frmDetailAccIdent)
                        A.BeginInvoke(Sub()
                                          A.cmdIns.PerformClick()
                                          A.cmdExit.PerformClick()
                                      End Sub)
                    ElseIf TypeOf D Is frmDetailAcc Then
                        Dim E = CType(D, frmDetailAcc)
                        E.DetailAccCode.Text = CStr(Acc)
                        E.DetailAccDesc.Text = AccDesc
                        E.cmdOk.PerformClick()
                    End If
                End Sub))
        End Sub)
        Assert.Equal(Kind.ToString, Convert.ToString(TestDb.Scalar("Select ClassType From A_DetailClass Where ClassCode = " & Code)))
    End Sub

    ' Class Code of kind Kind, entered on its screen unless it is there.
    Friend Shared Sub Classed(ByVal Code As Integer, ByVal Desc As String, ByVal Kind As Short)
        Ui.Run(AddressOf TestDb.LoggedIn)
        If CInt(TestDb.Scalar("Select Count(*) From A_DetailClass Where ClassCode = " & Code)) = 0 Then NewClass(Code, Desc, Kind)
    End Sub

    ' Customer Code (Name) of class Cls entered on 011's "تعریف مشتریان".
    Friend Shared Sub NewCustomer(ByVal Code As Integer, ByVal Name As String, ByVal Cls As Integer)
        ZenriRiaJobsTests.Screen(Of ZenriRia.DistributionSystem.Customer.FrmCustomerHeader)("تعریف مشتریان",
            Sub(H)
                ZenriRiaJobsTests.Click(H, "radMenuItem2")
                ZenriRiaJobsTests.EnterCustomer(CStr(Code), Name, "Tel", "021", Cls)
            End Sub)
    End Sub

    ' Class Code ticked for admin's user type in the sales system on "طبقات تفصيل مجاز انواع كاربر".
    Friend Shared Sub Allow(ByVal Code As Integer)
        AssetJobsTests.Screen("پيكربندي", "طبقات تفصيل مجاز انواع كاربر", Sub(F)
            Dim G = AssetJobsTests.Box(Of C1.Win.C1FlexGrid.Classic.C1FlexGridClassic)(F, "flxList")
            Dim R = Enumerable.Range(1, G.Rows - 1).Single(Function(X) G.get_TextMatrix(X, 1) = "1" AndAlso G.get_TextMatrix(X, 2) = "1" AndAlso G.get_TextMatrix(X, 4) = CStr(Code))
            BuyConfigJobsTests.Typed(G, R, 6, "True")
            Assert.Equal({"ثبت با موفقيت انجام شد"}, AssetJobsTests.Shown(Sub() AssetJobsTests.Click(F, "cmdSave")))
        End Sub)
    End Sub

    ' A class of the kind "مشتريان" allowed to admin, then two customers of it entered on 011's "تعریف مشتریان": both are listed there.
    <Fact>
    Public Sub CustomerClassAndTwoCustomersAreEnteredAndListed()
        NewClass(9311, "مشتريان شمال", 2)
        Allow(9311)
        NewCustomer(9312, "فروشگاه علي", 9311)
        NewCustomer(9313, "فروشگاه رضا", 9311)
        ZenriRiaJobsTests.Screen(Of ZenriRia.DistributionSystem.Customer.FrmCustomerHeader)("تعریف مشتریان",
            Sub(H)
                Dialogs.Answering(Sub() ZenriRiaJobsTests.Click(H, "radMenuItem1"))
                Dim G = CType(Members.Field(H, "gridBatch"), Janus.Windows.GridEX.GridEX)
                Assert.Equal({"9311 9312 فروشگاه علي", "9311 9313 فروشگاه رضا"}, Enumerable.Range(0, G.RowCount).Select(Function(I) String.Format("{0} {1} {2}",
                             G.GetRow(I).Cells("DetailClass").Value, G.GetRow(I).Cells("DetailAccCode").Value, G.GetRow(I).Cells("DetailAccDesc").Value)).ToArray)
            End Sub)
    End Sub

    ' A cost centre (a class of the kind "مراكز هزينه" and its detail account, on their screens) is taken by a final salary order, saved with it.
    <Fact>
    Public Sub CostCentreEnteredOnItsScreensIsTakenByTheSalaryOrder()
        Ui.Run(AddressOf TestDb.LoggedIn)
        SalaryJobsTests.OrderBases(9956)
        SalaryJobsTests.OnScreen("حقوق و دستمزد", "حكم قطعي", Sub(F) SalaryJobsTests.TypeOrder(F, "9956"))
        Assert.Equal({"9954 اداري"}, SalaryJobsTests.Lines("Select O.CostCode, V.CostDesc From P_SalaryOrderLast O Join P_vwCostCenter V On V.CostCode = O.CostCode Where O.Pcode = 9956"))
    End Sub

    ' With a currency defined, detail accounts saved with the currency box unticked keep no currency (ACode 0): one added on the
    ' detail account screen, and one entered elsewhere (no ACode) edited there.
    <Fact>
    Public Sub DetailAccountSavedWithTheCurrencyUntickedKeepsNoCurrency()
        Ui.Run(Sub()
                   TestDb.LoggedIn()
                   SQLLib.ExecuteX("Insert Into A_Arz (ACode, AName, APrice) Values (840, N'دلار', 480000)") ' as 002's currencies screen enters it
               End Sub)
        NewClass(9321, "تامين كنندگان", 7, 9321001, "تامين كننده يك")
        SQLLib.ExecuteX("Insert Into A_DetailAccIdent (DetailAccCode, DetailAccDesc, DetailClass) Values (9321002, N'تامين كننده دو', 9321)") ' as 011's customers screen enters one
        MainTests.FromRibbon("حسابداري انبار", "معرفي طبقات تفصیل", Sub(F)
            Dim L = CType(F, frmDetailClassIdent)
            L.AdcDGSource.Position = L.AdcDGSource.Find("ClassCode", 9321)
            Assert.Empty(Dialogs.Answering(Of Form)(Sub() L.cmdDetail.PerformClick(),
                Sub(D)
                    If TypeOf D Is frmDetailAccIdent Then
                        Dim A = CType(D, frmDetailAccIdent)
                        A.BeginInvoke(Sub()
                                          A.adcdetSource.Position = A.adcdetSource.Find("DetailAccCode", 9321002)
                                          A.cmdMod.PerformClick()
                                          A.cmdExit.PerformClick()
                                      End Sub)
                    ElseIf TypeOf D Is frmDetailAcc Then
                        CType(D, frmDetailAcc).cmdOk.PerformClick()
                    End If
                End Sub))
        End Sub)
        Assert.Equal(2, CInt(TestDb.Scalar("Select Count(*) From A_DetailAccIdent Where DetailAccCode In (9321001, 9321002) And ACode = 0")))
    End Sub

    ' A good recalled on "معرفي كالا" by its code: its name is shown, with no message.
    <Fact>
    Public Sub GoodIsRecalledByItsCode()
        MainTests.FromRibbon("حسابداري انبار", "معرفي كالا", Sub(F)
            Dim G = CType(F, frmGood)
            G.GoodCode.Text = "1001"
            Assert.Empty(Dialogs.Answering(Sub() Members.Invoke(G.GoodCode, "OnKeyDown", New KeyEventArgs(Keys.Enter))))
            Assert.Equal("پيچ فولادي", G.GoodName.Text)
        End Sub)
    End Sub

    ' The payroll run refused for a person whose order starts next month lists him with his name.
    <Fact>
    Public Sub PayrollRefusalListsTheStaffWithoutOrderByName()
        Ui.Run(AddressOf TestDb.LoggedIn)
        SalaryJobsTests.TwoEmployees()
        SQLLib.ExecuteX("Update P_SalaryOrderLast Set CalcMonth = 2 Where Pcode = 9952 Insert Into P_Action (Pcode, Yeeaar, Moonth, [Work]) Values (9952, 1405, 1, 100)")
        Dim Listed As String() = Nothing
        SalaryJobsTests.OnScreen("حقوق و دستمزد", "محاسبات حقوق", Sub(F) Dialogs.Answering(Of Form)(Sub() SalaryJobsTests.Click(F, "m_save"),
            Sub(D)
                Dim G = CType(SalaryJobsTests.Box(D, "fgList"), C1.Win.C1FlexGrid.Classic.C1FlexGridClassic)
                Listed = Enumerable.Range(1, G.Rows - 1).Select(Function(R) G.get_TextMatrix(R, 1) & " " & G.get_TextMatrix(R, 2)).ToArray
                D.Close()
            End Sub))
        Assert.Equal({"9952 مريم احمدي"}, Listed)
    End Sub
End Class
