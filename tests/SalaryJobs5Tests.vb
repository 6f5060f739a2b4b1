Imports JMPUB
Imports Xunit
Imports Tests.SalaryJobsTests

' More of 015_Salary's jobs from the ribbon's "حقوق و دستمزد" tab (see SalaryJobsTests: staff codes 9951-9952, payroll month 1405/1).
Public Class SalaryJobs5Tests
    Public Sub New()
        Ui.Run(Sub() TestDb.LoggedIn())
    End Sub

    ' The salary voucher of the month's payroll run, its credit accounts typed on 014's screen with no text of their own (saved as ''):
    ' each credit line reads its field's name before the month.
    <Fact>
    Public Sub SalaryVoucherCreditLinesNameTheirField()
        TwoEmployees()
        Charted("31101|حقوق پرداختني|311|حقوق پرداختني|32")
        ' 014's debit accounts by SQL (typed on their list, the payroll vouchers stopped: see SalaryJobsTests.VoucherAccounts).
        SQLLib.ExecuteX("Update p_DSalaryAcc1 Set Ast = 81101, DescR = N'هزينه حقوق' Where AstGroupCode = 1")
        Worked("9951 0", "9952 113.667")
        Assert.Contains("محاسبات با موفقيت انجام شد ", OnScreen("حقوق و دستمزد", "محاسبات حقوق", Sub(F) Click(F, "m_save")))
        Assert.Equal({"ثبت انجام شد"}, OnScreen("پيكربندي", "سند حقوق- حساب بستانكار", Sub(F)
                                                                                          Dim G = CType(Box(F, "fgList"), C1.Win.C1FlexGrid.Classic.C1FlexGridClassic)
                                                                                          For R = 1 To G.Rows - 1
                                                                                              TypeCell(G, R, 2, "31101")
                                                                                          Next
                                                                                          Click(F, "cmdOk")
                                                                                      End Sub).ToArray)
        Dim Texts = OnScreen("حقوق و دستمزد", "سند حقوق", Sub(F)
                                                           Box(F, "Yeeaar").Text = "1405"
                                                           CType(Box(F, "Moonth"), ComboBox).SelectedIndex = 0
                                                           Click(F, "m_save")
                                                       End Sub, True)
        Assert.Equal("سند حسابداري ثبت شد", Texts.Last)
        Assert.Equal({"بيمه بيكاري حقوق 1/1405", "بيمه سهم كارفرما حقوق 1/1405", "بيمه سهم كارمند حقوق 1/1405", "خالص پرداختي حقوق 1/1405", "ماليات حقوق 1/1405"},
                     Lines("Select Distinct ArticleDesc From A_AccDocItems Where FinancYear = N'1405' And CredPrice > 0 And TempDocNo = (Select Max(DocNo) From P_Fish Where Yeeaar = 1405 And Moonth = 1) Order By ArticleDesc"))
    End Sub
End Class
