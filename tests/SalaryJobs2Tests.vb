' Drives the salary and personnel screens through the helpers imported from SalaryJobsTests. Each
' test seeds staff 9951 and 9952 with TwoEmployees, adds lookup or payslip rows by SQL, and opens
' a screen by its menu group and title with OnScreen. It then fills controls by name, clicks
' buttons, and checks the rows, grid cells or files the screen leaves behind. Dialogs raised by a
' click are answered through Dialogs.Answering, with callbacks that tell dialogs apart by type
' name. OnScreen and Answering return the shown texts, which tests collect and search. TwoPayslips
' builds on Identified for the two disk tests, and most tests clear their month's rows both before
' they run and in Finally.
Imports JMPUB
Imports Xunit
Imports Tests.SalaryJobsTests

' More of 015_Salary's and 004_Personel's jobs (see SalaryJobsTests): staff codes 9951-9959, payroll month 1405/1.
Public Class SalaryJobs2Tests
    Public Sub New()
        ' xUnit creates a new instance for every test, so each test starts logged in.
        Ui.Run(Sub() TestDb.LoggedIn())
    End Sub

    ' The order review splits an order into fixed pay (the items P_SalFix marks fixed) and benefits.
    <Fact>
    Public Sub OrderReviewSplitsFixedPayFromBenefits()
        TwoEmployees()
        ' Sal8 is given 5,000,000 so the order has a benefit part next to the 100,000,000 fixed
        ' pay the review expects for 9951.
        SQLLib.ExecuteX("Update P_SalaryOrderLast Set Sal8 = 5000000 Where Pcode = 9951")
        OnScreen("پرسنلي", "فرم مرور احكام كارگزيني", Sub(F)
                                                         Dim H = CType(Box(F, "fgListH"), C1.Win.C1FlexGrid.Classic.C1FlexGridClassic)
                                                         Dim G = CType(Box(F, "Fglist"), C1.Win.C1FlexGrid.Classic.C1FlexGridClassic)
                                                         ' The row is located by staff code in column 1,
                                                         ' scanning from row 1 past the caption row. Single
                                                         ' fails if 9951 is missing or listed twice.
                                                         H.Row = Enumerable.Range(1, H.Rows - 1).Single(Function(I) H.get_TextMatrix(I, 1) = "9951")
                                                         ' OnClick is invoked by name so the grid's own click
                                                         ' handling fills Fglist for the chosen row.
                                                         Members.Invoke(H, "OnClick", EventArgs.Empty)
                                                         ' Columns 7, 8 and 9 of the detail row give fixed
                                                         ' pay, benefits and their total: 100,000,000 +
                                                         ' 5,000,000 = 105,000,000.
                                                         Assert.Equal({100000000.0, 5000000, 105000000}, {Val(G.get_TextMatrix(1, 7)), Val(G.get_TextMatrix(1, 8)), Val(G.get_TextMatrix(1, 9))})
                                                     End Sub)
    End Sub
    ' The month's two payslips (1405/9) of TwoEmployees' staff, with the identity data the tax and insurance disks read, as the personnel file stores it.
    Private Shared Sub TwoPayslips()
        ' Identified(True) fills in the identity fields, insurance number and job code that both
        ' disks read.
        TwoEmployees()
        Identified(True)
        ' The payslips as a payroll run leaves them (a run's output; no screen types them).
        SQLLib.ExecuteX("Delete From P_Fish Where Yeeaar = 1405 And Moonth = 9 " &
            "Insert Into P_Fish (Yeeaar, Moonth, Pcode, InsurBranch, WorkDays, FixSalary, WorkPay, OverPay, NightPay, FridayPay, NCIn, GrossPay, InsIncome, EmpIns, BossIns, IdelIns, TaxIncome, Tax, NetPay) Values (1405, 9, 9951, 1, 30, 100000000, 100000000, 0, 0, 0, 0, 100000000, 100000000, 7000000, 20000000, 3000000, 93000000, 4300000, 88700000) " &
            "Insert Into P_Fish (Yeeaar, Moonth, Pcode, InsurBranch, WorkDays, FixSalary, WorkPay, OverPay, NightPay, FridayPay, NCIn, GrossPay, InsIncome, EmpIns, BossIns, IdelIns, TaxIncome, Tax, NetPay) Values (1405, 9, 9952, 1, 15, 60000000, 30000000, 0, 0, 0, 0, 30000000, 30000000, 2100000, 6000000, 900000, 27900000, 0, 27900000)")
    End Sub

    ' The identity data the tax and insurance disks read, typed into the files of 9951 and 9952 (the degree entered on انواع مدارك تحصيلي),
    ' with an insurance number and job where Insured.
    Friend Shared Sub Identified(ByVal Insured As Boolean)
        ' Removing an earlier degree row first means Based adds the only row with this code, and
        ' the Scalar below reads its idBase.
        SQLLib.ExecuteX("Delete From P_Base Where BaseType = 7 And BaseCode = 9951")
        Based("انواع مدارك تحصيلي", "9951", "ليسانس")
        Dim Degree = CInt(TestDb.Scalar("Select idBase From P_Base Where BaseType = 7 And BaseCode = 9951"))
        ' Filed opens each listed staff file and hands the callback the form and the staff code.
        Filed(Sub(F, P)
                  ' Each entry is split at its first space into a control name and a value. The
                  ' national ID ends in P − 9950, giving 0012345671 for 9951 and 0012345672 for
                  ' 9952.
                  For Each B In {"Pname حسن", "IdNo 12", "BPlace تهران", "IdPlace تهران", "Bdate 1370/01/01", "EmployDate 1400/01/01", "NationalID 001234567" & (P - 9950)}
                      Box(F, B.Split(" "c)(0)).Text = B.Split(" "c)(1)
                  Next
                  If Insured Then Box(F, "InsurNo").Text = "111"
                  ' The degree combo is set by SelectedValue, using the idBase just read, not by
                  ' its text.
                  CType(Box(F, "dbcGrad"), ComboBox).SelectedValue = Degree
              End Sub, 9951, 9952)
        ' The insurance job code: P_Tab_Job, the list the file's job box offers, has no screen and no rows on a fresh database.
        If Insured Then SQLLib.ExecuteX("Update P_Personel Set JobInit = N'2411' Where Pcode In (9951, 9952)")
    End Sub

    ' The tax disk refuses a month whose staff lack a national ID (listed in frmOrderTest); once given, it writes the staff (WP), the payslips (WH) and
    ' the summary with the payment typed (WK) into the folder the user picks.
    <Fact>
    Public Sub TaxDiskWritesTheStaffPayslipsAndSummary()
        TwoPayslips()
        ' A three-digit national ID for 9952 is what the disk's check rejects, so the first save
        ' must list 9952 and write nothing.
        Filed(Sub(F, P) Box(F, "NationalID").Text = "123", 9952)
        ' The process id keeps the folder apart from other test runs on the same machine.
        Dim Dir = IO.Path.Combine(IO.Path.GetTempPath(), "taxDisk" & Process.GetCurrentProcess.Id)
        IO.Directory.CreateDirectory(Dir)
        Try
            Dim Listed As New List(Of String), Said As New List(Of String)
            Dim Texts = OnScreen("حقوق و دستمزد", "ساخت دیسک مالیات", Sub(F)
                                                                      ' Index 8 of the month combo is month 9, the month
                                                                      ' of TwoPayslips' rows.
                                                                      CType(Box(F, "Moonth"), ComboBox).SelectedIndex = 8
                                                                      CType(Box(F, "cmbTaxBank"), ComboBox).SelectedIndex = 2
                                                                      CType(Box(F, "CmbTaxPay"), ComboBox).SelectedIndex = 0
                                                                      CType(Box(F, "CmbTaxPayType"), ComboBox).SelectedIndex = 2
                                                                      Box(F, "txtaccount").Text = "1234"
                                                                      Box(F, "txtshobeh").Text = "مركزي"
                                                                      Box(F, "txtCheqSerial").Text = "5566"
                                                                      Box(F, "txtcheqDate").Text = "1405/09/30"
                                                                      ' The private folder dialog is given its path
                                                                      ' directly, so the save writes to Dir without
                                                                      ' showing a folder picker.
                                                                      CType(Members.Field(F, "_FolderBrowserDialogTextDBF"), FolderBrowserDialog).SelectedPath = Dir
                                                                      ' frmOrderTest records its first listed row and
                                                                      ' FrmDiskinf is simply closed. Any other dialog is
                                                                      ' dismissed through its OK button and skips the
                                                                      ' Close below.
                                                                      Dim Answer = Sub(D As Form)
                                                                                       If D.GetType.Name = "frmOrderTest" Then
                                                                                           Dim G = CType(Box(D, "fgList"), C1.Win.C1FlexGrid.Classic.C1FlexGridClassic)
                                                                                           Listed.Add(G.get_TextMatrix(1, 1) & " " & G.get_TextMatrix(1, 2))
                                                                                       ElseIf D.GetType.Name <> "FrmDiskinf" Then
                                                                                           D.Controls.OfType(Of Button).First(Function(B) B.Text = "OK").PerformClick()
                                                                                           Exit Sub
                                                                                       End If
                                                                                       D.Close()
                                                                                   End Sub
                                                                      ' The first save runs while 9952's ID is invalid.
                                                                      Said.AddRange(Dialogs.Answering(Of Form)(Sub() Click(F, "m_Save"), Answer))
                                                                      ' WP.TXT is absent after the first save, so a
                                                                      ' refused check stops the save before any file is
                                                                      ' written.
                                                                      Assert.False(IO.File.Exists(IO.Path.Combine(Dir, "WP.TXT")))
                                                                      ' The ID is corrected by SQL, not through the file
                                                                      ' screen, and the second save should pass the check.
                                                                      SQLLib.ExecuteX("Update P_Personel Set NationalID = N'0012345672' Where Pcode = 9952")
                                                                      Said.AddRange(Dialogs.Answering(Of Form)(Sub() Click(F, "m_Save"), Answer))
                                                                  End Sub)
            ' Listed holds one entry across both saves, so only the first save raised
            ' frmOrderTest.
            Assert.Equal({"9952 مريم احمدي"}, Listed.ToArray)
            Assert.Contains(Texts.Concat(Said), Function(T) T.StartsWith("کدملی یا محل تولد"))
            ' Each WP line holds the national ID, the two names from TwoEmployees, then Pname,
            ' IdNo, Bdate, BPlace, IdPlace, degree and EmployDate as Identified typed them, and
            ' finally the staff code.
            Assert.Equal({"0012345671,علي,رضايي,حسن,12,1370/01/01,تهران,تهران,ليسانس,1400/01/01,9951", "0012345672,مريم,احمدي,حسن,12,1370/01/01,تهران,تهران,ليسانس,1400/01/01,9952"},
                         IO.File.ReadAllLines(IO.Path.Combine(Dir, "WP.TXT")))
            ' The file name carries year and two-digit month (WH + 1405 + 09). Each line carries
            ' WorkDays, WorkPay, GrossPay, EmpIns, TaxIncome and Tax of the payslip, so 9952 shows
            ' 30,000,000, not its FixSalary of 60,000,000.
            Assert.Equal({"0012345671,1405,9,30,100000000,0,0,100000000,7000000,93000000,4300000", "0012345672,1405,9,15,30000000,0,0,30000000,2100000,27900000,0"},
                         IO.File.ReadAllLines(IO.Path.Combine(Dir, "WH140509.TXT")))
            ' The summary adds up both payslips: 2 slips, gross 100,000,000 + 30,000,000 =
            ' 130,000,000, tax income 93,000,000 + 27,900,000 = 120,900,000 and tax 4,300,000.
            ' Then come today's date and the account, branch, cheque serial and date typed on the
            ' screen.
            Assert.Equal({"1405,9,2,130000000,120900000,4300000,3," & Pub1.curDate & ",1234,مركزي,5566,1405/09/30,1,3"}, IO.File.ReadAllLines(IO.Path.Combine(Dir, "WK140509.TXT")))
        Finally
            SQLLib.ExecuteX("Delete From P_Fish Where Yeeaar = 1405 And Moonth = 9")
            ' The folder is deleted recursively, since the successful save left files in it.
            IO.Directory.Delete(Dir, True)
        End Try
    End Sub
    ' The insurance disk refuses a month whose staff lack an insurance number (listed in frmInsNoTest); once given, it reads the insured and workshop rows
    ' (QR80_01, QR81_01) and stops where it writes DSKKAR00/DSKWOR00.dbf through the Visual FoxPro OLE DB provider (Mono has no OleDb).
    <Fact>
    Public Sub InsuranceDiskChecksTheInsuranceNumbersAndReachesTheDbfFiles()
        TwoPayslips()
        ' No insurance number: the file screen saves an empty one as '0', which the disk's check passes.
        SQLLib.ExecuteX("Update P_Personel Set InsurNo = Null Where Pcode = 9952")
        ' A per-process temp folder, as in the tax test, which Finally deletes with its contents.
        Dim Dir = IO.Path.Combine(IO.Path.GetTempPath(), "insDisk" & Process.GetCurrentProcess.Id)
        IO.Directory.CreateDirectory(Dir)
        Try
            ' First and Later keep each save's texts apart, so each message can be checked against
            ' the save that raised it.
            Dim Listed As New List(Of String), First As List(Of String) = Nothing, Later As List(Of String) = Nothing
            Dim Texts = OnScreen("حقوق و دستمزد", "ساخت ديسك بيمه", Sub(F)
                                                                     CType(Box(F, "Moonth"), ComboBox).SelectedIndex = 8
                                                                     ' Branch 1 matches the InsurBranch of both payslips.
                                                                     CType(Box(F, "BranchCode"), ComboBox).SelectedValue = 1
                                                                     CType(Members.Field(F, "_FolderBrowserDialogTextDBF"), FolderBrowserDialog).SelectedPath = Dir
                                                                     Dim Answer = Sub(D As Form)
                                                                                      If D.GetType.Name = "frmInsNoTest" Then
                                                                                          Dim G = CType(Box(D, "fgList"), C1.Win.C1FlexGrid.Classic.C1FlexGridClassic)
                                                                                          Listed.Add(G.get_TextMatrix(1, 1) & " " & G.get_TextMatrix(1, 3) & " " & G.get_TextMatrix(1, 4))
                                                                                          ' The check dialog is closed after its first row is
                                                                                          ' recorded, letting the refused save return.
                                                                                          D.Close()
                                                                                      ElseIf D.GetType.Name = "FrmDiskinf" Then
                                                                                          D.Close()
                                                                                      Else
                                                                                          ' Any dialog other than the two named ones is
                                                                                          ' dismissed through its OK button.
                                                                                          D.Controls.OfType(Of Button).First(Function(B) B.Text = "OK").PerformClick()
                                                                                      End If
                                                                                  End Sub
                                                                     First = Dialogs.Answering(Of Form)(Sub() Click(F, "m_Save"), Answer)
                                                                     ' The insurance number is set by SQL, so the second
                                                                     ' save gets past the check.
                                                                     SQLLib.ExecuteX("Update P_Personel Set InsurNo = N'222' Where Pcode = 9952")
                                                                     Later = Dialogs.Answering(Of Form)(Sub() Click(F, "m_Save"), Answer)
                                                                 End Sub)
            ' Only 9952, whose number was nulled, is listed, and only by the first save, since
            ' Listed holds one entry across both.
            Assert.Equal({"9952 احمدي "}, Listed.ToArray)
            Assert.Contains("شماره بیمه یا کد شغل بیمه یاکدملی بعضی ازپرسنل وارد نشده", Texts.Concat(First))
            ' The second save gets as far as writing the dbf files, where the OleDb failure
            ' message ends the run.
            Assert.Contains("5  OleDb is not implemented.", Texts.Concat(Later))
        Finally
            SQLLib.ExecuteX("Delete From P_Fish Where Yeeaar = 1405 And Moonth = 9")
            IO.Directory.Delete(Dir, True)
        End Try
    End Sub
    ' The advance voucher screen (op 602) writes the month's advances as a voucher: the advance debited to the person against its credit account.
    <Fact>
    Public Sub AdvanceVoucherScreenWritesTheVoucher()
        TwoEmployees()
        ' Accounts 11401 and 31101 are put into the chart so that the voucher can post to them.
        Charted("11401|مساعده كاركنان|114|مساعده|11", "31101|حقوق پرداختني|311|حقوق پرداختني|32")
        ' Month 3's advances are cleared, and P_Constant is pointed at the two accounts the
        ' voucher is expected to use.
        SQLLib.ExecuteX("Delete From P_Advance Where Yeeaar = 1405 And Moonth = 3 Update P_Constant Set AstAdvance = 11401, AstCredAdvance = 31101")
        ' The advances must be calculated and saved on their own screen first; the voucher screen
        ' only turns the saved month into a voucher.
        OnScreen("حقوق و دستمزد", "محاسبه مساعده كاركنان", Sub(F)
                                                               Box(F, "yeeaar").Text = "1405"
                                                               ' Index 2 is month 3. With 6 typed in Text1, the run
                                                               ' gives 9951 the 6,000,000 advance the voucher check
                                                               ' expects.
                                                               CType(Box(F, "Moonth"), ComboBox).SelectedIndex = 2
                                                               Box(F, "Text1").Text = "6"
                                                               Box(F, "AstAccCred").Text = "31101"
                                                               Click(F, "m_save")
                                                           End Sub)
        Try
            Dim Texts = OnScreen("حقوق و دستمزد", "صدور سند حسابداري مساعده", Sub(F)
                                                                             Box(F, "Yeeaar").Text = "1405"
                                                                             CType(Box(F, "Moonth"), ComboBox).SelectedIndex = 2
                                                                             Click(F, "m_Save")
                                                                         End Sub, True)
            Assert.Equal("سند حسابداري ثبت شد", Texts.Last)
            ' P_Advance keeps the voucher number the save assigned, which links to A_AccDocItems
            ' through TempDocNo.
            Dim No = CInt(TestDb.Scalar("Select DocNo From P_Advance Where Yeeaar = 1405 And Moonth = 3"))
            ' The voucher balances: 6,000,000 is debited to 11401 with 9951 as detail, and the
            ' same amount credited to 31101 with no detail, which shows as the empty field between
            ' two spaces.
            Assert.Equal({"11401 9951 6000000 0", "31101  0 6000000"},
                         Lines("Select AstAccCode, DetailAccCode, DebtPrice, CredPrice From A_AccDocItems Where FinancYear = N'1405' And TempDocNo = " & No & " Order By idRow"))
        Finally
            ' Items and documents are deleted before the P_Advance rows, because both deletes find
            ' their voucher numbers through those rows.
            SQLLib.ExecuteX("Delete From A_AccDocItems Where FinancYear = N'1405' And TempDocNo In (Select DocNo From P_Advance Where Yeeaar = 1405 And Moonth = 3) " &
                            "Delete From A_AccDocuments Where FinancYear = N'1405' And TempDocNo In (Select DocNo From P_Advance Where Yeeaar = 1405 And Moonth = 3) Delete From P_Advance Where Yeeaar = 1405 And Moonth = 3")
        End Try
    End Sub
    ' The monthly non-continuous items screen: an earning (مزايا, PDType 0) of the month looked up for one employee, its amount typed in the grid and saved.
    <Fact>
    Public Sub MonthlyNonContinuousEarningIsEntered()
        TwoEmployees()
        ' Clearing month 5 first means the check below sees only the row this test saves.
        SQLLib.ExecuteX("Delete From P_NCPayDef Where Yeeaar = 1405 And Moonth = 5")
        Try
            Dim Texts = OnScreen("حقوق و دستمزد", "مزايا و كسور غير مستمر ماهانه", Sub(F)
                                                                                 Box(F, "txtYear").Text = "1405"
                                                                                 ' Index 4 is month 5. Option1 and item 2 of cboNoe
                                                                                 ' choose the earning that is saved as PDType 0,
                                                                                 ' PDCode 2.
                                                                                 CType(Box(F, "cboMonth"), ComboBox).SelectedIndex = 4
                                                                                 CType(Box(F, "Option1"), RadioButton).Checked = True
                                                                                 CType(Box(F, "cboNoe"), ComboBox).SelectedValue = 2
                                                                                 Dim P = CType(Box(F, "VSFlexGrid1"), C1.Win.C1FlexGrid.Classic.C1FlexGridClassic)
                                                                                 ' The person grid has two fixed rows, so data starts
                                                                                 ' at row 2 and spans Rows − 2 rows.
                                                                                 P.Row = Enumerable.Range(2, P.Rows - 2).Single(Function(I) P.get_TextMatrix(I, 1) = "9951")
                                                                                 Click(F, "btnLookup")
                                                                                 Dim G = CType(Box(F, "VSFlexGrid2"), C1.Win.C1FlexGrid.Classic.C1FlexGridClassic)
                                                                                 Assert.Equal("9951 كارانه", G.get_TextMatrix(1, 1) & " " & G.get_TextMatrix(1, 4))
                                                                                 ' The amount is typed into column 3 of the looked-up
                                                                                 ' item row before the save.
                                                                                 TypeCell(G, 1, 3, "4000000")
                                                                                 Click(F, "cmdSave")
                                                                             End Sub)
            Assert.Equal({"9951 0 2 4000000"}, Lines("Select PCode, PDType, PDCode, InAmount From P_NCPayDef Where Yeeaar = 1405 And Moonth = 5"))
        Finally
            SQLLib.ExecuteX("Delete From P_NCPayDef Where Yeeaar = 1405 And Moonth = 5")
        End Try
    End Sub
    ' Standing claims and debts: a loan instalment (كسور) entered for an employee through the new-item dialog is stored and listed on lookup.
    <Fact>
    Public Sub StandingDebtIsEnteredAndListed()
        TwoEmployees()
        SQLLib.ExecuteX("Delete From P_NCPayDefUsual Where PCode In (9951, 9952)")
        Try
            Dim Listed As String = ""
            Dim Texts = OnScreen("حقوق و دستمزد", "مطالبات و ديون  پرسنل", Sub(F)
                                                                         ' cmdNew opens the new-item dialog; the instalment
                                                                         ' is typed there and saved with m_save.
                                                                         Dialogs.Answering(Of Form)(Sub() Click(F, "cmdNew"), Sub(D)
                                                                                                                                Enter(D, "pcode", "9951")
                                                                                                                                Box(D, "Price").Text = "5000000"
                                                                                                                                Box(D, "totPrice").Text = "50000000"
                                                                                                                                ' Index 5 is month 6, stored as CalcMonth 6 with
                                                                                                                                ' CalcYear 1405.
                                                                                                                                CType(Box(D, "Moonth"), ComboBox).SelectedIndex = 5
                                                                                                                                Click(D, "m_save")
                                                                                                                                ' The dialog is closed only if the save left it
                                                                                                                                ' open.
                                                                                                                                If D.Visible Then D.Close()
                                                                                                                            End Sub)
                                                                         Dim P = CType(Box(F, "VSFlexGrid1"), C1.Win.C1FlexGrid.Classic.C1FlexGridClassic)
                                                                         P.Row = Enumerable.Range(2, P.Rows - 2).Single(Function(I) P.get_TextMatrix(I, 1) = "9951")
                                                                         Click(F, "btnLookup")
                                                                         Dim G = CType(Box(F, "VSflexGrid2"), C1.Win.C1FlexGrid.Classic.C1FlexGridClassic)
                                                                         Listed = G.get_TextMatrix(1, 1) & " " & G.get_TextMatrix(1, 3)
                                                                     End Sub)
            ' One row is stored, with the 5,000,000 instalment and the 50,000,000 total typed in
            ' the dialog.
            Assert.Equal({"1 3 9951 5000000 50000000 1405 6"}, Lines("Select PDType, PDCode, PCode, InAmount, totAmount, CalcYear, CalcMonth From P_NCPayDefUsual Where PCode = 9951"))
            Assert.Equal("9951 5000000", Listed)
            ' A second instalment of the same item: the one edited in the grid alone takes the new amount (saved on leaving).
            SQLLib.ExecuteX("Insert Into P_NCPayDefUsual (PDType, PDCode, PCode, InAmount, totAmount, totPay, ActiveFlag) Select PDType, PDCode, PCode, InAmount, totAmount, totPay, ActiveFlag From P_NCPayDefUsual Where PCode = 9951")
            OnScreen("حقوق و دستمزد", "مطالبات و ديون  پرسنل", Sub(F)
                                                             Dim P = CType(Box(F, "VSFlexGrid1"), C1.Win.C1FlexGrid.Classic.C1FlexGridClassic)
                                                             P.Row = Enumerable.Range(2, P.Rows - 2).Single(Function(I) P.get_TextMatrix(I, 1) = "9951")
                                                             Click(F, "btnLookup")
                                                             ' Only the first listed row is edited, so only one
                                                             ' of the two identical rows should change.
                                                             TypeCell(CType(Box(F, "VSflexGrid2"), C1.Win.C1FlexGrid.Classic.C1FlexGridClassic), 1, 3, "6000000")
                                                             Click(F, "cmdExit")
                                                         End Sub, True)
            ' Ordered by amount, one row keeps 5,000,000 and the other has 6,000,000.
            Assert.Equal({"5000000", "6000000"}, Lines("Select InAmount From P_NCPayDefUsual Where PCode = 9951 Order By InAmount"))
        Finally
            SQLLib.ExecuteX("Delete From P_NCPayDefUsual Where PCode In (9951, 9952)")
        End Try
    End Sub
    ' The month's leave balances (no voucher yet) are deleted all at once on their correction screen.
    <Fact>
    Public Sub LeaveBalancesOfAMonthAreAllDeleted()
        TwoEmployees()
        ' A single leave balance row with no voucher is seeded for month 10.
        SQLLib.ExecuteX("Delete From P_BuyRVac Where Yeeaar = 1405 And Moonth = 10 Insert Into P_BuyRVac (Flg, Yeeaar, Moonth, Pcode, RVacAmount) Values (1, 1405, 10, 9951, 12)")
        OnScreen("حقوق و دستمزد", "فرم اصلاح مانده مرخصی", Sub(F)
                                                             Box(F, "txtYear").Text = "1405"
                                                             ' Index 9 is month 10.
                                                             CType(Box(F, "cbmonth"), ComboBox).SelectedIndex = 9
                                                             ' The month is retrieved before cmdDelAll, which
                                                             ' acts on the loaded rows.
                                                             Click(F, "cmdRetrieve")
                                                             Click(F, "cmdDelAll")
                                                         End Sub, True)
        Assert.Equal(0, CInt(TestDb.Scalar("Select Count(*) From P_BuyRVac Where Yeeaar = 1405 And Moonth = 10")))
    End Sub
    ' Shift management: the plan of the chosen branch's staff is loaded for the days typed (their usual shift), one day's shift is changed in
    ' the grid as the shift list's pick does, and saving stores every listed day, those of a person without a usual shift (9952) with no shift name or bounds;
    ' loaded again the changed day keeps its shift.
    <Fact>
    Public Sub ShiftPlanIsLoadedEditedAndSaved()
        TwoEmployees()
        ' Leftover shifts, shift lookup rows (BaseType 21) and org unit 9951 are cleared, so the
        ' Based and NewUnit calls below add fresh rows.
        SQLLib.ExecuteX("Delete From P_ActionShifts Where PCode In (9951, 9952) Delete From P_Base Where BaseType = 21 And BaseCode In (9951, 9952) Delete From P_Chart Where DepCode = 9951")
        ' Shift 9951 runs from 7 to 15 and shift 9952 from 15 to 23.
        Based("شيفت", "9951", "صبح", "7", "15")
        Based("شيفت", "9952", "عصر", "15", "23")
        ' Unit 9951 is created under the first node of the organisation tree.
        OnScreen("حقوق و دستمزد", "ساختار سازماني", Sub(F) NewUnit(F, CType(Box(F, "TreeView1"), TreeView).Nodes(0), "9951", "توليد", New List(Of String)))
        ' Only 9951 gets a usual shift; 9952 is left without one so its plan rows come out with no
        ' shift.
        Filed(Sub(F, P) CType(Box(F, "ShiftTemp"), ComboBox).SelectedValue = 9951, 9951)
        ' Both staff are placed in inventory 1's cost centre and the new unit, so the plan loaded
        ' below includes them.
        SQLLib.ExecuteX("Update P_SalaryOrderLast Set CostCode = (Select DetailCode From Inventory Where InvCode = 1), DepId = (Select DepId From P_Chart Where DepCode = 9951) Where Pcode In (9951, 9952)")
        Try
            Dim Shown As String() = Nothing
            Dim Texts = OnScreen("پرسنلي", "مدیریت شیفت پرسنل", Sub(F)
                                                                 Box(F, "TxtFdate").Text = "1405/02/01"
                                                                 Box(F, "TxtTdate").Text = "1405/02/03"
                                                                 Click(F, "CmdRet")
                                                                 Dim GV = CType(Members.Field(F, "_GV"), DevExpress.XtraGrid.Views.Grid.GridView)
                                                                 ' The plan is taken to hold one row per day, with
                                                                 ' each person's days in order; Row + 1 then focuses
                                                                 ' 9951's second day, 1405/02/02.
                                                                 Dim Row = Enumerable.Range(0, GV.RowCount).First(Function(R) CInt(GV.GetRowCellValue(R, "PCode")) = 9951)
                                                                 GV.FocusedRowHandle = Row + 1
                                                                 ' Shift code and description are set together, as
                                                                 ' picking from the shift list does.
                                                                 GV.SetFocusedRowCellValue("ShiftTemp", 9952)
                                                                 GV.SetFocusedRowCellValue("ShiftDesc", "عصر")
                                                                 Click(F, "CmdSave")
                                                                 ' Retrieving again after the save shows what was
                                                                 ' stored, not what is still in the grid.
                                                                 Click(F, "CmdRet")
                                                                 ' Appending "" before Val turns empty cells into 0
                                                                 ' instead of failing.
                                                                 Shown = Enumerable.Range(0, GV.RowCount).Where(Function(R) Val(GV.GetRowCellValue(R, "PCode") & "") = 9951).Select(Function(R) CStr(GV.GetRowCellValue(R, "ActionDateStr") & " " & GV.GetRowCellValue(R, "ShiftDesc"))).ToArray()
                                                             End Sub)
            Assert.Contains(".ثبت انجام شد", Texts)
            Assert.Equal({"1405/02/01 9951 صبح", "1405/02/02 9952 عصر", "1405/02/03 9951 صبح"}, Lines("Select ActionDateStr, ShiftTemp, ShiftDesc From P_ActionShifts Where PCode = 9951 Order By ActionDate"))
            Assert.Equal({"1405/02/01 صبح", "1405/02/02 عصر", "1405/02/03 صبح"}, Shown)
            ' All three of 9952's days are stored, with no shift description or bounds.
            Assert.Equal({"3"}, Lines("Select Count(*) From P_ActionShifts Where PCode = 9952 And ShiftDesc Is Null And MinVal Is Null And MaxVal Is Null"))
        Finally
            ' 9951's usual shift is reset here; the shift rows and the unit are cleared at the
            ' start of the next run.
            SQLLib.ExecuteX("Delete From P_ActionShifts Where PCode In (9951, 9952) Update P_Personel Set ShiftTemp = Null Where Pcode = 9951")
        End Try
    End Sub
    ' The rank check lists the active staff whose last rank date is at least the months typed before the date, with the months now over.
    <Fact>
    Public Sub RankCheckListsTheStaffDueARank()
        TwoEmployees()
        Filed(Sub(F, P)
                  ' Only 9951 has 12 months over. Its rank date of 1400/01/01 is 68 whole months
                  ' before 1405/09/10, while 9952's 1405/01/01 is only 8 months before.
                  Box(F, "rtbDate").Text = If(P = 9951, "1400/01/01", "1405/01/01")
                  Box(F, "rtbOver").Text = If(P = 9951, "12", "")
              End Sub, 9951, 9952)
        Try
            Dim Listed As String() = Nothing
            OnScreen("پرسنلي", "فرم چک کردن مازاد رتبه پرسنل", Sub(F)
                                                                     Box(F, "Maskedbox1").Text = "1405/09/10"
                                                                     ' 48 is the threshold: 68 ≥ 48 lists 9951, and 8 <
                                                                     ' 48 leaves 9952 out.
                                                                     Box(F, "Text1").Text = "48"
                                                                     Click(F, "_Command1_2")
                                                                     Dim G = CType(Box(F, "fgList"), C1.Win.C1FlexGrid.Classic.C1FlexGridClassic)
                                                                     Listed = Enumerable.Range(1, G.Rows - 1).Where(Function(R) G.get_TextMatrix(R, 1) = "9951" Or G.get_TextMatrix(R, 1) = "9952").
                                                                              Select(Function(R) G.get_TextMatrix(R, 1) & " " & G.get_TextMatrix(R, 5) & " " & G.get_TextMatrix(R, 6) & " " & G.get_TextMatrix(R, 7)).ToArray()
                                                                 End Sub)
            ' Columns 5 to 7 are the rank date, the months over, and the 68 months now passed.
            Assert.Equal({"9951 1400/01/01 12 68"}, Listed)
        Finally
            SQLLib.ExecuteX("Update P_Personel Set rtbDate = Null, rtbOverMonth = Null Where Pcode In (9951, 9952)")
        End Try
    End Sub
    ' Automatic orders: a draft order for every active person with an order in force, its base pay and group by the expressions typed (s1 + 1000000, gp + 1);
    ' run again while the drafts stand, it refuses and lists the staff who have one.
    <Fact>
    Public Sub AutomaticOrdersMakeDraftsOnceOnly()
        TwoEmployees()
        ' Every draft is deleted, not only these staff's, so the second run below is refused only
        ' for the drafts this test makes.
        SQLLib.ExecuteX("Delete From P_PreSalaryOrder Delete From P_Base Where BaseType = 2 And BaseCode = 9956")
        Based("انواع حكم", "9956", "ارتقا")
        Try
            Dim Listed As New List(Of String), Said As New List(Of String)
            ' Act is used for both runs, so the refusal comes from the existing drafts and not
            ' from different input.
            Dim Act = Sub(F As Form)
                          CType(Box(F, "OrderType"), ComboBox).SelectedValue = 9956
                          Box(F, "OrderDate").Text = "1405/10/01"
                          Box(F, "ActDate").Text = "1405/10/01"
                          ' The month typed as 1405/10 is stored as CalcYear 1405 and CalcMonth
                          ' 10.
                          Box(F, "CalcDate").Text = "1405/10"
                          Box(F, "_salExp_1").Text = "s1 + 1000000"
                          Box(F, "txtGroup").Text = "gp + 1"
                          ' Each dialog the save raises is recorded by type name and closed, which
                          ' lets the refused run return.
                          Said.AddRange(Dialogs.Answering(Of Form)(Sub() Click(F, "save"), Sub(D)
                                                                                               Listed.Add(D.GetType.Name)
                                                                                               D.Close()
                                                                                           End Sub))
                      End Sub
            Said.AddRange(OnScreen("پرسنلي", "توليد خودكار احكام", Act))
            Assert.Contains(Said, Function(T) T.Contains("ثبت پيش نويس انجام شد"))
            ' s1 + 1000000 gives Sal1 values of 81,000,000 and 61,000,000. Sal2 is carried over
            ' unchanged, and the group minus the view's gp is 1 for both.
            Assert.Equal({"9951 81000000 20000000 1405 10 1", "9952 61000000 0 1405 10 1"}, Lines("Select P.Pcode, Sal1, Sal2, CalcYear, CalcMonth, P.[Group] - V.gp From P_PreSalaryOrder P Join p_vwAutoSalaryOrder_V1 V On V.pCode = P.Pcode Where P.Pcode In (9951, 9952) Order By P.Pcode"))
            OnScreen("پرسنلي", "توليد خودكار احكام", Act)
            ' Across both runs only one dialog was recorded, frmOrderTest, so only the second run
            ' refused.
            Assert.Equal({"frmOrderTest"}, Listed.ToArray)
            ' The refused run left the two drafts as they were and added none.
            Assert.Equal(2, CInt(TestDb.Scalar("Select Count(*) From P_PreSalaryOrder Where Pcode In (9951, 9952)")))
        Finally
            SQLLib.ExecuteX("Delete From P_PreSalaryOrder")
        End Try
    End Sub
End Class
