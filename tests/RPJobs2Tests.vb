' Drives the receipt-and-payment and financial ribbon tabs of the main window through their real
' screens. Each test seeds rows by SQL under a logged-in session, opens a screen by clicking a
' ribbon button inside Ui.Run, and fills its controls, reaching private fields and handlers
' through Members.Field and Members.Invoke. It then asserts on the message texts Dialogs.Answering
' collects and on the rows or file the screen writes. FromRibbon holds the shared open, check and
' close sequence, Typed the cell-entry sequence of the classic flex grid, and All with SavedAs
' find and fill the save-file dialog. The tests share the database and fiscal year 1405, so those
' that seed first delete rows under their own codes.
Imports JMPUB
Imports InvAcc
Imports Xunit

' 007_RP, the rest of its ribbon tab "دريافت و پرداخت": references of cheques, account views, draft vouchers, the clearing disk, branch commission.
Public Class RPJobs2Tests
    ''' <summary>
    ''' Every window this opens is closed in Finally blocks, the screen before the main window, so a
    ''' failing Check still leaves no forms behind for the next test.
    ''' </summary>
    Private Shared Sub FromRibbon(ByVal Button As String, ByVal Check As Action(Of Form))
        Ui.Run(Sub()
                   TestDb.LoggedIn()
                   ' The list is copied first because disposing a form takes it out of OpenForms,
                   ' which would otherwise change the collection being enumerated; with no stale
                   ' main window, the ribbon lookup and the form diff below see only this one.
                   For Each Old As Form In Application.OpenForms.Cast(Of Form).Where(Function(X) X.Name = "frmMain").ToList()
                       Old.Dispose()
                   Next
                   Dim M As New frmMain
                   Try
                       Dialogs.Answering(Sub() M.Show())
                       Dim Btn = M.C1Ribbon1.Tabs.Cast(Of C1.Win.C1Ribbon.RibbonTab).Single(Function(T) T.Text = "دريافت و پرداخت").Groups(0).Items.
                                 Cast(Of C1.Win.C1Ribbon.RibbonItem).Single(Function(I) I.Text = Button)
                       ' Snapshot of the forms open before the click, so that Except below yields
                       ' only what the button opened.
                       Dim Before = Application.OpenForms.Cast(Of Form).ToList()
                       ' Assert.Empty means the click itself must raise no message at all.
                       Assert.Empty(Dialogs.Answering(Sub() Btn.PerformClick()))
                       ' An MDI screen is taken as the single MDI child; otherwise the one new
                       ' top-level form is used, and Single fails if the click opened none or
                       ' several.
                       Dim F = If(M.MdiChildren.SingleOrDefault(), Application.OpenForms.Cast(Of Form).Except(Before).Single())
                       Try
                           Check(F)
                       Finally
                           F.Close()
                       End Try
                   Finally
                       M.Close()
                   End Try
               End Sub)
    End Sub

    ' A cheque (device 2, as the screen reads it) of a customer for invoice 9701 of branch 1001, and a later cash receipt on that invoice:
    ' the references list the cheque under its invoice with the receipt as its equivalent and the rest as its remain; another branch lists nothing.
    <Fact>
    Public Sub ReferencesListAChequeWithItsInvoiceItsEquivalentReceiptAndItsRemain()
        ' Login runs on the UI thread before the seeding, which happens off it.
        Ui.Run(AddressOf TestDb.LoggedIn)
        ' Children are deleted before their parents. Two RecPay rows share ReceiveNo 9701 but
        ' differ in DevID: 2 is the cheque and 3 the later receipt. Each RecPayItem takes idRP
        ' from the header just inserted and points at invoice 9701 of type 12 through
        ' BaseTypeNo/BaseNo.
        SQLLib.ExecuteX("Delete From RecPayItem Where BaseNo = 9701 Delete From RecPay Where ReceiveNo = 9701 Delete From Fact Where FactNo = 9701 Delete From A_DetailAccIdent Where DetailAccCode = 9701 " &
                        "Insert Into A_DetailAccIdent (DetailAccCode, DetailAccDesc, DetailClass) Values (9701, N'مشتري چك برگشتي', 3) " &
                        "Insert Into Fact (TypeNo, FinancYear, FactNo, DetailCode1, InvCode, FactPrice) Values (12, N'1405', 9701, 9701, 1, 900000) " &
                        "Insert Into RecPay (FinancYear, DevID, ReceiveNo, RPCode, ReceiveDate, StrReceiveDate, Price, CheqNo, strCheqDate, Branch, lastStatus) Values (N'1405', 2, 9701, 1, 20110, N'1405/01/21', 900000, 970101, N'1405/02/01', 1001, 1) " &
                        "Insert Into RecPayItem (idRP, FinancYear, ReceiveNo, DevID, RPCode, RPID, RowPrice, DetailCode1, BaseTypeNo, BaseYear, BaseNo) Select idRP, FinancYear, ReceiveNo, DevID, 1, 1, 900000, 9701, 12, N'1405', 9701 From RecPay Where DevID = 2 And ReceiveNo = 9701 " &
                        "Insert Into RecPay (FinancYear, DevID, ReceiveNo, RPCode, ReceiveDate, StrReceiveDate, Price, Branch) Values (N'1405', 3, 9701, 1, 20140, N'1405/02/20', 400000, 1001) " &
                        "Insert Into RecPayItem (idRP, FinancYear, ReceiveNo, DevID, RPCode, RPID, RowPrice, DetailCode1, BaseTypeNo, BaseYear, BaseNo) Select idRP, FinancYear, ReceiveNo, DevID, 1, 1, 400000, 9701, 12, N'1405', 9701 From RecPay Where DevID = 3 And ReceiveNo = 9701")
        FromRibbon("تعیین ارجاء با وسیله (جک واخواستی یا دایره حقوقی)", Sub(G)
            Dim F = CType(G, RP.frmDevRef)
            F.mskFromDate.Text = "1405/01/01"
            F.MskTodate.Text = "1405/12/29"
            ' The branch picker is a private field. Branch 1001 matches the Branch of both seeded
            ' RecPay rows.
            Dim Branches = CType(Members.Field(F, "_ChkComboInv"), DevExpress.XtraEditors.CheckedComboBoxEdit)
            Branches.SetEditValue("1001")
            ' No message here means the query found rows.
            Assert.Empty(Dialogs.Answering(Sub() F.CmdRet.PerformClick()))
            Dim Rows = CType(F.Grid.DataSource, DataTable).Select("CheqNo = 970101")
            ' One row is expected for cheque 970101: price 900000, its date, invoice 9701, 400000
            ' collected by the cash receipt, base 9701, and a remain of 900000 − 400000 = 500000,
            ' with the customer name, year and invoice joined last.
            Assert.Equal("900000 1405/02/01 9701 400000 9701 500000 مشتري چك برگشتي-1405-9701", String.Join(" ", Rows.Select(Function(R) CDec(R("Price")) & " " & R("StrCheqDate") & " " & R("CheqNoR") & " " & CDec(R("VosolPrice")) & " " & R("BaseNo") & " " & CDec(R("RemPrice")) & " " & R("FactComp"))))
            F.Grid.DataSource = Nothing
            ' No seeded row carries branch 9999, so the only outcome checked is the screen's
            ' no-data message.
            Branches.SetEditValue("9999")
            Assert.Equal({"اطلاعات موجود نیست !!"}, Dialogs.Answering(Sub() F.CmdRet.PerformClick()))
        End Sub)
    End Sub
    ''' <summary>
    ''' StartEditing is called only when no editor is open yet, and it must succeed. FinishEditing
    ''' must return True, so a value the grid refuses fails the test at the cell that was typed.
    ''' </summary>
    Private Shared Sub Typed(ByVal G As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic, ByVal Row As Integer, ByVal Col As Integer, ByVal Value As String)
        G.Select(Row, Col)
        If G.Editor Is Nothing Then Assert.True(G.StartEditing(Row, Col))
        G.EditText = Value
        Assert.True(G.FinishEditing())
    End Sub

    ' The balances of an account up to today (frmOverView) as the voucher entry's account labels open them on the line in hand:
    ' the total account's subsidiaries, and the subsidiaries booked on the line's cost center, with their sums.
    <Fact>
    Public Sub VoucherLinesAccountLabelsOpenTheirBalances()
        Ui.Run(AddressOf TestDb.LoggedIn)
        ' Voucher items are deleted before the subsidiaries they book on, and detail 9702 is
        ' recreated just below.
        SQLLib.ExecuteX("Delete From A_AccDocItems Where AstAccCode In (11193, 11194) Delete From A_AstAccIdent Where AstAccCode In (11193, 11194) Delete From A_DetailAccIdent Where DetailAccCode = 9702")
        ZenriRiaJobs5Tests.Account(1, 9702, "شعبه آزمون مانده")
        RPJobsTests.Subsidiary(111, 11193, "تنخواه مانده آزمون", 2)
        RPJobsTests.Subsidiary(111, 11194, "صندوق مانده آزمون", 2)
        RPJobsTests.Allowed("11193", "11194")
        Ui.Run(Sub()
                   Dim M As New frmMain
                   Try
                       Dialogs.Answering(Sub() M.Show())
                       Dim Btn = M.C1Ribbon1.Tabs.Cast(Of C1.Win.C1Ribbon.RibbonTab).Single(Function(T) T.Text = "مالي").Groups(0).Items.
                                 Cast(Of C1.Win.C1Ribbon.RibbonItem).First(Function(I) I.Text = "صدور سند")
                       Assert.Empty(Dialogs.Answering(Sub() Btn.PerformClick()))
                       Dim F = CType(M.MdiChildren.Single, RP.frmDocumentRecodring)
                       ' Enter on "جديد" in the number box, sent straight to the private key
                       ' handler, starts a new voucher.
                       F.TempDocNo.Text = "جديد"
                       Dialogs.Answering(Sub() Members.Invoke(F, "TempDocNo_KeyDown", F.TempDocNo, New KeyEventArgs(Keys.Enter)))
                       F.DocDesc.Text = "جابجايي صندوق"
                       ' Each tuple is (row, column, text), giving a balanced voucher: 180000 is
                       ' debited on 11193 in column 7 and credited on 11194 in column 8, both on
                       ' detail 9702.
                       For Each C In {Tuple.Create(1, 1, "11193"), Tuple.Create(1, 3, "9702"), Tuple.Create(1, 6, "انتقال به تنخواه"), Tuple.Create(1, 7, "180000"),
                                      Tuple.Create(2, 1, "11194"), Tuple.Create(2, 3, "9702"), Tuple.Create(2, 6, "از صندوق"), Tuple.Create(2, 8, "180000")}
                           Assert.Empty(Dialogs.Answering(Sub() Typed(F.fgList, C.Item1, C.Item2, C.Item3)))
                       Next
                       Assert.Equal({".ثبت انجام شد"}, Dialogs.Answering(Sub() F.cmdSave.PerformClick()))
                       ' Row 1 is put back under the cursor, since the labels open the balances of
                       ' the line in hand.
                       F.fgList.Select(1, 1)
                       ' Clicks the drop-down's single button and reads the frmOverView it opens.
                       ' Any message raised is added to Rows too, so an unexpected one makes the
                       ' comparison below fail. Each line kept has the form Code:Bed:Bes.
                       Dim Seen = Function(L As C1.Win.C1Input.C1DropDownControl) As String
                                      Dim Rows As New List(Of String)
                                      Rows.AddRange(Dialogs.Answering(Of RP.frmOverView)(Sub() L.Controls.OfType(Of Button).Single.PerformClick(),
                                          Sub(O)
                                              For R = 1 To O.Fglist.Rows - 1
                                                  ' The Like pattern matches exactly the codes 11193
                                                  ' and 11194, so other accounts in the view are
                                                  ' ignored.
                                                  If O.Fglist.TextMatrix(R, O.Fglist.ColIndex("Code")) Like "1119[34]" Then Rows.Add(O.Fglist.TextMatrix(R, O.Fglist.ColIndex("Code")) & ":" & O.Fglist.TextMatrix(R, O.Fglist.ColIndex("Bed")) & ":" & O.Fglist.TextMatrix(R, O.Fglist.ColIndex("Bes")))
                                              Next
                                              ' The overview is closed inside the handler so that
                                              ' the button click can return.
                                              O.Close()
                                          End Sub))
                                      Return String.Join(" ", Rows)
                                  End Function
                       ' Both labels expect the same two lines, because the voucher just saved is
                       ' the only booking on the freshly seeded subsidiaries.
                       Assert.Equal("11193:180000:0 11194:0:180000", Seen(F.LblCost))
                       Assert.Equal("11193:180000:0 11194:0:180000", Seen(F.LblKol))
                   Finally
                       M.Close()
                   End Try
               End Sub)
    End Sub
    ' A voucher on the seeded bank and received-cheques accounts, which ask the cost centre only (as the accounts screen stores level 2 ticked),
    ' typed on 007's "صدور سند" with its cost centre is saved, and a second one after "جديد".
    <Fact>
    Public Sub VoucherOnTheSeededAccountsIsSaved()
        ' Captured by the lambda so the number outlives the screen for the SQL checks below.
        Dim No = 0
        RPJobsTests.FromMali(Sub(F)
            ' A new voucher (Enter on "جديد" in the number box) with its description and lines, saved.
            Dim Saved = Sub(Desc As String, Lines As Tuple(Of Integer, Integer, String)())
                            Dialogs.Answering(Sub() Members.Invoke(F, "TempDocNo_KeyDown", F.TempDocNo, New KeyEventArgs(Keys.Enter)))
                            F.DocDesc.Text = Desc
                            For Each C In Lines
                                Assert.Empty(Dialogs.Answering(Sub() Typed(F.fgList, C.Item1, C.Item2, C.Item3)))
                            Next
                            ' The save must show exactly this confirmation and nothing else.
                            Assert.Equal({".ثبت انجام شد"}, Dialogs.Answering(Sub() F.cmdSave.PerformClick()))
                        End Sub
            F.TempDocNo.Text = "جديد"
            Saved("واريز چك", {Tuple.Create(1, 1, "11102"), Tuple.Create(1, 3, "1001"), Tuple.Create(1, 6, "واريز"), Tuple.Create(1, 7, "7000"),
                               Tuple.Create(2, 1, "11201"), Tuple.Create(2, 3, "1001"), Tuple.Create(2, 6, "وصول چك"), Tuple.Create(2, 8, "7000")})
            ' The second voucher is assumed to get No + 1; the two checks after the screen closes
            ' rely on consecutive numbers.
            No = CInt(F.TempDocNo.Text)
            ' "جديد" clears the screen for the next voucher, its number box open.
            Assert.Equal({"آيا مي خواهيد سند جديد صادر كنيد ؟"}, MaliJobsTests.Yes(Sub() F.cmdNew.PerformClick()))
            Assert.True(F.TempDocNo.Enabled)
            Saved("پورسانت", {Tuple.Create(1, 1, "81101"), Tuple.Create(1, 3, "1001"), Tuple.Create(1, 6, "هزينه"), Tuple.Create(1, 7, "3500"),
                              Tuple.Create(2, 1, "32201"), Tuple.Create(2, 3, "1001"), Tuple.Create(2, 6, "پرداخت"), Tuple.Create(2, 8, "3500")})
            ' A status chosen and then chosen back is stored back.
            Assert.Empty(Dialogs.Answering(Sub() F.cmbDocStatus.SelectedIndex = 1))
            Assert.Empty(Dialogs.Answering(Sub() F.cmbDocStatus.SelectedIndex = 0))
        End Sub)
        Assert.Equal(0, CInt(TestDb.Scalar("Select DocStatus From A_AccDocuments Where FinancYear = N'1405' And TempDocNo = " & No + 1)))
        ' Ordering by TempDocNo, then DebtPrice Desc, puts each voucher's debit line before its
        ' credit line, giving the four lines in the order written here.
        Assert.Equal("11102:1001:7000:0 11201:1001:0:7000 81101:1001:3500:0 32201:1001:0:3500", String.Join(" ", SQLLib.SelectX("Select AstAccCode, DetailAccCode2, DebtPrice, CredPrice From A_AccDocItems Where FinancYear = N'1405' And TempDocNo In (" & No & ", " & No + 1 & ") Order By TempDocNo, DebtPrice Desc").Rows.Cast(Of DataRow).
                                                                   Select(Function(R) R(0) & ":" & R(1) & ":" & CDec(R(2)) & ":" & CDec(R(3)))))
    End Sub
    ' The draft manager as the voucher entry's toolbar opens it: a voucher taken into drafts by its number (a reversed range is refused),
    ' listed under its draft number, then turned back into a new temporary voucher with the same lines.
    <Fact>
    Public Sub VoucherTakenIntoDraftsAndTurnedIntoANewVoucher()
        Ui.Run(AddressOf TestDb.LoggedIn)
        ' This user's draft lines are cleared so that the zero count at the end reflects only this
        ' run.
        SQLLib.ExecuteX("Delete From A_preAccDocItems Where preUserCode = " & Pub1.MyUserCode & " Delete From A_AstAccIdent Where AstAccCode In (11195, 11196)")
        RPJobsTests.Subsidiary(111, 11195, "تنخواه پيش نويس آزمون", 2)
        RPJobsTests.Subsidiary(111, 11196, "صندوق پيش نويس آزمون", 2)
        RPJobsTests.Allowed("11195", "11196")
        Dim No = 0, Listed = "", NewNo = 0
        Ui.Run(Sub()
                   Dim M As New frmMain
                   Try
                       Dialogs.Answering(Sub() M.Show())
                       Dim Btn = M.C1Ribbon1.Tabs.Cast(Of C1.Win.C1Ribbon.RibbonTab).Single(Function(T) T.Text = "مالي").Groups(0).Items.
                                 Cast(Of C1.Win.C1Ribbon.RibbonItem).First(Function(I) I.Text = "صدور سند")
                       Assert.Empty(Dialogs.Answering(Sub() Btn.PerformClick()))
                       Dim F = CType(M.MdiChildren.Single, RP.frmDocumentRecodring)
                       F.TempDocNo.Text = "جديد"
                       Dialogs.Answering(Sub() Members.Invoke(F, "TempDocNo_KeyDown", F.TempDocNo, New KeyEventArgs(Keys.Enter)))
                       F.DocDesc.Text = "سند براي پيش نويس"
                       For Each C In {Tuple.Create(1, 1, "11195"), Tuple.Create(1, 3, "1001"), Tuple.Create(1, 6, "شارژ"), Tuple.Create(1, 7, "70000"),
                                      Tuple.Create(2, 1, "11196"), Tuple.Create(2, 3, "1001"), Tuple.Create(2, 6, "برداشت"), Tuple.Create(2, 8, "70000")}
                           Assert.Empty(Dialogs.Answering(Sub() Typed(F.fgList, C.Item1, C.Item2, C.Item3)))
                       Next
                       Assert.Equal({".ثبت انجام شد"}, Dialogs.Answering(Sub() F.cmdSave.PerformClick()))
                       No = CInt(F.TempDocNo.Text)
                       ' The draft manager opens as a separate form, not as an MDI child, so it is
                       ' found through OpenForms.
                       Assert.Empty(Dialogs.Answering(Sub() F.TlbPreDocMan.PerformClick()))
                       Dim D = Application.OpenForms.OfType(Of RP.frmPreDocsManager).Single
                       Try
                           D.optDocNo.Checked = True
                           D.txtFinancYear.Text = "1405"
                           ' A reversed range, from No + 1 down to No, must be refused with the
                           ' check-the-numbers message.
                           D.txtDocFrom.Text = CStr(No + 1) : D.txtDocTo.Text = CStr(No)
                           Assert.Equal({"شماره اسناد چک گردد"}, Dialogs.Answering(Sub() D.CmdDocAll.PerformClick()))
                           ' With the range set to No..No and the number box ticked, only the
                           ' voucher just saved is taken into drafts.
                           D.txtDocFrom.Text = CStr(No)
                           D.ChkDocNo.Checked = True
                           Assert.Equal({"پیش نویس اسناد مالی در بازه مورد نظر انجام پذیرفت"}, Dialogs.Answering(Sub() D.CmdDocAll.PerformClick()))
                           ' The grouped grid is private. Group header rows (IsNode) are skipped,
                           ' so only voucher lines are listed.
                           Dim G = CType(Members.Field(D, "_viewGrid"), RP.FlexGroupControl).Grid
                           Dim Lines As New List(Of String)
                           For R = G.Rows.Fixed To G.Rows.Count - 1
                               If Not G.Rows(R).IsNode Then Lines.Add(G(R, "PTempDocNo") & ":" & G(R, "AstAccCode") & ":" & G(R, "DebtPrice") & ":" & G(R, "CredPrice"))
                           Next
                           Listed = String.Join(" ", Lines)
                           ' Insert must create exactly one new voucher, the year's highest number
                           ' plus one.
                           Dim Before = CInt(TestDb.Scalar("Select Max(TempDocNo) From A_AccDocuments Where FinancYear = N'1405'"))
                           Dialogs.Answering(Sub() D.CmdDocIns.PerformClick())
                           NewNo = CInt(TestDb.Scalar("Select Max(TempDocNo) From A_AccDocuments Where FinancYear = N'1405'"))
                           Assert.Equal(Before + 1, NewNo)
                       Finally
                           D.Close()
                       End Try
                   Finally
                       M.Close()
                   End Try
               End Sub)
        ' The draft is listed under the number of the voucher it came from, debit line first.
        Assert.Equal(No & ":11195:70000:0 " & No & ":11196:0:70000", Listed)
        Assert.Equal("11195:1001:70000:0 11196:1001:0:70000", String.Join(" ", SQLLib.SelectX("Select AstAccCode, DetailAccCode2, DebtPrice, CredPrice From A_AccDocItems Where FinancYear = N'1405' And TempDocNo = " & NewNo & " Order By DebtPrice Desc").Rows.Cast(Of DataRow).
                                                                                 Select(Function(R) R(0) & ":" & R(1) & ":" & CDec(R(2)) & ":" & CDec(R(3)))))
        ' Turning the draft into a voucher leaves none of this user's draft lines behind.
        Assert.Equal(0, CInt(TestDb.Scalar("Select Count(*) From A_preAccDocItems Where preUserCode = " & Pub1.MyUserCode)))
    End Sub
    ' Answers the save-file dialog (Mono draws it as a form) with a path in place of the name the screen offers.
    Friend Shared Sub SavedAs(ByVal Path As String, ByVal F As Form)
        ' The file-name box is the first ComboBox anywhere in the dialog whose text is "Cftb"; its
        ' text is replaced by Path before Save is pressed.
        All(F).OfType(Of ComboBox).First(Function(C) C.Text = "Cftb").Text = Path
        ' The mnemonic ampersand is stripped so that "&Save" also matches.
        All(F).OfType(Of Button).First(Function(B) B.Text.Replace("&", "") = "Save").PerformClick()
    End Sub

    ''' <summary>
    ''' Yields the control itself, then every descendant depth-first, lazily through the recursive
    ''' SelectMany.
    ''' </summary>
    Friend Shared Function All(ByVal C As Control) As IEnumerable(Of Control)
        Return {C}.Concat(C.Controls.Cast(Of Control).SelectMany(Function(X) All(X)))
    End Function

    ' The clearing disk of the Tejarat duty bank: the company's account is found by its detail code (without it, loading is refused),
    ' the received cheque in hand on another bank is listed with that bank's clearing code, ticked, given its branch code and written to the file.
    <Fact>
    Public Sub ClearingDiskOfAReceivedChequeIsWrittenForTheDutyBank()
        Ui.Run(AddressOf TestDb.LoggedIn)
        ' Old rows of this test are deleted before the account and the bank row are seeded again.
        SQLLib.ExecuteX("Delete From RecPay Where CheqNo = 970301 Delete From R_BankAccount Where DetailAccCode = 9703 Delete From A_DetailAccIdent Where DetailAccCode = 9703")
        ZenriRiaJobs5Tests.Account(26, 9703, "بانك تجارت جاري شركت")
        ' SQL: the bank's account and branch code (R_BankAccount), which no screen of the suite writes.
        SQLLib.ExecuteX("Insert Into R_BankAccount (DetailAccCode, AccountNo, BranchCode) Values (9703, N'0123456789', N'123456')")
        RPJobsTests.Seeded()
        RPJobsTests.ChequeReceived("970301", 2500000, "بانك ملي", "9988", "1405/01/11", "1405/10/15")
        ' A fixed temp path is deleted first, so the file read at the end holds only this run's
        ' output; File.Delete raises nothing when the file is absent.
        Dim Path = IO.Path.Combine(IO.Path.GetTempPath(), "RPJobs2-clear.dat")
        IO.File.Delete(Path)
        FromRibbon("ساخت دیسک کلر", Sub(F)
            Dim Duty = CType(Members.Field(F, "cmbDutyBank"), DevExpress.XtraEditors.ComboBoxEdit)
            ' The duty bank is chosen by its visible text, and Single fails unless exactly one
            ' item carries it.
            Duty.SelectedIndex = Enumerable.Range(0, Duty.Properties.Items.Count).Single(Function(I) Duty.Properties.Items(I).ToString() = "بانك تجارت")
            ' Loading before the company account is given must be refused with the
            ' empty-branch-code message.
            Assert.Equal({"مقدار کد شعبه عهده نباید خالی باشد"}, Dialogs.Answering(Sub() CType(Members.Field(F, "btnLoad"), DevExpress.XtraEditors.SimpleButton).PerformClick()))
            CType(Members.Field(F, "txtFromDate"), AcountExplorer.IDMCalendar).TextDate = "1405/01/01"
            Dim Detail = CType(Members.Field(F, "txtDetailCode"), Control)
            Detail.Text = "9703"
            ' Return in the detail box looks up account 9703, and the branch code seeded in
            ' R_BankAccount is expected to fill the receiver field.
            Members.Invoke(F, "txtDetailCode_KeyDown", Detail, New KeyEventArgs(Keys.Return))
            Assert.Equal("123456", CType(Members.Field(F, "txtReciverBranchCode"), Control).Text)
            Assert.Empty(Dialogs.Answering(Sub() CType(Members.Field(F, "btnLoad"), DevExpress.XtraEditors.SimpleButton).PerformClick()))
            Dim V = CType(Members.Field(F, "gridViewCheq"), DevExpress.XtraGrid.Views.Grid.GridView)
            ' The seeded cheque is found by its number among whatever other cheques are loaded.
            Dim R = Enumerable.Range(0, V.RowCount).Single(Function(I) Convert.ToString(V.GetRowCellValue(I, "CheqNo")) = "970301")
            Assert.Equal("17", Convert.ToString(V.GetRowCellValue(R, "BankCode")))
            ' Only a ticked row with its code filled in goes into the file.
            V.SetRowCellValue(R, "SelectedRow", True)
            V.SetRowCellValue(R, "EconomicCode", "4521")
            Dim Save = CType(Members.Field(F, "btnSave"), DevExpress.XtraEditors.SimpleButton)
            ' The handler runs on every form the save shows, but only the one holding the "Cftb"
            ' box is answered. No message box may appear.
            Assert.Empty(Dialogs.Answering(Of Form)(Sub() Save.PerformClick(), Sub(D) If All(D).OfType(Of ComboBox).Any(Function(C) C.Text = "Cftb") Then SavedAs(Path, D)))
        End Sub)
        ' The file must hold exactly one line equal to this record; the space in the literal is
        ' removed before comparing, so it plays no part.
        Assert.Equal({"1234560123456789970301170000452118000000250000005101500000099 88".Replace(" ", "")}, IO.File.ReadAllLines(Path))
    End Sub
End Class
