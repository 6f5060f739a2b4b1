' Drives four payroll screens end to end through the UI, as a logged-in user on the UI thread, and
' checks what each one writes. Each test either reads the rows a save left in the database through
' Lines and TestDb.Scalar, or reads the text files a disk export wrote into a temporary folder.
' The helpers TwoEmployees, Banked, Earned, Charted and Filed, brought in from SalaryJobsTests,
' seed staff 9951 and 9952 before each test drives its screens. Finally blocks delete the year
' 1405 rows and the temporary folders, so a rerun starts from the same state.
Imports JMPUB
Imports Xunit
Imports Tests.SalaryJobsTests

' More of 015_Salary's jobs (see SalaryJobsTests, SalaryJobs2Tests): staff codes 9951-9952, the year 1405's bonus.
Public Class SalaryJobs3Tests
    ''' <summary>
    ''' xUnit builds a new instance for each fact, so every test logs in again on the UI thread
    ''' before it opens a screen.
    ''' </summary>
    Public Sub New()
        Ui.Run(Sub() TestDb.LoggedIn())
    End Sub

    ' The tax disk's independent bonus (its type list's second item): the year's bonus calculated on the bonus screen is written as the staff
    ' (WP), one line a bonus with its taxable part above the tax-free amount (WH) and the summary with the payment typed (WK).
    <Fact>
    Public Sub TaxDiskWritesTheBonusFiles()
        TwoEmployees()
        SalaryJobs2Tests.Identified(False)
        ' The process id in the folder name keeps two test runs at the same time from writing into
        ' one folder.
        Dim Dir = IO.Path.Combine(IO.Path.GetTempPath(), "taxGiftDisk" & Process.GetCurrentProcess.Id)
        IO.Directory.CreateDirectory(Dir)
        Try
            OnScreen("حقوق و دستمزد", "محاسبه عيدي", Sub(F)
                                                     Box(F, "yeeaar").Text = "1405"
                                                     ' The combo is zero-based, so index 11 is month 12,
                                                     ' which is why the expected files end in 140512.
                                                     CType(Box(F, "Moonth"), ComboBox).SelectedIndex = 11
                                                     CType(Box(F, "OptAll"), RadioButton).Checked = True
                                                     CType(Box(F, "OptCalcTypeEmp"), RadioButton).Checked = True
                                                     Box(F, "MaxGift").Text = "0"
                                                     ' With MaxTax at 100000000, the expected taxable
                                                     ' parts are 200000000 - 100000000 = 100000000 and
                                                     ' 120000000 - 100000000 = 20000000, and the last WH
                                                     ' column is a tenth of each.
                                                     Box(F, "MaxTax").Text = "100000000"
                                                     Click(F, "m_save")
                                                 End Sub, True)
            Dim Texts = OnScreen("حقوق و دستمزد", "ساخت دیسک مالیات", Sub(F)
                                                                      Box(F, "TxtYeeaar").Text = "1405"
                                                                      CType(Box(F, "Moonth"), ComboBox).SelectedIndex = 11
                                                                      CType(Box(F, "CmbType"), ComboBox).SelectedIndex = 1
                                                                      CType(Box(F, "cmbTaxBank"), ComboBox).SelectedIndex = 2
                                                                      CType(Box(F, "CmbTaxPay"), ComboBox).SelectedIndex = 0
                                                                      CType(Box(F, "CmbTaxPayType"), ComboBox).SelectedIndex = 2
                                                                      Box(F, "txtaccount").Text = "1234"
                                                                      Box(F, "txtshobeh").Text = "مركزي"
                                                                      Box(F, "txtCheqSerial").Text = "5566"
                                                                      Box(F, "txtcheqDate").Text = "1405/12/20"
                                                                      ' The export writes into the SelectedPath of the
                                                                      ' screen's private folder dialog, so setting it
                                                                      ' points the files at the temporary folder.
                                                                      CType(Members.Field(F, "_FolderBrowserDialogTextDBF"), FolderBrowserDialog).SelectedPath = Dir
                                                                      ' Any message box that pops up during the save is
                                                                      ' answered with OK. The FrmDiskinf form is closed
                                                                      ' instead, so the save can run to its end without
                                                                      ' stopping.
                                                                      Dialogs.Answering(Of Form)(Sub() Click(F, "m_Save"), Sub(D As Form)
                                                                                                                              If D.GetType.Name <> "FrmDiskinf" Then
                                                                                                                                  D.Controls.OfType(Of Button).First(Function(B) B.Text = "OK").PerformClick()
                                                                                                                              Else
                                                                                                                                  D.Close()
                                                                                                                              End If
                                                                                                                          End Sub)
                                                                  End Sub)
            Assert.Equal({"0012345671,علي,رضايي,حسن,12,1370/01/01,تهران,تهران,ليسانس,1400/01/01,9951", "0012345672,مريم,احمدي,حسن,12,1370/01/01,تهران,تهران,ليسانس,1400/01/01,9952"},
                         IO.File.ReadAllLines(IO.Path.Combine(Dir, "WP.TXT")))
            Assert.Equal({"0012345671,1405,12,365,0,0,200000000,200000000,0,100000000,10000000", "0012345672,1405,12,365,0,0,120000000,120000000,0,20000000,2000000"},
                         IO.File.ReadAllLines(IO.Path.Combine(Dir, "WH140512.TXT")))
            ' The summary's 320000000, 120000000 and 12000000 are the sums of the two WH lines'
            ' bonus, taxable and tax columns. Pub1.curDate is inserted because the line carries
            ' the day the disk was made.
            Assert.Equal({"1405,12,2,320000000,120000000,12000000,3," & Pub1.curDate & ",1234,مركزي,5566,1405/12/20,1,3"}, IO.File.ReadAllLines(IO.Path.Combine(Dir, "WK140512.TXT")))
        Finally
            ' The bonus rows are removed even when an assert fails, because a later run would
            ' otherwise find 1405's bonus already calculated.
            SQLLib.ExecuteX("Delete From P_PGift Where Yeeaar = 1405")
            IO.Directory.Delete(Dir, True)
        End Try
    End Sub
    ' The annual raise saved once is shown again with its calculation month (1405/02, not "1405/2_" in the month box's mask), so saving it again
    ' with another rate replaces the drafts without the month retyped; the rank check shows the same saved fields, lists the staff due a rank
    ' with their order's level, and the issue passes the screen's checks (on to P_spIncOrderRotbeh: PersonelJobs2Tests).
    <Fact>
    Public Sub AnnualRaiseAndRankCheckTakeTheSavedCalcMonth()
        TwoEmployees()
        ' Clearing the drafts keeps earlier runs out of the checks, and EmpLevel 3 for 9951 is the
        ' level the rank grid must show in its fourth column.
        SQLLib.ExecuteX("Delete From P_PreSalaryOrder Update P_SalaryOrderLast Set EmpLevel = 3 Where Pcode = 9951")
        Filed(Sub(F, P)
                  Box(F, "rtbDate").Text = "1400/01/01"
                  Box(F, "rtbOver").Text = "12"
              End Sub, 9951)
        Try
            Dim Raise = Sub(Rate As String) OnScreen("پرسنلي", "افزايش سنواتي حقوق", Sub(F)
                                                                                        ' Only the first save types the month. The 20 run
                                                                                        ' leaves CalcDate as the screen loads it, so month 2
                                                                                        ' at the assert can only come from the saved month.
                                                                                        If Rate = "10" Then Box(F, "CalcDate").Text = "1405/02"
                                                                                        Box(F, "IncRate").Text = Rate
                                                                                        Box(F, "IncAmount").Text = "0"
                                                                                        Box(F, "MinDaySalary").Text = "2500000"
                                                                                        Click(F, "m_Save")
                                                                                    End Sub)
            Raise("10")
            ' Emptying the drafts between the saves means the rows read next were written by the
            ' 20 run alone.
            SQLLib.ExecuteX("Delete From P_PreSalaryOrder")
            Raise("20")
            Assert.Equal({"9951 96000000 1405 2", "9952 75000000 1405 2"}, Lines("Select Pcode, Sal1, CalcYear, CalcMonth From P_PreSalaryOrder Where Pcode In (9951, 9952) Order By Pcode"))
            SQLLib.ExecuteX("Delete From P_PreSalaryOrder")
            ' Listed is filled inside the screen's lambda and read after OnScreen returns, so the
            ' values are checked outside the UI callback.
            Dim Listed As String() = Nothing
            Dim Texts = OnScreen("پرسنلي", "فرم چک کردن مازاد رتبه پرسنل", Sub(F)
                                                                                 Box(F, "Maskedbox1").Text = "1405/09/10"
                                                                                 Click(F, "_Command1_2")
                                                                                 Dim G = CType(Box(F, "fgList"), C1.Win.C1FlexGrid.Classic.C1FlexGridClassic)
                                                                                 ' Grid rows start at 1 past the header. Single fails
                                                                                 ' the test if 9951 is missing or listed twice.
                                                                                 Dim R = Enumerable.Range(1, G.Rows - 1).Single(Function(I) G.get_TextMatrix(I, 1) = "9951")
                                                                                 ' The check reads the calc month shown and the
                                                                                 ' grid's level, the months typed on the personnel
                                                                                 ' file (12) and one more column for 9951.
                                                                                 Listed = {Box(F, "CalcDate").Text, G.get_TextMatrix(R, 4), G.get_TextMatrix(R, 6), G.get_TextMatrix(R, 7)}
                                                                                 ' A 1 in column 0 marks 9951's row, so the issue
                                                                                 ' button acts on it.
                                                                                 G.set_TextMatrix(R, 0, 1)
                                                                                 Click(F, "_Command1_1")
                                                                             End Sub)
            Assert.Equal({"1405/02", "3", "12", "68"}, Listed)
            ' These two messages are the screen's own checks on the calc month. Their absence
            ' shows that the month loaded from the saved raise passed validation.
            Assert.DoesNotContain(".ماه محاسبه ميبايست وارد شود", Texts)
            Assert.DoesNotContain(".ماه محاسبه اشتباه است", Texts)
        Finally
            ' This restores 9951's rank date and months from Filed and removes the drafts and
            ' orders the issue wrote.
            SQLLib.ExecuteX("Delete From P_PreSalaryOrder Delete From P_IncOrder Update P_Personel Set rtbDate = Null, rtbOverMonth = Null Where Pcode = 9951")
        End Try
    End Sub
    ' The bank disk of a non-continuous item paid apart (Melli, the item chosen in its list): the month's amounts of that item to each account
    ' of the bank, under the count and total line.
    <Fact>
    Public Sub NonContinuousBankDiskWritesTheItemsAmounts()
        TwoEmployees()
        Dim Dir = IO.Path.Combine(IO.Path.GetTempPath(), "ncDisk" & Process.GetCurrentProcess.Id)
        IO.Directory.CreateDirectory(Dir)
        ' The non-continuous amounts seeded next are paid through this bank, so they appear on its
        ' disk.
        Banked("بانك ملي")
        ' Month 2 gets item 2 for both staff and item 1 for 9952. The 7000000 of item 1 must stay
        ' off a disk of item 2.
        Earned(2, "9951 2 5000000", "9952 2 3000000", "9952 1 7000000")
        Try
            Dim Texts = OnScreen("حقوق و دستمزد", "ديسك بانك ملي - اقلام غيرمستمر", Sub(F)
                                                                                    Box(F, "TxtYeeaar").Text = "1405"
                                                                                    ' Index 1 is month 2, the month Earned seeded and
                                                                                    ' the cleanup deletes.
                                                                                    CType(Box(F, "Moonth"), ComboBox).SelectedIndex = 1
                                                                                    ' The branch combo's values are idBase keys, not
                                                                                    ' base codes, so the key of base type 9 code 9951 is
                                                                                    ' looked up instead of typed.
                                                                                    CType(Box(F, "BranchCode"), ComboBox).SelectedValue = CInt(TestDb.Scalar("Select idBase From P_Base Where BaseType = 9 And BaseCode = 9951"))
                                                                                    Assert.Equal("كارانه", CType(Box(F, "cmbUsualtype"), ComboBox).Text)
                                                                                    CType(Members.Field(F, "_FolderBrowserDialogTextDBF"), FolderBrowserDialog).SelectedPath = Dir
                                                                                    Dialogs.Answering(Of Form)(Sub() Click(F, "m_saveText"), Sub(D) D.Controls.OfType(Of Button).First(Function(B) B.Text = "OK").PerformClick())
                                                                                End Sub)
            ' Substring(2) drops the first two digits of the year, and the slashes are removed, so
            ' the name is FL plus the remaining date digits.
            Dim File = IO.Path.Combine(Dir, "FL" & Pub1.curDate.Substring(2).Replace("/", "") & ".PAY")
            ' If the file is missing, the failure message lists every text the screen showed, to
            ' show why.
            Assert.True(IO.File.Exists(File), String.Join("|", Texts))
            ' The header holds a count of 2 and a total of 8000000 = 5000000 + 3000000. Each line
            ' after it is a ten-digit account (1001, 1002) followed by a fifteen-digit amount.
            Assert.Equal({"0000000002000000008000000", "0000001001000000005000000", "0000001002000000003000000"}, IO.File.ReadAllLines(File))
        Finally
            SQLLib.ExecuteX("Delete From P_NCPayDef Where Yeeaar = 1405 And Moonth = 2")
            IO.Directory.Delete(Dir, True)
        End Try
    End Sub
    ' Severance voucher from the salary tab's voucher screen (frmMakeDoc, type 5): the severance calculated for service typed on the tax
    ' correction screen is posted from the cost group's severance account to the credit account typed, for the employee (605); the
    ' accounts typed are kept with the month's rows and offered again.
    <Fact>
    Public Sub SeveranceVoucherFromTheVoucherScreen()
        TwoEmployees()
        ' This adds the credit account 31102 to the chart, so the voucher can post to it.
        Charted("31102|بازخريد پرداختني|311|حقوق پرداختني|32")
        ' 014's debit accounts by SQL (typed on their list, the payroll vouchers stopped: see SalaryJobsTests.VoucherAccounts).
        SQLLib.ExecuteX("Update p_DSalaryAcc1 Set Ast = 81101 Where FName = N'CostAmount'")
        OnScreen("حقوق و دستمزد", "اصلاح اطلاعات مالياتي", Sub(F)
                                                                Enter(F, "Pcode", "9952")
                                                                ' The service typed here on 9952's tax record is
                                                                ' what the group severance run below calculates
                                                                ' from.
                                                                Box(F, "txtTotalWork").Text = "2676.91"
                                                                Click(F, "cmdsave")
                                                            End Sub)
        OnScreen("حقوق و دستمزد", "محاسبه بازخريد سنوات گروهي", Sub(F)
                                                                    Box(F, "Yeeaar").Text = "1405"
                                                                    ' Index 6 is month 7, the month P_BuyCost is queried
                                                                    ' by afterwards.
                                                                    CType(Box(F, "Moonth"), ComboBox).SelectedIndex = 6
                                                                    Click(F, "m_save")
                                                                End Sub, True)
        Dim Texts = OnScreen("حقوق و دستمزد", "سند بازخريد", Sub(F)
                                                         F.Controls.Find("Yeeaar", True).Single.Text = "1405"
                                                         CType(Box(F, "Moonth"), ComboBox).SelectedIndex = 6
                                                         Box(F, "AstCred").Text = "31102"
                                                         Box(F, "DetailCred").Text = "0"
                                                         Click(F, "m_save")
                                                     End Sub, True)
        Assert.Equal("سند حسابداري ثبت شد", Texts.Last)
        ' The newest document number of month 7 ties the accounting rows below to this voucher.
        Dim No = TestDb.Scalar("Select Max(DocNo) From P_BuyCost Where Yeeaar = 1405 And Moonth = 7")
        ' Sorting by CredPrice puts the debit line first: 81101, set above for CostAmount, with no
        ' detail account. The credit line is 31102 with 9952 as its detail. The document's op code
        ' is appended as the last item.
        Assert.Equal({"81101  60000000 0", "31102 9952 0 60000000", "605"},
                     Lines("Select AstAccCode, DetailAccCode, DebtPrice, CredPrice From A_AccDocItems Where FinancYear = N'1405' And TempDocNo = " & No & " Order By CredPrice").
                     Concat(Lines("Select DocOpCode From A_AccDocuments Where FinancYear = N'1405' And TempDocNo = " & No)).ToArray)
        Dim Offered As String = Nothing
        ' Opening the screen again without typing shows which credit account it offers from the
        ' rows it saved.
        OnScreen("حقوق و دستمزد", "سند بازخريد", Sub(F) Offered = Box(F, "AstCred").Text)
        Assert.Equal("31102", Offered)
    End Sub
End Class
