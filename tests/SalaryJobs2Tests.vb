Imports JMPUB
Imports Xunit
Imports Tests.SalaryJobsTests

' More of 015_Salary's and 004_Personel's jobs (see SalaryJobsTests): staff codes 9951-9959, payroll month 1405/1.
Public Class SalaryJobs2Tests
    Public Sub New()
        Ui.Run(Sub() TestDb.LoggedIn())
    End Sub

    ' The order review splits an order into fixed pay (the items P_SalFix marks fixed) and benefits.
    <Fact>
    Public Sub OrderReviewSplitsFixedPayFromBenefits()
        TwoEmployees()
        SQLLib.ExecuteX("Update P_SalaryOrderLast Set Sal8 = 5000000 Where Pcode = 9951")
        OnScreen("پرسنلي", "فرم مرور احكام كارگزيني", Sub(F)
                                                         Dim H = CType(Box(F, "fgListH"), C1.Win.C1FlexGrid.Classic.C1FlexGridClassic)
                                                         Dim G = CType(Box(F, "Fglist"), C1.Win.C1FlexGrid.Classic.C1FlexGridClassic)
                                                         H.Row = Enumerable.Range(1, H.Rows - 1).Single(Function(I) H.get_TextMatrix(I, 1) = "9951")
                                                         Members.Invoke(H, "OnClick", EventArgs.Empty)
                                                         Assert.Equal({100000000.0, 5000000, 105000000}, {Val(G.get_TextMatrix(1, 7)), Val(G.get_TextMatrix(1, 8)), Val(G.get_TextMatrix(1, 9))})
                                                     End Sub)
    End Sub
End Class
