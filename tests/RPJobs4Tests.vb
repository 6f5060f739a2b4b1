Imports JMPUB
Imports Xunit

' 007_RP, what its ribbon tab "دريافت و پرداخت" still lacked a test for: a use of payments, a paid cheque passed, a received cheque's credit days.
Public Class RPJobs4Tests
    ' The uses button opens the sources screen for payments: the use is saved under payments (RPCode 2) with the account taken from the search.
    <Fact>
    Public Sub UseOfPaymentsIsSavedUnderPaymentsWithItsAccountFromTheSearch()
        Ui.Run(AddressOf TestDb.LoggedIn)
        SQLLib.ExecuteX("Delete From RecPayType Where RPID = 9921")
        RPJobsTests.FromRibbon("معرفي مصارف", 0, Sub(G)
            Dim F = CType(G, RP.frmSUse)
            If F.cmdIns.Text = "اضافه" Then F.cmdIns.PerformClick()
            F.RPID.Text = "9921"
            Assert.Empty(Dialogs.Answering(Sub() Members.Invoke(F, "RPID_KeyDown", F.RPID, New KeyEventArgs(Keys.Return))))
            F.RPDsc.Text = "پرداخت پورسانت شعب"
            Assert.Empty(RPJobsTests.Accounted(F, "پورسانت پرداختني"))
            Assert.Empty(Dialogs.Answering(Sub() F.cmdSave.PerformClick()))
        End Sub)
        Assert.Equal("2 پرداخت پورسانت شعب 32201", String.Join(" ", SQLLib.SelectX("Select RPCode, RPDsc, AstCode From RecPayType Where RPID = 9921").Rows(0).ItemArray))
    End Sub

    ' A cheque paid from the bank 9412, found by its number on the paid status change and passed: its voucher clears the cheques payable
    ' against the bank, and the cheque's last status is "passed".
    <Fact>
    Public Sub PaidChequePassedThroughStatusChangeClearsTheChequesPayableAgainstTheBank()
        RPJobsTests.Seeded()
        RPJobsTests.ChequePaid("940901", 2600000, "1405/11/10")
        RPJobsTests.FromRibbon("تغيير وضعيت پرداختي", 0, Sub(G)
            Dim F = CType(G, RP.frmStatusChange)
            Assert.Equal("صادر شده", F.FStatus.Text)
            Assert.Equal("پاس شده", F.TStatus.Text)
            F.txtCheqNo.Text = "940901"
            Assert.Empty(RPJobsTests.Shown(Sub() F.cmdLoad.PerformClick()))
            Assert.Equal(2, F.fgList1.Rows)
            Assert.Empty(RPJobsTests.Shown(Sub() F.cnb1.PerformClick()))
            Assert.Equal({"اتمام عملیات"}, RPJobsTests.Shown(Sub() F.cmdOk.PerformClick()))
        End Sub)
        Assert.Equal(2, CInt(TestDb.Scalar("Select lastStatus From RecPay Where DevID = 1 And CheqNo = 940901")))
        Assert.Equal("32101:9412:2600000:0 11102:9412:0:2600000", String.Join(" ", SQLLib.SelectX("Select I.AstAccCode, I.DetailAccCode, I.DebtPrice, I.CredPrice From A_AccDocItems I Inner Join R_RPStatus S On S.idAutoDoc = I.idAutoDoc " &
                                                                        "Inner Join RecPay R On R.idRP = S.idRP Where R.DevID = 1 And R.CheqNo = 940901 And S.StatusCode = 2 Order By I.DebtPrice Desc").Rows.Cast(Of DataRow).
                                                                        Select(Function(R) R(0) & ":" & R(1) & ":" & CDec(R(2)) & ":" & CDec(R(3)))))
    End Sub

    ' The settings (014 frmConfig, read at the start) allow 8 days of credit on a received cheque: a cheque whose row gives 10 days is refused
    ' at the save (the save sums the rows afresh; it added them to the sums of the row entry, halving the days, and let the cheque through).
    <Fact>
    Public Sub ReceivedChequeBeyondTheCreditDaysOfTheSettingsIsRefused()
        RPJobsTests.Seeded()
        CreditDays("8")
        RPJobsTests.FromRibbon("دريافت", 0, Sub(G)
            Dim F = CType(G, RP.frmRecPay_new)
            F.ntxtPrice.Value = 900000
            F.CheqNo.Text = "941001"
            F.Account.Text = "100200"
            F.SerialNo.Text = "9988776600941001"
            F.StrCheqDate.Text = "1405/12/10"
            F.Branch.SelectedIndex = 0
            RPJobsTests.Row(F, 9401, "مشتري نقدي", 900000, "چك مدت دار", "10")
            Assert.Equal({"تاخیر بیش از  8مجاز نیست "}, RPJobsTests.Shown(Sub() F.cmdSave.PerformClick()))
        End Sub)
        CreditDays("0")
        Assert.Equal(0, CInt(TestDb.Scalar("Select Count(*) From RecPay Where DevID = 2 And CheqNo = 941001")))
    End Sub

    ' The cheque's credit days saved on 014's "اطلاعات ثابت سیستمی"; the settings read again as the program's start reads them.
    Private Shared Sub CreditDays(ByVal Days As String)
        MainTests.FromRibbon("پيكربندي", "اطلاعات ثابت سیستمی", Sub(F)
            AssetJobsTests.Box(Of TextBox)(F, "txtMaxCreditCheq").Text = Days
            Assert.Equal({"ثبت شد"}, AssetJobsTests.Shown(Sub() AssetJobsTests.Click(F, "cmdUpdate")))
        End Sub)
        Pub1.rsConfig = New DataView(SQLLib.SelectX("Select * From Z_Config"))
    End Sub

    ' The subsidiary ledger (from the trial balance's subsidiary tab) takes its first account from the account tree: the user opens the
    ' box's drop-down, selects the cash account's node and presses Enter; the box holds its code (the tree wrote nothing for a subsidiary).
    <Fact>
    Public Sub SubsidiaryLedgerTakesItsFirstAccountFromTheAccountTree()
        RPJobsTests.Seeded()
        RPJobsTests.FromRibbon("دريافت نقدي", 0, Sub(G)
            Dim F = CType(G, RP.frmRecPay_new)
            F.ntxtPrice.Value = 120000
            F.Branch.SelectedIndex = 0
            RPJobsTests.Row(F, 9401, "مشتري نقدي", 120000, "پيش دريافت")
            Assert.Equal({".ثبت انجام شد"}, RPJobsTests.Shown(Sub() F.cmdSave.PerformClick()))
        End Sub)
        Dim Seen As New List(Of String)
        Ui.Run(Sub()
                   Dim M As New InvAcc.frmMain
                   Try
                       Dialogs.Answering(Sub() M.Show())
                       Dim Btn = M.C1Ribbon1.Tabs.Cast(Of C1.Win.C1Ribbon.RibbonTab).Single(Function(T) T.Text = "مالي").Groups(0).Items.
                                 Cast(Of C1.Win.C1Ribbon.RibbonItem).Single(Function(I) I.Text = "تراز حسابها")
                       Assert.Empty(Dialogs.Answering(Sub() Btn.PerformClick()))
                       Dim O = CType(M.MdiChildren.Single, Mali.frmAccOverView)
                       O.SDocDate.Text = Pub1.curDate : O.EDocDate.Text = Pub1.curDate
                       Dialogs.Answering(Sub() O.C1DockingTab2.SelectedIndex = 1)
                       Assert.Empty(Dialogs.Answering(Sub() O.cmdFieldRet.PerformClick()))
                       Dim V = CType(Members.Field(O, "_AstView"), DevExpress.XtraGrid.Views.Grid.GridView)
                       V.FocusedRowHandle = Enumerable.Range(0, V.RowCount).Single(Function(R) Convert.ToString(V.GetRowCellValue(R, "AccCode")) = "11301")
                       Dialogs.Answering(Of RP.frmAccObservView)(Sub() O.BtnAstBook.PerformClick(),
                           Sub(L)
                               L.BeginInvoke(Sub()
                                                 Try
                                                     Seen.Add(Convert.ToString(L.FromAsstant.Value))
                                                     Seen.AddRange(Dialogs.Answering(Of Sale.frmAccTreeview)(Sub() L.FromAsstant.Controls.OfType(Of Button).Single.PerformClick(),
                                                         Sub(T)
                                                             T.TreeView1.SelectedNode = T.TreeView1.Nodes.Find("Ast11101", True).Single
                                                             Members.Invoke(T, "OnKeyDown", New KeyEventArgs(Keys.Enter))
                                                             ' Enter set the result; the answer closes the dialog, as Mono ends its loop only on a later message.
                                                             T.Close()
                                                         End Sub))
                                                     Seen.Add(Convert.ToString(L.FromAsstant.Value))
                                                 Catch Ex As Exception
                                                     Seen.Add(Ex.ToString)
                                                 Finally
                                                     L.Close()
                                                 End Try
                                             End Sub)
                           End Sub)
                   Finally
                       M.Close()
                   End Try
               End Sub)
        Assert.Equal({"11301", "11101"}, Seen)
    End Sub
End Class
