' Drives the year-end screens of the Mali module through the main window's ribbon and checks the
' ledger rows they write. The constructor logs in, makes sure account 31101 exists and is set as
' CloseAst, and seeds one balanced cash-sale voucher for 1405 only when none with that description
' exists yet. SavedFromRibbon opens a screen, clicks its save while a timer answers the message
' boxes, and hands the collected texts to the test. Bal sums debit minus credit over the account
' tree for any filter. Each test deletes the vouchers it issued in Finally, so the shared database
' returns to its seeded state.
Imports JMPUB
Imports Xunit

' 012_Mali's year-end from the ribbon: the P&L voucher, then the closing and opening vouchers, over a balanced voucher of 1405 (cash against sales).
Public Class MaliClosingTests
    ''' <summary>
    ''' xUnit builds a new instance for each test, so this setup runs before every Fact; the Count
    ''' guard below keeps the sale from being typed a second time.
    ''' </summary>
    Public Sub New()
        Ui.Run(AddressOf TestDb.LoggedIn)
        ' The retained earnings' accounts 311/31101, added on "فرم معرفي حسابها".
        InvAccCostingTests.AccountEntered(311, 31101, "سود و زيان انباشته", True)
        ' No screen writes z_config.CloseAst (014's settings have no box for it).
        Ui.Run(Sub() SQLLib.ExecuteX("Update Z_Config Set CloseAst = 31101"))
        ' The cash sale, typed once on "صدور سند" (its accounts ask for a detail: the warehouses' class allowed on 014 first).
        If CInt(TestDb.Scalar("Select Count(*) From A_AccDocuments Where FinancYear = N'1405' And DocDesc = N'فروش نقدي'")) = 0 Then
            FreshDbJobs2Tests.WarehousesAllowed()
            ' The sale debits 3000000 to 11101 and credits 3000000 to 61101, both with detail
            ' 1001, so it balances. The first test's PL <= -3000000 rests on that credit.
            MaliJobsTests.Voucher("1405/11/05", "فروش نقدي", {"11101", "1001", "فروش", "3000000", "", "61101", "1001", "فروش", "", "3000000"})
        End If
    End Sub

    ' Clicks the "مالي" tab's button of that caption, presses the screen's save answering Yes, and hands Check the screen and the message texts.
    Private Shared Sub SavedFromRibbon(Of T As Form)(ByVal Button As String, ByVal Save As Func(Of T, Button), ByVal Check As Action(Of T, List(Of String)))
        Ui.Run(Sub()
                   Dim M As New InvAcc.frmMain
                   Try
                       Dialogs.Answering(Sub() M.Show())
                       Dim Btn = M.C1Ribbon1.Tabs.Cast(Of C1.Win.C1Ribbon.RibbonTab).Single(Function(X) X.Text = "مالي").Groups(0).Items.
                                 Cast(Of C1.Win.C1Ribbon.RibbonItem).Single(Function(I) I.Text = Button)
                       Assert.Empty(Dialogs.Answering(Sub() Btn.PerformClick()))
                       Dim F = CType(M.MdiChildren.Single, T)
                       Dim Texts As New List(Of String)
                       ' Save's click blocks inside a modal message box, and this timer still
                       ' ticks in that modal loop every 300 ms. Each tick reads the box's private
                       ' msgbox_text by reflection and clicks its first button, so the save can
                       ' run on to its end.
                       Dim Tm As New Timer With {.Interval = 300}
                       AddHandler Tm.Tick, Sub()
                                               ' ToList takes a snapshot first, because clicking a
                                               ' box closes it and changes Application.OpenForms
                                               ' during the loop.
                                               For Each B As Form In Application.OpenForms.Cast(Of Form).Where(Function(X) X.GetType.Name.Contains("MessageBox")).ToList()
                                                   Texts.Add(CStr(B.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(B)))
                                                   B.Controls.OfType(Of Button).First.PerformClick()
                                               Next
                                           End Sub
                       Tm.Start()
                       Try
                           Save(F).PerformClick()
                       Finally
                           ' Disposed in Finally, so the timer stops clicking boxes once the save
                           ' returns or throws.
                           Tm.Dispose()
                       End Try
                       Check(F, Texts)
                   Finally
                       ' Closing the main window keeps the next test's MdiChildren.Single from
                       ' finding a stale child.
                       M.Close()
                   End Try
               End Sub)
    End Sub

    ' Debit minus credit of the year's lines that meet Where (over the lines I and their group G).
    Private Shared Function Bal(ByVal Year As String, ByVal Where As String) As Decimal
        ' IsNull turns a filter with no lines into 0 rather than DBNull, which CDec cannot
        ' convert. Where is pasted into the SQL as it stands, so callers pass a ready condition
        ' such as "I.TempDocNo = 7".
        Return CDec(TestDb.Scalar("Select IsNull(Sum(I.DebtPrice - I.CredPrice), 0) From A_AccDocItems I Left Join A_AstAccIdent A On A.AstAccCode = I.AstAccCode Left Join A_TotalAccIdent T On T.TotalAccCode = A.TotalAccCode " &
                                  "Left Join A_AccSubGroup S On S.SubGrpCode = T.SubGrpCode Left Join A_AccGroup G On G.GrpCode = S.GrpCode Where I.FinancYear = N'" & Year & "' And " & Where))
    End Function

    ' The P&L accounts' balance of 1405 goes to z_config.CloseAst on a balanced voucher; the year keeps its number as CloseDocNo.
    <Fact>
    Public Sub ProfitAndLossVoucherClosesTheIncomeAccountsIntoCloseAst()
        Ui.Run(Sub()
                   ' With only the seeded sale, PL is -3000000 (the 61101 credit); other vouchers
                   ' of 1405 can only push it further down for the assertion to hold.
                   Dim PL = Bal("1405", "G.GrpType = 2")
                   Assert.True(PL <= -3000000)
                   Try
                       SavedFromRibbon(Of Mali.frmSoodZianDoc)("سند سود و زيان", Function(F) F.cmdSave, Sub(F, Texts)
                                                              Dim No = CInt(TestDb.Scalar("Select CloseDocNo From A_FinancYearInf Where FinancYear = N'1405'"))
                                                              Assert.Equal({"آيا مطمئن هستيد؟", "اتمام عمليات"}, Texts.ToArray())
                                                              Assert.Equal(No.ToString, F.EDocNo.Text)
                                                              ' The voucher itself nets to zero, and the P&L
                                                              ' groups end at zero. The whole PL lands on 31101
                                                              ' with its sign, e.g. -3000000 as a 3000000 credit.
                                                              Assert.Equal(0D, Bal("1405", "I.TempDocNo = " & No))
                                                              Assert.Equal(0D, Bal("1405", "G.GrpType = 2"))
                                                              Assert.Equal(PL, Bal("1405", "I.TempDocNo = " & No & " And I.AstAccCode = 31101"))
                                                          End Sub)
                   Finally
                       ' Deletes the voucher by the stored CloseDocNo and resets it to 0, so the
                       ' next run issues the P&L voucher afresh.
                       SQLLib.ExecuteX("Exec A_spDeleteDoc N'1405', " & TestDb.Scalar("Select CloseDocNo From A_FinancYearInf Where FinancYear = N'1405'") & " Update A_FinancYearInf Set CloseDocNo = 0 Where FinancYear = N'1405'")
                   End Try
               End Sub)
    End Sub

    ' With 1406 defined, the closing voucher zeroes every account of 1405 and the opening voucher of 1406 brings the same balances in.
    <Fact>
    Public Sub ClosingAndOpeningVouchersCarryTheBalancesIntoTheNextYear()
        Ui.Run(Sub()
                   ' 1406 is removed first, so the year screen creates it rather than finding it.
                   SQLLib.ExecuteX("Delete From A_FinancYearInf Where FinancYear = N'1406'")
                   MaliJobsTests.FromRibbon("تعريف سال مالي", Sub(F)
                       Dim Y = CType(F, Mali.frmAccFinYear)
                       ' The screen acts when the field is left, not when its text changes, so
                       ' OnLeave is raised by hand.
                       Y.dcmFinancYear.Text = "1406" : Members.Invoke(Y.dcmFinancYear, "OnLeave", EventArgs.Empty)
                       Assert.Equal({"آيا مطمئن هستيد؟", ".ثبت انجام شد"}, MaliJobsTests.Yes(Sub() Y.cmdSave.PerformClick()))
                   End Sub)
                   ' The cash balance is taken before closing, to compare with the 1406 opening
                   ' line of 11101.
                   Dim Cash = CDec(TestDb.Scalar("Select Sum(DebtPrice - CredPrice) From A_AccDocItems Where FinancYear = N'1405' And AstAccCode = 11101"))
                   Try
                       SavedFromRibbon(Of Mali.frmAccCloseDoc)("سند اختتاميه و افتتاحيه", Function(F) F.cmdSave, Sub(C, Texts)
                                                                       Dim Y = SQLLib.SelectX("Select EndDocNo From A_FinancYearInf Where FinancYear = N'1405' Union All Select StartDocNo From A_FinancYearInf Where FinancYear = N'1406'")
                                                                       Dim ENo = CInt(Y.Rows(0)(0)), SNo = CInt(Y.Rows(1)(0))
                                                                       Assert.Equal({"آيا مطمئن هستيد؟", "اسناد اختتاميه و افتتاحيه صادر شدند. "}, Texts.ToArray())
                                                                       Assert.Equal({ENo.ToString, SNo.ToString, "1405/12/29", "1406/01/01"}, {C.EDocNo.Text, C.SDocNo.Text, C.EDocDate.Text, C.SDocDate.Text})
                                                                       ' Groups by account and all three detail codes:
                                                                       ' after closing, no such combination in 1405 may
                                                                       ' have debit and credit sums that differ.
                                                                       Assert.Equal(0, CInt(TestDb.Scalar("Select Count(*) From (Select AstAccCode From A_AccDocItems Where FinancYear = N'1405' Group By AstAccCode, DetailAccCode, DetailAccCode2, DetailAccCode3 Having Sum(DebtPrice) <> Sum(CredPrice)) B")))
                                                                       Assert.Equal(0D, Bal("1405", "I.TempDocNo = " & ENo))
                                                                       Assert.Equal(0D, Bal("1406", "I.TempDocNo = " & SNo))
                                                                       Assert.Equal(Cash, Bal("1406", "I.TempDocNo = " & SNo & " And I.AstAccCode = 11101"))
                                                                   End Sub)
                   Finally
                       ' Removes the closing voucher and resets EndDocNo. It then drops every 1406
                       ' line, voucher and year row, which also takes away the opening voucher.
                       SQLLib.ExecuteX("Exec A_spDeleteDoc N'1405', " & TestDb.Scalar("Select EndDocNo From A_FinancYearInf Where FinancYear = N'1405'") & " Update A_FinancYearInf Set EndDocNo = 0 Where FinancYear = N'1405' " &
                                       "Delete From A_AccDocItems Where FinancYear = N'1406' Delete From A_AccDocuments Where FinancYear = N'1406' Delete From A_FinancYearInf Where FinancYear = N'1406'")
                   End Try
               End Sub)
    End Sub
End Class
