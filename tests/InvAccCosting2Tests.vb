Imports JMPUB
Imports InvAcc
Imports Xunit

' Standard rates of inventory accounting (013_InvAcc) from frmMain's ribbon.
Public Class InvAccCosting2Tests
    ' Clicks a button of the inventory-accounting tab and hands the (modal) standard-rate screen it opens to Check.
    Private Shared Sub StandardScreen(ByVal Button As String, ByVal Check As Action(Of frmUpdateStandardFee))
        Ui.Run(Sub()
                   Dim M As New frmMain
                   Dim Failure As Exception = Nothing
                   Try
                       Dialogs.Answering(Sub() M.Show())
                       Dim Btn = M.C1Ribbon1.Tabs.Cast(Of C1.Win.C1Ribbon.RibbonTab).Single(Function(Tb) Tb.Text = "حسابداري انبار").Groups(0).Items.
                                 Cast(Of C1.Win.C1Ribbon.RibbonItem).Single(Function(I) I.Text = Button)
                       Dim Tm As New Timer With {.Interval = 300}
                       AddHandler Tm.Tick, Sub()
                                               Dim F = Application.OpenForms.OfType(Of frmUpdateStandardFee).FirstOrDefault
                                               If F Is Nothing OrElse Not F.Visible Then Return
                                               Tm.Stop()
                                               Try
                                                   Check(F)
                                               Catch Ex As Exception
                                                   Failure = Ex
                                               Finally
                                                   For Each S In Application.OpenForms.OfType(Of frmStandardFee).ToList()
                                                       S.Close()
                                                   Next
                                                   F.Close()
                                               End Try
                                           End Sub
                       Tm.Start()
                       Btn.PerformClick()
                       Tm.Dispose()
                   Finally
                       M.Close()
                   End Try
                   If Failure IsNot Nothing Then Throw New Exception(Failure.Message, Failure)
               End Sub)
    End Sub

    ' Lists the goods of category Cat (Check3 ticks them all).
    Private Shared Sub Listed(ByVal F As frmUpdateStandardFee, ByVal Cat As Integer)
        F.dcmGoodCat.SelectedValue = Cat
        F.cmdRet.PerformClick()
    End Sub

    ' Ticks "select all" as a click does (Mono raises CheckStateChanged from CheckState, not from Checked).
    Private Shared Sub TickAll(ByVal F As frmUpdateStandardFee)
        F.Check3.CheckState = CheckState.Unchecked
        F.Check3.CheckState = CheckState.Checked
        Assert.True(F.cmdCommitChange.Enabled)
    End Sub

    ' Ticks the first row with the space key, as the user does.
    Private Shared Sub TickFirst(ByVal F As frmUpdateStandardFee)
        F.fglist.Row = 1
        F.fglist.Col = 1
        Members.Invoke(F.fglist, "OnKeyDown", New KeyEventArgs(Keys.Space))
        Assert.True(F.cmdRestoreChange.Enabled)
    End Sub

    Private Shared Function Codes(ByVal F As frmUpdateStandardFee) As String
        Return String.Join(" ", Enumerable.Range(1, F.fglist.Rows - 1).Select(Function(R) F.fglist.TextMatrix(R, 1)).Where(Function(S) S <> ""))
    End Function

    ' The shares of a good are entered on its row (frmStandardFee) and shown back on it; dropped again, entered again and applied (the good's
    ' rate is their sum and it leaves the list); a good with a priced receipt in the year is refused a rate.
    <Fact>
    Public Sub StandardRatesAreEnteredDroppedAndApplied()
        Ui.Run(Sub()
                   InvAccCostingTests.Seed(9721, 97201)
                   ' SQL on Seed's priced lines (SQL, see Seed), over which the rate screens refuse a rate (a priced receipt in the year)
                   SQLLib.ExecuteX("Update GoodRecDlv Set Fee = Null, Price = Null Where RDNo Between 97201 And 97203 And GoodCode = N'9721-1' Delete From INA_StandardFee Where GoodCode Like N'9721-%'")
               End Sub)
        Dim Enter = Function(F As frmUpdateStandardFee, Shares As String()) As String
                        F.fglist.Row = 1
                        Members.Invoke(F.fglist, "OnDoubleClick", EventArgs.Empty)
                        Dim S = Application.OpenForms.OfType(Of frmStandardFee).Single
                        S.txtMatFee.Text = Shares(0)
                        S.txtShareFee.Text = Shares(1)
                        S.txtOverFee.Text = Shares(2)
                        Members.Invoke(S.txtOverFee, "OnLeave", EventArgs.Empty)
                        Return String.Join("|", InvAccCostingTests.SayingYes(Sub() S.cmdSave.PerformClick()))
                    End Function
        StandardScreen("اعمال نرخ استاندارد اصلاحي",
                   Sub(F)
                       Listed(F, 9721)
                       Assert.Equal("9721-1 9721-2", Codes(F))
                       Assert.Equal("آيا براي ثبت مطمن هستيد؟", Enter(F, {"5", "5", "5"}))
                       Assert.Equal("5", F.fglist.TextMatrix(1, 5))
                       TickFirst(F)
                       Assert.Equal("", String.Join("|", InvAccCostingTests.SayingYes(Sub() F.cmdRestoreChange.PerformClick())))
                       Assert.Equal("", F.fglist.TextMatrix(1, 5))
                       Enter(F, {"60", "30", "10"})
                       Assert.Equal({"0", "60", "30", "10"}, {F.fglist.TextMatrix(1, 4), F.fglist.TextMatrix(1, 5), F.fglist.TextMatrix(1, 6), F.fglist.TextMatrix(1, 7)})
                       TickAll(F)
                       Assert.Equal("", String.Join("|", InvAccCostingTests.SayingYes(Sub() F.cmdCommitChange.PerformClick())))
                       Assert.Equal("9721-2", Codes(F))
                       Assert.Equal("نرخ استاندارد در طي سال قابل تغيير نيست ", Enter(F, {"5", "5", "5"}))
                   End Sub)
        Assert.Equal(100.0, CDbl(TestDb.Scalar("Select StandardFee From Good Where GoodCode = N'9721-1'")))
        Assert.Equal(0, CInt(TestDb.Scalar("Select Count(*) From INA_StandardFee Where GoodCode = N'9721-2'")))
    End Sub

    ' The receipts and deliveries of a good with a rate in force (60 + 30 + 10) not priced yet are listed under it and priced at it
    ' with their material, wage and overhead shares; a good without a rate is left alone.
    <Fact>
    Public Sub ReceiptsAndDeliveriesArePricedAtTheStandardRate()
        Ui.Run(Sub()
                   InvAccCostingTests.Seed(9722, 97211)
                   ' SQL: a rate in force over lines still unpriced; its commit on "اعمال نرخ استاندارد اصلاحي" prices the year's lines at once (INA_spSTDPrice)
                   SQLLib.ExecuteX("Update GoodRecDlv Set Fee = Null, Price = Null Where RDNo Between 97211 And 97213" &
                                   " Delete From INA_StandardFee Where GoodCode Like N'9722-%'" &
                                   " Insert Into INA_StandardFee (FinancYear, GoodCode, MatShare, WageShare, OverShare, StdMatShare, StdWageShare, StdOverShare) Values (N'1405', N'9722-1', 60, 30, 10, 60, 30, 10)")
               End Sub)
        StandardScreen("قيمت گذاري به نرخ استاندارد",
                   Sub(F)
                       F.InvCode.Text = "1"
                       Listed(F, 9722)
                       Assert.Equal("9722-1", Codes(F))
                       Assert.Equal(4, F.fglist.Rows)
                       TickAll(F)
                       Assert.Equal("", String.Join("|", InvAccCostingTests.SayingYes(Sub() F.cmdCommitChange.PerformClick())))
                       Assert.Equal("", Codes(F))
                   End Sub)
        Assert.Equal("1000/600/300/100 400/240/120/40", String.Join(" ", SQLLib.SelectX("Select Price, MatPrice, WagePrice, OverPrice From GoodRecDlv Where RDNo Between 97211 And 97213 And GoodCode = N'9722-1' Order By Price Desc").Rows.Cast(Of DataRow).
                     Select(Function(R) R(0) & "/" & R(1) & "/" & R(2) & "/" & R(3))))
        Assert.Equal(2, CInt(TestDb.Scalar("Select Count(*) From GoodRecDlv Where GoodCode = N'9722-2' And Price Is Null And RDNo Between 97211 And 97213")))
    End Sub

    ' The last rate change (100 back to 90) is taken back and the lines priced at it without voucher priced again; then the receipt and
    ' the delivery get their balanced vouchers on their own dates and leave the list.
    <Fact>
    Public Sub StandardPricedReceiptsGetTheirVouchersAfterTheLastChangeIsTakenBack()
        Ui.Run(Sub()
                   InvAccCostingTests.Seed(9723, 97221)
                   ' SQL on Seed's priced lines (SQL, see Seed), over which the rate screens refuse a rate (a priced receipt in the year)
                   SQLLib.ExecuteX("Update GoodRecDlv Set MatPrice = Amount * 60, WagePrice = Amount * 30, OverPrice = Amount * 10 Where RDNo Between 97221 And 97223 And GoodCode = N'9723-1'" &
                                   " Delete From INA_StandardFee Where GoodCode Like N'9723-%'" &
                                   " Insert Into INA_StandardFee (FinancYear, GoodCode, MatShare, WageShare, OverShare, StdMatShare, StdWageShare, StdOverShare, PreMatShare, PreWageShare, PreOverShare) Values (N'1405', N'9723-1', 60, 30, 10, 60, 30, 10, 50, 30, 10)")
               End Sub)
        Try
            StandardScreen("صدور اسناد نرخ استاندارد",
                       Sub(F)
                           Listed(F, 9723)
                           Assert.Equal("9723-1", Codes(F))
                           TickFirst(F)
                           Assert.Equal("", String.Join("|", InvAccCostingTests.SayingYes(Sub() F.cmdRestoreChange.PerformClick())))
                           F.opnForm(0).Checked = True
                           TickAll(F)
                           Assert.Equal("", String.Join("|", InvAccCostingTests.SayingYes(Sub() F.cmdCommitChange.PerformClick())))
                           Assert.Equal("", Codes(F))
                       End Sub)
            Assert.Equal(90.0, CDbl(TestDb.Scalar("Select StandardFee From Good Where GoodCode = N'9723-1'")))
            Assert.Equal("11101:1100/0 11301:0/1100", InvAccCostingTests.Voucher(97221))
            Assert.Equal("11101:0/360 11301:360/0", InvAccCostingTests.Voucher(97222))
        Finally
            InvAccCostingTests.Unissued(97221)
        End Try
    End Sub
End Class
