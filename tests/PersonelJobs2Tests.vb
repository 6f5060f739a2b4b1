' Checks the rank order screen from start to end. A base rate for group 9957 is typed on the base
' rate table, the two staff are put one rank below with that group, a rank-order type is defined,
' and each file gets its rank fields. The rank check screen then ticks both staff and writes their
' drafts. The steps must run in this order, because the rank screen reads the rate, the order type
' and the file fields that the earlier screens saved.
Imports JMPUB
Imports Xunit
Imports Tests.SalaryJobsTests

' More of 004_Personel's jobs from the ribbon's "پرسنلي" tab (see SalaryJobsTests: codes 9951-9952, month 1405/1).
Public Class PersonelJobs2Tests
    ''' <summary>
    ''' Every test starts from a logged-in session, taken on the UI thread, so each screen opened
    ''' later finds one.
    ''' </summary>
    Public Sub New()
        Ui.Run(Sub() TestDb.LoggedIn())
    End Sub

    ' Rank orders: the two staff due a rank, ticked, get a draft order each, copied from their order in force one rank up; the official
    ' one's rank pay follows his group's rank rate (40000 x rank 4 x 30), the other keeps his; number, type, dates and month as typed.
    <Fact>
    Public Sub RankOrdersMakeADraftForEachTickedEmployee()
        TwoEmployees()
        ' Clears any earlier rate for group 9957, so the grid gets one fresh row for it and the
        ' rank pay is worked from this row alone.
        SQLLib.ExecuteX("Delete From P_BaseRate Where [Group] = 9957")
        OnScreen("حقوق و دستمزد", "جدول نرخ پايه", Sub(F)
                                                       Dim G = CType(Box(F, "fgList"), C1.Win.C1FlexGrid.Classic.C1FlexGridClassic)
                                                       ' _Command1_3 adds the empty last row that the loop
                                                       ' types into: column 3 gets group 9957, column 2
                                                       ' gets 3000000, column 1 gets 0 and column 0 gets
                                                       ' 40000, the rank rate.
                                                       Click(F, "_Command1_3")
                                                       For Each C In {"3 9957", "2 3000000", "1 0", "0 40000"}
                                                           TypeCell(G, G.Rows - 1, CInt(C.Split(" "c)(0)), C.Split(" "c)(1))
                                                       Next
                                                       ' _Command1_1 saves the grid, so the rate is in
                                                       ' P_BaseRate before the rank screen reads it.
                                                       Click(F, "_Command1_1")
                                                   End Sub)
        ' Empties the drafts and increment orders, so the counts below see only this run, and
        ' recreates order type 9958. It puts both final orders at rank 3, group 9957 and rank pay
        ' 500. The expected rank 4 is 3 plus one, and 500 is the pay the non-official employee
        ' keeps.
        SQLLib.ExecuteX("Delete From P_PreSalaryOrder Delete From P_IncOrder " &
                        "Delete From P_Base Where BaseType = 2 And BaseCode = 9958 Update P_SalaryOrderLast Set EmpLevel = 3, [Group] = 9957, Sal4 = 500 Where Pcode In (9951, 9952)")
        Based("انواع حكم", "9958", "ترفيع رتبه")
        ' 9951 gets the first employment type, which is the one whose rank pay is recomputed, and
        ' both staff get a rank date and zero extra months; the Finally clears these file fields
        ' again.
        Filed(Sub(F, P)
                  If P = 9951 Then CType(Box(F, "EmpType"), ComboBox).SelectedIndex = 0
                  Box(F, "rtbDate").Text = "1400/01/01"
                  Box(F, "rtbOver").Text = "0"
              End Sub, 9951, 9952)
        ' The order type combo is bound to idBase, not to the code, so the id of type 9958 is
        ' fetched here.
        Dim IdBase = TestDb.Scalar("Select idBase From P_Base Where BaseType = 2 And BaseCode = 9958")
        Try
            Dim Texts = OnScreen("پرسنلي", "فرم چک کردن مازاد رتبه پرسنل", Sub(F)
                                                                                 ' _Command1_2 lists the staff due a rank up to this
                                                                                 ' check date.
                                                                                 Box(F, "Maskedbox1").Text = "1405/09/10"
                                                                                 Click(F, "_Command1_2")
                                                                                 Dim G = CType(Box(F, "fgList"), C1.Win.C1FlexGrid.Classic.C1FlexGridClassic)
                                                                                 For R = 1 To G.Rows - 1
                                                                                     ' Column 0 holds the tick; only the test's two staff
                                                                                     ' are ticked, so no other row in the database gets a
                                                                                     ' draft.
                                                                                     If G.get_TextMatrix(R, 1) = "9951" Or G.get_TextMatrix(R, 1) = "9952" Then G.set_TextMatrix(R, 0, 1)
                                                                                 Next
                                                                                 Box(F, "OrderNo").Text = "R-1"
                                                                                 CType(Box(F, "OrderType"), ComboBox).SelectedValue = IdBase
                                                                                 Box(F, "OrderDate").Text = "1405/09/15"
                                                                                 Box(F, "ActDate").Text = "1405/09/01"
                                                                                 Box(F, "CalcDate").Text = "1405/09"
                                                                                 Click(F, "_Command1_1")
                                                                             End Sub)
            Assert.Contains(".اطلاعات ثبت گرديد", Texts)
            ' For 9951 the rank pay is 40000 x 4 x 30 = 4800000, and 9952 keeps 500. The calc date
            ' typed as year and month is split into CalcYear 1405 and CalcMonth 9.
            Assert.Equal({"9951 4 80000000 4800000 R-1 1405/09/15 1405/09/01 1405 9", "9952 4 60000000 500 R-1 1405/09/15 1405/09/01 1405 9"},
                         Lines("Select Pcode, EmpLevel, Sal1, Sal4, OrderNo, OrderDatestr, ActDatestr, CalcYear, CalcMonth From P_PreSalaryOrder Order By Pcode"))
            ' Both drafts carry the chosen order type, so this type is found on exactly 2 rows.
            Assert.Equal(2, CInt(TestDb.Scalar("Select Count(*) From P_PreSalaryOrder Where idOrderType = " & IdBase.ToString)))
        Finally
            SQLLib.ExecuteX("Delete From P_PreSalaryOrder Delete From P_BaseRate Where [Group] = 9957 Update P_Personel Set rtbDate = Null, rtbOverMonth = Null Where Pcode In (9951, 9952)")
        End Try
    End Sub
End Class
