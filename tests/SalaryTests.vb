' Checks that issuing the payroll and advance vouchers writes balanced accounting lines, and
' covers the cases where a voucher is refused or deleted. The constructor resets the seeded
' month's payslips, advance and account mappings before each test. Issue drives a screen from the
' ribbon through to its Save button and collects every message or dialog raised on the way. Lines
' turns query rows into space-joined strings so that whole result sets can be compared. Database
' checks run only after Issue returns, because each screen's work is finished by then.
Imports JMPUB
Imports Xunit

' 015_Salary's voucher screens from the ribbon's "حقوق و دستمزد" tab, over a payroll of 1405/12 (two payslips) and an advance of 1405/11.
Public Class SalaryTests
    ''' <summary>
    ''' xUnit creates a fresh instance for every test, so this seeding runs before each one and no
    ''' test depends on another's leftovers.
    ''' </summary>
    Public Sub New()
        Ui.Run(Sub()
                   TestDb.LoggedIn()
                   ' Voucher items and headers are deleted before the payslips, because their
                   ' subqueries find the old voucher numbers through P_Fish and P_Advance. The
                   ' account inserts are guarded by Not Exists so reruns add no duplicates. The
                   ' second p_DSalaryAcc2 update overrides the first for Advance and NetPay,
                   ' sending them to 31101. For 9902 the net pay is 49000000 - 3500000 = 45500000.
                   SQLLib.ExecuteX("Delete From A_AccDocItems Where FinancYear = N'1405' And TempDocNo In (Select DocNo From P_Fish Where Yeeaar = 1405 And Moonth = 12 Union Select DocNo From P_Advance Where Yeeaar = 1405 And Moonth = 11) " &
                       "Delete From A_AccDocuments Where FinancYear = N'1405' And TempDocNo In (Select DocNo From P_Fish Where Yeeaar = 1405 And Moonth = 12 Union Select DocNo From P_Advance Where Yeeaar = 1405 And Moonth = 11) " &
                       "Delete From P_Fish Where Yeeaar = 1405 And Moonth = 12 Delete From P_Advance Where Yeeaar = 1405 And Moonth = 11 " &
                       "Insert Into A_TotalAccIdent (TotalAccCode, TotalAccDesc, SubGrpCode, AccNature) Select C, D, G, N From (Select 811 C, N'هزينه هاي كاركنان' D, 61 G, 0 N Union All Select 311, N'حقوق پرداختني', 32, 1 Union All Select 312, N'بيمه و ماليات پرداختني', 32, 1 Union All Select 114, N'مساعده', 11, 0) X Where Not Exists (Select 1 From A_TotalAccIdent Where TotalAccCode = X.C) " &
                       "Insert Into A_AstAccIdent (AstAccCode, AstAccDesc, TotalAccCode) Select 81101, N'هزينه حقوق', 811 Where Not Exists (Select 1 From A_AstAccIdent Where AstAccCode = 81101) " &
                       "Insert Into A_AstAccIdent (AstAccCode, AstAccDesc, TotalAccCode) Select 31101, N'حقوق پرداختني', 311 Where Not Exists (Select 1 From A_AstAccIdent Where AstAccCode = 31101) " &
                       "Insert Into A_AstAccIdent (AstAccCode, AstAccDesc, TotalAccCode) Select 31201, N'بيمه و ماليات پرداختني', 312 Where Not Exists (Select 1 From A_AstAccIdent Where AstAccCode = 31201) " &
                       "Insert Into A_AstAccIdent (AstAccCode, AstAccDesc, TotalAccCode) Select 11401, N'مساعده كاركنان', 114 Where Not Exists (Select 1 From A_AstAccIdent Where AstAccCode = 11401) " &
                       "Update p_DSalaryAcc1 Set Ast = 81101 Update p_DSalaryAcc2 Set Ast = 31201 Update p_DSalaryAcc2 Set Ast = 31101 Where FName In (N'Advance', N'NetPay') " &
                       "Update P_Constant Set AstAdvance = 11401, AstCredAdvance = 31101 " &
                       "Insert Into P_Fish (Yeeaar, Moonth, Pcode, AstGroupCode, WorkPay, OverPay, NightPay, FridayPay, AbsenceDed, NCIn, NCOut, GrossPay, EmpIns, BossIns, IdelIns, Tax, Advance, NetPay) " &
                       "Values (1405, 12, 9901, 1, 90000000.4, 10000000, 0, 0, 0, 0, 0, 100000000.4, 7000000, 20000000, 3000000, 1500000, 10000000, 81500000) " &
                       "Insert Into P_Fish (Yeeaar, Moonth, Pcode, AstGroupCode, WorkPay, OverPay, NightPay, FridayPay, AbsenceDed, NCIn, NCOut, GrossPay, EmpIns, BossIns, IdelIns, Tax, Advance, NetPay) " &
                       "Values (1405, 12, 9902, 1, 50000000, 0, 0, 0, 1000000, 0, 0, 49000000, 3500000, 10000000, 1500000, 0, 0, 45500000) " &
                       "Insert Into P_Advance (Yeeaar, Moonth, Pcode, Advance, AstAccCred) Values (1405, 11, 9901, 10000000, 31101)")
               End Sub)
    End Sub

    ' Opens the screen of the ribbon button Button for the month, lets Fill set it, presses its Save button answering Yes to each question and
    ' closing the error dialog; returns their texts.
    Private Shared Function Issue(ByVal Button As String, ByVal Month As Integer, Optional ByVal Save As String = "m_save", Optional ByVal Fill As Action(Of Form) = Nothing) As List(Of String)
        ' The timer handler fills this list in the order it finds the dialogs, so Last is the
        ' final message shown.
        Dim Texts As New List(Of String)
        Ui.Run(Sub()
                   Dim M As New InvAcc.frmMain
                   Try
                       Dialogs.Answering(Sub() M.Show())
                       ' Single fails unless exactly one ribbon tab has that caption; First takes
                       ' the first item of the tab's first group that carries the button text.
                       Dim Btn = M.C1Ribbon1.Tabs.Cast(Of C1.Win.C1Ribbon.RibbonTab).Single(Function(T) T.Text = "حقوق و دستمزد").Groups(0).Items.
                                 Cast(Of C1.Win.C1Ribbon.RibbonItem).First(Function(I) I.Text = Button)
                       ' Opening the screen must raise no dialog at all.
                       Assert.Empty(Dialogs.Answering(Sub() Btn.PerformClick()))
                       ' The screen just opened must be the only MDI child.
                       Dim F As Form = M.MdiChildren.Single
                       F.Controls.Find("Yeeaar", True).Single.Text = "1405"
                       ' Months 1 to 12 map to combo indexes 0 to 11, so month 12 selects index
                       ' 11.
                       CType(F.Controls.Find("Moonth", True).Single, ComboBox).SelectedIndex = Month - 1
                       If Fill IsNot Nothing Then Fill(F)
                       ' A modal message box runs its own message loop, so this WinForms timer
                       ' keeps ticking every 300 ms while the blocking Save click is under way.
                       Dim Tm As New Timer With {.Interval = 300}
                       AddHandler Tm.Tick, Sub()
                                               ' ToList takes a snapshot first, because clicking a
                                               ' box closes it and changes OpenForms during the
                                               ' loop. The text is read through the non-public
                                               ' msgbox_text field by reflection.
                                               For Each B As Form In Application.OpenForms.Cast(Of Form).Where(Function(X) X.GetType.Name.Contains("MessageBox")).ToList()
                                                   Texts.Add(CStr(B.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(B)))
                                                   B.Controls.OfType(Of Button).First.PerformClick()
                                               Next
                                               ' Other modal forms are recorded by type name and
                                               ' closed, so the Save click can return.
                                               For Each D As Form In Application.OpenForms.Cast(Of Form).Where(Function(X) X.Modal AndAlso Not X.GetType.Name.Contains("MessageBox")).ToList()
                                                   Texts.Add(D.GetType.Name) : D.Close()
                                               Next
                                           End Sub
                       Tm.Start()
                       Try
                           ' Single fails unless exactly one control has the Save name; the click
                           ' blocks until the dialogs it raises are handled.
                           CType(F.Controls.Find(Save, True).Single, Button).PerformClick()
                       Finally
                           ' Disposing in Finally stops the timer even when the click throws, so
                           ' no tick can reach a closed screen.
                           Tm.Dispose()
                       End Try
                   Finally
                       ' Closing the main form also closes its MDI child screen.
                       M.Close()
                   End Try
               End Sub)
        Return Texts
    End Function

    ''' <summary>
    ''' ItemArray joins a NULL as an empty string, which is why an empty DetailAccCode shows as a
    ''' double space, as in "81101  184500000 1000000".
    ''' </summary>
    Private Shared Function Lines(ByVal Sql As String) As String()
        Return SQLLib.SelectX(Sql).Rows.Cast(Of DataRow).Select(Function(R) String.Join(" ", R.ItemArray)).ToArray()
    End Function

    ' The salary voucher (op 601): each field on its account, the advance and the net pay per person, balanced; the payslips keep its number.
    ' Issued again, the screen offers to replace the temporary voucher and writes the new one on the same number.
    <Fact>
    Public Sub SalaryVoucherIsWrittenBalancedAndReplacesTheTemporaryOne()
        Dim Texts = Issue("سند حقوق", 12)
        ' Both payslips carry the same voucher number, so Max returns it.
        Dim No = CInt(TestDb.Scalar("Select Max(DocNo) From P_Fish Where Yeeaar = 1405 And Moonth = 12"))
        Assert.Equal("سند حسابداري ثبت شد", Texts.Last)
        ' The figures add up from the seeded payslips. Debit on 81101: 90000000.4+50000000 work,
        ' 10000000 overtime, 30000000 employer insurance and 4500000 idle insurance give 184500000
        ' with the .4 dropped. The 1000000 absence deduction is credited on 81101. Credit on
        ' 31201: 10500000+30000000+4500000+1500000 = 46500000. Credit on 31101 for 9901: advance
        ' plus net, 10000000+81500000. Credits total 184500000, matching the debit.
        Assert.Equal({"81101  184500000 1000000", "31201  0 46500000", "31101 9901 0 91500000", "31101 9902 0 45500000"},
                     Lines("Select AstAccCode, DetailAccCode, Sum(DebtPrice), Sum(CredPrice) From A_AccDocItems Where FinancYear = N'1405' And TempDocNo = " & No &
                           " Group By AstAccCode, DetailAccCode Order By AstAccCode Desc, DetailAccCode"))
        ' The header carries op code 601, the voucher date, and an AlDocNo of 0.
        Assert.Equal({"601 1405/12/29 0"}, Lines("Select DocOpCode, strDocDate, AlDocNo From A_AccDocuments Where FinancYear = N'1405' And TempDocNo = " & No))
        Texts = Issue("سند حقوق", 12)
        ' The second run must show a text containing the word checked here before it succeeds.
        Assert.Contains(Texts, Function(T) T.Contains("موقت"))
        Assert.Equal("سند حسابداري ثبت شد", Texts.Last)
        ' The reissued items still sit under the first run's number, with 12 rows.
        Assert.Equal({No & " 12"}, Lines("Select TempDocNo, Count(*) From A_AccDocItems Where FinancYear = N'1405' And TempDocNo = " & No & " Group By TempDocNo"))
        Assert.Equal({No & " 2"}, Lines("Select DocNo, Count(*) From P_Fish Where Yeeaar = 1405 And Moonth = 12 Group By DocNo"))
    End Sub

    ' With an account missing the voucher is refused, nothing is written, and the problem list names the field.
    <Fact>
    Public Sub SalaryVoucherWithAMissingAccountIsRefused()
        ' The Finally block restores the Tax account, so later code sees the mapping again even if
        ' an assertion fails.
        SQLLib.ExecuteX("Update p_DSalaryAcc2 Set Ast = NULL Where FName = N'Tax'")
        Try
            Assert.StartsWith("اقلام سند ناقص است", Issue("سند حقوق", 12).First)
            Assert.Equal(0, CInt(TestDb.Scalar("Select Count(*) From P_Fish Where Yeeaar = 1405 And Moonth = 12 And DocNo Is Not Null")))
            ' P_Doc_Check runs here as a statement with arguments. Only 9901 is listed because
            ' 9902's seeded Tax is 0.
            Assert.Equal({"9901 Tax 1"}, Lines("P_Doc_Check 1405, 12"))
        Finally
            SQLLib.ExecuteX("Update p_DSalaryAcc2 Set Ast = 31201 Where FName = N'Tax'")
            ' The problem list is not closed by Issue, so it is closed here on the UI thread.
            Ui.Run(Sub() Application.OpenForms.OfType(Of Form).Where(Function(F) F.GetType.Name = "frmDocProblem").ToList().ForEach(Sub(F) F.Close()))
        End Try
    End Sub

    ' A payslip in a cost group without debit accounts leaves the lines unbalanced and the voucher is refused; back in its group, the
    ' voucher is issued and committed (another connection sees it).
    <Fact>
    Public Sub UnbalancedSalaryVoucherIsRefusedThenIssued()
        SQLLib.ExecuteX("Update P_Fish Set AstGroupCode = 2 Where Yeeaar = 1405 And Moonth = 12 And Pcode = 9902")
        ' Contains is used because the refusal text need not be the last one collected.
        Assert.Contains(Issue("سند حقوق", 12), Function(T) T.Contains("سند بالانس نيست"))
        ' The leftover problem list is closed before the next issue.
        Ui.Run(Sub() Application.OpenForms.OfType(Of Form).Where(Function(F) F.GetType.Name = "frmDocProblem").ToList().ForEach(Sub(F) F.Close()))
        SQLLib.ExecuteX("Update P_Fish Set AstGroupCode = 1 Where Yeeaar = 1405 And Moonth = 12 And Pcode = 9902")
        Assert.Equal("سند حسابداري ثبت شد", Issue("سند حقوق", 12).Last)
        ' A separate connection shows the payslip links were committed, not only visible to the
        ' application's own connection.
        Using Cn As New SqlClient.SqlConnection(TestDb.ConnectionString)
            Cn.Open()
            Assert.Equal(2, CInt(New SqlClient.SqlCommand("Select Count(*) From P_Fish Where Yeeaar = 1405 And Moonth = 12 And DocNo Is Not Null", Cn).ExecuteScalar()))
        End Using
    End Sub

    ' The voucher deletion screen, given the number it shows, deletes the month's temporary salary voucher and unlinks the payslips.
    <Fact>
    Public Sub DeletionScreenDeletesTheTemporarySalaryVoucher()
        Issue("سند حقوق", 12)
        Dim No = CInt(TestDb.Scalar("Select Max(DocNo) From P_Fish Where Yeeaar = 1405 And Moonth = 12"))
        ' The deletion screen requires the shown random code to be typed back, so Fill copies
        ' lblRandom into txtRnd before cmd_DelDoc is pressed.
        Assert.Equal("حذف سند انجام شد ", Issue("فرم حذف اسناد حسابداري", 12, "cmd_DelDoc", Sub(F) F.Controls.Find("txtRnd", True).Single.Text = F.Controls.Find("lblRandom", True).Single.Text).Last)
        ' The item and header counts are added together, so both tables must be empty for that
        ' number.
        Assert.Equal(0, CInt(TestDb.Scalar("Select Count(*) From A_AccDocItems Where FinancYear = N'1405' And TempDocNo = " & No) + TestDb.Scalar("Select Count(*) From A_AccDocuments Where FinancYear = N'1405' And TempDocNo = " & No)))
        Assert.Equal(0, CInt(TestDb.Scalar("Select Count(*) From P_Fish Where Yeeaar = 1405 And Moonth = 12 And DocNo Is Not Null")))
    End Sub

    ' The advance voucher (op 602): the advance debited to the person on P_Constant.AstAdvance against its credit account.
    <Fact>
    Public Sub AdvanceVoucherIsWrittenBalanced()
        Assert.Equal("سند حسابداري ثبت شد", Issue("سند مساعده", 11).Last)
        Dim No = CInt(TestDb.Scalar("Select DocNo From P_Advance Where Yeeaar = 1405 And Moonth = 11"))
        ' Ordered by idRow, the debit on 11401 for person 9901 comes first, then the credit on
        ' 31101 with no detail account.
        Assert.Equal({"11401 9901 10000000 0", "31101  0 10000000"},
                     Lines("Select AstAccCode, DetailAccCode, DebtPrice, CredPrice From A_AccDocItems Where FinancYear = N'1405' And TempDocNo = " & No & " Order By idRow"))
    End Sub

    ' The salary voucher of the month's payroll run, refused once the employer's insurance (BossIns) is left without a debit account on 014's
    ' list, opens the problem list (frmDocProblem): its rows name the person, the field and the cost group (P_Doc_Check's Pcode, Problem, Code).
    <Fact>
    Public Sub ProblemListNamesTheStaffFieldAndGroupLackingAnAccount()
        ' Two employees are created, their worked values set, and the payroll calculation saved,
        ' so payslips exist for the voucher.
        SalaryJobsTests.TwoEmployees()
        SalaryJobsTests.Worked("9951 0", "9952 0")
        Assert.Contains("محاسبات با موفقيت انجام شد ", SalaryJobsTests.OnScreen("حقوق و دستمزد", "محاسبات حقوق", Sub(F) SalaryJobsTests.Click(F, "m_save")))
        SalaryJobsTests.OnScreen("پيكربندي", "حساب هاي بدهكار سند حقوق", Sub(F)
                                                                          Dim G = CType(SalaryJobsTests.Box(F, "fgList"), C1.Win.C1FlexGrid.Classic.C1FlexGridClassic)
                                                                          ' The debit account cell in column 2 is emptied for
                                                                          ' the single row whose column 5 reads BossIns;
                                                                          ' Single fails if that row is missing or repeated.
                                                                          SalaryJobsTests.TypeCell(G, Enumerable.Range(1, G.Rows - 1).Single(Function(R) G.get_TextMatrix(R, 5) = "BossIns"), 2, "")
                                                                          SalaryJobsTests.Click(F, "cmdOk")
                                                                      End Sub)
        ' The voucher is issued for month 1.
        Assert.StartsWith("اقلام سند ناقص است", Issue("سند حقوق", 1).First)
        Dim Shown As New List(Of String)
        Ui.Run(Sub()
                   ' frmDocProblem is still open after Issue returns, so its grid is read here and
                   ' the form closed.
                   Dim P = Application.OpenForms.Cast(Of Form).Single(Function(X) X.GetType.Name = "frmDocProblem")
                   Dim G = CType(SalaryJobsTests.Box(P, "fgShow"), C1.Win.C1FlexGrid.Classic.C1FlexGridClassic)
                   ' Grid column 0 is skipped; row 0 is the header, which is why the expected
                   ' result starts with the column titles.
                   For R = 0 To G.Rows - 1
                       Shown.Add(String.Join(" ", Enumerable.Range(1, G.Cols - 1).Select(Function(C) G.get_TextMatrix(R, C))))
                   Next
                   P.Close()
               End Sub)
        ' One row appears per employee, since both lack the employer-insurance account in the same
        ' cost group.
        Assert.Equal({"كد پرسنلي شرح كد", "9951 BossIns 1", "9952 BossIns 1"}, Shown.ToArray)
    End Sub
End Class
