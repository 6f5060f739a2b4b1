' Drives the personnel tab's screens with the two test staff 9951 and 9952, as a user would. Each
' test types into a screen through OnScreen, Box, Enter and Click, collects the messages the
' screen shows, and checks the rows it wrote through Lines. Rows a test adds to P_Action,
' P_PreSalaryOrder and P_Fish, and the shift type it sets in P_Constant, are removed at the end of
' the test that made them, so later tests start from the same data.
Imports JMPUB
Imports Xunit
Imports Tests.SalaryJobsTests

' 004_Personel's jobs from the ribbon's "پرسنلي" tab, as a user takes them with two or more staff (see SalaryJobsTests: codes 9951-9952, month 1405/1).
Public Class PersonelJobsTests
    ''' <summary>
    ''' Every test runs with a logged-in session, taken on the UI thread before any screen opens.
    ''' </summary>
    Public Sub New()
        Ui.Run(Sub() TestDb.LoggedIn())
    End Sub

    ' Work sheet: a code that is no employee is refused; after a save the next employee's code stands in the box, and his hours are saved in turn.
    <Fact>
    Public Sub WorkSheetMovesToTheNextEmployeeAfterASave()
        TwoEmployees()
        Dim Shown As String = ""
        Dim Texts = OnScreen("پرسنلي", "كاركرد پرسنل", Sub(F)
                                                           Click(F, "m_new")
                                                           ' 9950 is no employee, so entering it gives the
                                                           ' refusal, which is the one message expected; 9951
                                                           ' is then entered into the same box.
                                                           Enter(F, "Pcode", "9950")
                                                           Enter(F, "Pcode", "9951")
                                                           Box(F, "Over").Text = "10"
                                                           Click(F, "m_Save")
                                                           ' After the save the screen moves on to the next
                                                           ' code, 9952. That value is read back and entered
                                                           ' again so his sheet loads.
                                                           Shown = Box(F, "Pcode").Text
                                                           Enter(F, "Pcode", Shown)
                                                           Box(F, "Night").Text = "12"
                                                           Click(F, "m_Save")
                                                       End Sub)
        Assert.Equal({"كد پرسنلي معتبر وارد كنيد"}, Texts.ToArray)
        Assert.Equal("9952", Shown)
        ' 9951 was given overtime 10 and 9952 night work 12; the fields left untouched are saved
        ' as 0, as the expected rows show.
        Assert.Equal({"9951 10 0", "9952 0 12"}, Lines("Select Pcode, [Over], Night From P_Action Where Yeeaar = 1405 And Moonth = 1 And Pcode In (9951, 9952) Order By Pcode"))
        SQLLib.ExecuteX("Delete From P_Action Where Pcode In (9951, 9952)")
    End Sub

    ' Automatic orders: the staff range chosen on the filter screen (report 600103, codes 9951 to 9951) alone gets a draft order; opened again, all staff do.
    <Fact>
    Public Sub AutomaticOrdersTakeTheStaffRangeChosen()
        TwoEmployees()
        ' Clears the drafts and order type 9956, so the type is made fresh and the drafts checked
        ' below come only from this screen.
        SQLLib.ExecuteX("Delete From P_PreSalaryOrder Delete From P_Base Where BaseType = 2 And BaseCode = 9956")
        Based("انواع حكم", "9956", "ارتقا")
        Try
            Dim Texts = OnScreen("پرسنلي", "توليد خودكار احكام", Sub(F)
                                                                 CType(Box(F, "OrderType"), ComboBox).SelectedValue = 9956
                                                                 Box(F, "OrderDate").Text = "1405/10/01"
                                                                 Box(F, "ActDate").Text = "1405/10/01"
                                                                 Box(F, "CalcDate").Text = "1405/10"
                                                                 ' limitButton opens the report filter, taken as the
                                                                 ' newest frmReportGenerator; columns 4 and 5 of its
                                                                 ' row 1 take the range bounds, and both are set to
                                                                 ' 9951.
                                                                 Click(F, "limitButton")
                                                                 Dim G = Application.OpenForms.OfType(Of InvAcc.frmReportGenerator).Last
                                                                 For Each C In {4, 5}
                                                                     G.reportField.StartEditing(1, C)
                                                                     G.reportField.EditText = "9951"
                                                                     G.reportField.FinishEditing()
                                                                 Next
                                                                 ' returnButton hands the range back to the order
                                                                 ' screen; save then drafts orders inside that range
                                                                 ' only.
                                                                 G.returnButton.PerformClick()
                                                                 Click(F, "save")
                                                             End Sub)
            ' The message counts the staff drafted, and a count of 1 shows that the range held.
            Assert.Contains(Texts, Function(T) T.Contains("1   نفر ثبت پيش نويس انجام شد"))
            Assert.Equal({"9951 1405 10"}, Lines("Select Pcode, CalcYear, CalcMonth From P_PreSalaryOrder Where Pcode In (9951, 9952)"))
            ' Opened again, the screen takes all staff, as its range label says.
            SQLLib.ExecuteX("Delete From P_PreSalaryOrder")
            ' No range is chosen this time, so both staff get a draft.
            OnScreen("پرسنلي", "توليد خودكار احكام", Sub(F)
                                                     CType(Box(F, "OrderType"), ComboBox).SelectedValue = 9956
                                                     Box(F, "OrderDate").Text = "1405/10/01"
                                                     Box(F, "ActDate").Text = "1405/10/01"
                                                     Box(F, "CalcDate").Text = "1405/10"
                                                     Click(F, "save")
                                                 End Sub)
            Assert.Equal({"9951", "9952"}, Lines("Select Pcode From P_PreSalaryOrder Where Pcode In (9951, 9952) Order By Pcode"))
        Finally
            SQLLib.ExecuteX("Delete From P_PreSalaryOrder")
        End Try
    End Sub

    ' Extra orders: "all" ticked and cleared again leaves the rows unticked; only the one ticked then (9952) is deleted.
    <Fact>
    Public Sub ExtraOrdersClearedFromAllAreKept()
        TwoEmployees()
        ' The two codes bound the list, and leaving Pcode2 fills the grid with the orders in that
        ' range.
        Dim Texts = OnScreen("پرسنلي", "حذف احكام حقوقي اضافي", Sub(F)
                                                                    Box(F, "pcode1").Text = "9951"
                                                                    Box(F, "Pcode2").Text = "9952"
                                                                    Members.Invoke(Box(F, "Pcode2"), "OnLeave", EventArgs.Empty)
                                                                    Dim G = CType(Box(F, "fgPreSal"), C1.Win.C1FlexGrid.Classic.C1FlexGridClassic)
                                                                    ' One header row plus one order each for 9951 and
                                                                    ' 9952 gives 3 rows.
                                                                    Assert.Equal(3, G.Rows)
                                                                    ' Two clicks on ChkAll tick every row and then
                                                                    ' untick it, so only the cell ticked next counts.
                                                                    Members.Invoke(Box(F, "ChkAll"), "OnClick", EventArgs.Empty)
                                                                    Members.Invoke(Box(F, "ChkAll"), "OnClick", EventArgs.Empty)
                                                                    ' The row is found by the code in column 2 instead
                                                                    ' of by its position, and column 1 holds its tick.
                                                                    G.SetCellCheck(Enumerable.Range(1, 2).Single(Function(R) G.get_TextMatrix(R, 2) = "9952"), 1, C1.Win.C1FlexGrid.CheckEnum.Checked)
                                                                    Click(F, "CmdOk")
                                                                End Sub, True)
        Assert.Contains("حذف انجام شد", Texts)
        ' 9952's final order is deleted and 9951's stays.
        Assert.Equal({"9951"}, Lines("Select Pcode From P_SalaryOrderLast Where Pcode In (9951, 9952)"))
    End Sub

    ' Job definitions: a letter typed into a job's code is refused (the save of every row would fail on it); two jobs typed are saved.
    <Fact>
    Public Sub JobCodesTakeDigitsOnly()
        ' Removes both job codes first, so the grid adds them as new rows and the save inserts
        ' them.
        SQLLib.ExecuteX("Delete From P_Base Where BaseType = 4 And BaseCode In (9982, 9983)")
        Dim Texts = OnScreen("پرسنلي", "فرم شناسايي مشاغل", Sub(F)
                                                                Dim G = CType(Box(F, "fgList"), C1.Win.C1FlexGrid.Classic.C1FlexGridClassic)
                                                                For Each Job In {"9982|حسابدار", "9983|راننده"}
                                                                    Click(F, "_Command1_3")
                                                                    ' Selects the new row's code cell; a letter key
                                                                    ' press there must open no editor, which the Null
                                                                    ' check below proves.
                                                                    G.Select(G.Rows - 1, 0)
                                                                    Members.Invoke(G, "OnKeyPress", New KeyPressEventArgs("a"c))
                                                                    Assert.Null(G.Editor)
                                                                    TypeCell(G, G.Rows - 1, 0, Job.Split("|"c)(0))
                                                                    TypeCell(G, G.Rows - 1, 1, Job.Split("|"c)(1))
                                                                Next
                                                                ' _Command1_1 saves every row at once; a single
                                                                ' success message is expected.
                                                                Click(F, "_Command1_1")
                                                            End Sub)
        Assert.Equal({".اطلاعات ثبت گرديد"}, Texts.ToArray)
        Assert.Equal({"9982 حسابدار", "9983 راننده"}, Lines("Select BaseCode, BaseDesc From P_Base Where BaseType = 4 And BaseCode In (9982, 9983) Order By BaseCode"))
    End Sub

    ' Leave balances: a letter typed into last year's leave is refused (the save of every row would fail on it); two employees' balances are saved.
    <Fact>
    Public Sub LeaveBalancesTakeDigitsOnly()
        TwoEmployees()
        Dim Texts = OnScreen("پرسنلي", "تطبیق اطلاعات مانده مرخصی", Sub(F)
                                                                      Dim G = CType(Box(F, "fgList"), C1.Win.C1FlexGrid.Classic.C1FlexGridClassic)
                                                                      For Each Emp In {"9951|24|8", "9952|16|4"}
                                                                          Dim P = Emp.Split("|"c)
                                                                          ' Each employee's row is found by the code in column
                                                                          ' 1. Column 11 holds this year's leave (RVac) and
                                                                          ' column 12 last year's (LastVac), as the check
                                                                          ' below maps them: 24 and 8 for 9951.
                                                                          Dim R = Enumerable.Range(1, G.Rows - 1).Single(Function(I) G.get_TextMatrix(I, 1) = P(0))
                                                                          G.Select(R, 12)
                                                                          ' A letter on last year's leave column must open no
                                                                          ' editor.
                                                                          Members.Invoke(G, "OnKeyPress", New KeyPressEventArgs("x"c))
                                                                          Assert.Null(G.Editor)
                                                                          TypeCell(G, R, 11, P(1))
                                                                          TypeCell(G, R, 12, P(2))
                                                                      Next
                                                                      Click(F, "_Command1_1")
                                                                  End Sub)
        Assert.Equal({".اطلاعات ثبت گرديد"}, Texts.ToArray)
        Assert.Equal({"9951 24 8", "9952 16 4"}, Lines("Select Pcode, RVac, LastVac From P_Personel Where Pcode In (9951, 9952) Order By Pcode"))
    End Sub

    ' Work sheet with timed shifts (014's constants: shift type 2): the shift hours box shows, and the hours typed there are saved.
    <Fact>
    Public Sub WorkSheetSavesTheShiftHoursOfTimedShifts()
        TwoEmployees()
        Try
            ' Shift type 2 in the constants makes the work sheet show the ShiftTime box; the
            ' Finally sets it back to 0.
            Assert.Equal({"ثبت شد"}, OnScreen("پيكربندي", "اطلاعات ثابت", Sub(F)
                                                                         Box(F, "ShiftType").Text = "2"
                                                                         Click(F, "cmdUpdate")
                                                                     End Sub).ToArray)
            OnScreen("پرسنلي", "كاركرد پرسنل", Sub(F)
                                                  Click(F, "m_new")
                                                  Enter(F, "Pcode", "9951")
                                                  ' The box shows once the code is entered while shift
                                                  ' type 2 is set.
                                                  Assert.True(CType(Box(F, "ShiftTime"), Control).Visible)
                                                  Box(F, "ShiftTime").Text = "12"
                                                  Click(F, "m_Save")
                                              End Sub)
            Assert.Equal({"12"}, Lines("Select ShiftTime From P_Action Where Yeeaar = 1405 And Moonth = 1 And Pcode = 9951"))
        Finally
            ' Restores shift type 0 and removes the work rows, so later work sheet tests see no
            ' shift hours.
            SQLLib.ExecuteX("Update P_Constant Set ShiftType = 0 Delete From P_Action Where Pcode In (9951, 9952)")
        End Try
    End Sub

    ' Draft approval: drafts made for both employees on the automatic orders screen, all ticked; 9952's month (1405/10) already has its payroll,
    ' so his draft is refused and stays, and the approval goes on for 9951, whose draft becomes his final order.
    <Fact>
    Public Sub DraftsAreApprovedButForAMonthAlreadyPaid()
        TwoEmployees()
        SQLLib.ExecuteX("Delete From P_PreSalaryOrder Delete From P_Base Where BaseType = 2 And BaseCode = 9956")
        Based("انواع حكم", "9956", "ارتقا")
        ' 9952's payslip of 1405/10 as its payroll run leaves it (a run's output; no screen types it).
        SQLLib.ExecuteX("Insert Into P_Fish (Yeeaar, Moonth, Pcode, CostCode, Account, GrossPay, NetPay) Values (1405, 10, 9952, 0, N'1002', 60000000, 54000000)")
        Try
            ' Drafts orders for both staff in the payslip's month, month 10.
            OnScreen("پرسنلي", "توليد خودكار احكام", Sub(F)
                                                     CType(Box(F, "OrderType"), ComboBox).SelectedValue = 9956
                                                     Box(F, "OrderDate").Text = "1405/10/01"
                                                     Box(F, "ActDate").Text = "1405/10/01"
                                                     Box(F, "CalcDate").Text = "1405/10"
                                                     Click(F, "save")
                                                 End Sub)
            Dim Texts = OnScreen("پرسنلي", "تاييد احكام پيش نويس", Sub(F)
                                                                    Box(F, "Pcode1").Text = "9951"
                                                                    Box(F, "Pcode2").Text = "9952"
                                                                    ' Enter in Pcode2 fills the draft grid, giving a
                                                                    ' header row plus the two drafts.
                                                                    Members.Invoke(Box(F, "Pcode2"), "OnKeyPress", New KeyPressEventArgs(ChrW(Keys.Return)))
                                                                    Assert.Equal(3, CType(Box(F, "fgPreSal"), C1.Win.C1FlexGrid.Classic.C1FlexGridClassic).Rows)
                                                                    ' cmdAll ticks both drafts, and CmdOk tries to
                                                                    ' approve each of them.
                                                                    Click(F, "cmdAll")
                                                                    Click(F, "CmdOk")
                                                                End Sub, True)
            ' 9952's month already has a payslip in P_Fish, so his draft is refused and named in
            ' the message, and the approval still goes on for 9951.
            Assert.Contains(Texts, Function(T) T.StartsWith(" براي ماه 1405/10") AndAlso T.Contains("9952تائيد نشد"))
            Assert.Contains(" براي 1 نفر تائيد احكام انجام شد", Texts)
            ' 9951's draft is now his final order for month 10, and only 9952's draft is left
            ' among the drafts.
            Assert.Equal({"9951 1405 10"}, Lines("Select Pcode, CalcYear, CalcMonth From P_SalaryOrderLast Where Pcode In (9951, 9952) And CalcMonth = 10"))
            Assert.Equal({"9952"}, Lines("Select Pcode From P_PreSalaryOrder Where Pcode In (9951, 9952)"))
        Finally
            ' Removes the remaining draft and the inserted payslip, so other tests see month 10
            ' without a payroll.
            SQLLib.ExecuteX("Delete From P_PreSalaryOrder Delete From P_Fish Where Yeeaar = 1405 And Moonth = 10 And Pcode = 9952")
        End Try
    End Sub
End Class
