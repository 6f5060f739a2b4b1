Imports JMPUB
Imports Xunit

' 012_Mali from the ribbon's "مالي" tab, over two balanced vouchers of 1405/11/20-21: the trial balance, the general ledger, the voucher filter.
Public Class MaliTests
    Public Sub New()
        Ui.Run(Sub()
                   TestDb.LoggedIn()
                   ' SQL: the sale puts a detail on 11301 and only a cost centre on 61101 in one voucher: 012's voucher screen has no cost-centre column,
                   ' and 007's takes a detail only on an account that asks for a cost centre too (its BeforeEdit), which it then requires.
                   SQLLib.ExecuteX("Delete From A_AccDocItems Where TempDocNo In (9901, 9902) Delete From A_AccDocuments Where TempDocNo In (9901, 9902) " &
                       "Insert Into A_AccDocuments (FinancYear, TempDocNo, DocDesc, DocDate, strDocDate, SystemCode, UserCode) Values (N'1405', 9901, N'فروش نسيه', 20415, N'1405/11/20', 20, 1) " &
                       "Insert Into A_AccDocuments (FinancYear, TempDocNo, DocDesc, DocDate, strDocDate, SystemCode, UserCode) Values (N'1405', 9902, N'وصول از مشتري', 20416, N'1405/11/21', 20, 1) " &
                       "Insert Into A_AccDocItems (FinancYear, TempDocNo, AstAccCode, DetailAccCode, ArticleDesc, DebtPrice, CredPrice) Values (N'1405', 9901, 11301, 1001, N'فروش', 12000000, 0) " &
                       "Insert Into A_AccDocItems (FinancYear, TempDocNo, AstAccCode, DetailAccCode2, ArticleDesc, DebtPrice, CredPrice) Values (N'1405', 9901, 61101, 1001, N'فروش', 0, 12000000) " &
                       "Insert Into A_AccDocItems (FinancYear, TempDocNo, AstAccCode, ArticleDesc, DebtPrice, CredPrice) Values (N'1405', 9902, 11101, N'وصول', 5000000, 0) " &
                       "Insert Into A_AccDocItems (FinancYear, TempDocNo, AstAccCode, DetailAccCode, ArticleDesc, DebtPrice, CredPrice) Values (N'1405', 9902, 11301, 1001, N'وصول', 0, 5000000)")
               End Sub)
    End Sub

    ' Clicks the tab's button of that caption (the last one: Mali's "صدور سند" follows RP's) and hands the screen it opened to Check.
    Private Shared Sub FromRibbon(ByVal Button As String, ByVal Check As Action(Of Form))
        Ui.Run(Sub()
                   Dim M As New InvAcc.frmMain
                   Try
                       Dialogs.Answering(Sub() M.Show())
                       Dim Btn = M.C1Ribbon1.Tabs.Cast(Of C1.Win.C1Ribbon.RibbonTab).Single(Function(T) T.Text = "مالي").Groups(0).Items.
                                 Cast(Of C1.Win.C1Ribbon.RibbonItem).Last(Function(I) I.Text = Button)
                       Assert.Empty(Dialogs.Answering(Sub() Btn.PerformClick()))
                       Check(M.MdiChildren.Single)
                   Finally
                       M.Close()
                   End Try
               End Sub)
    End Sub

    ' The rows of the report preview whose file name ends with File (the Crystal stand-in's window), closed after reading.
    Private Shared Function Preview(ByVal File As String) As DataTable
        Dim V = Application.OpenForms.Cast(Of Form).Single(Function(X) X.Text.EndsWith(File))
        Dim T = CType(V.Controls.OfType(Of DataGridView).Single.DataSource, DataTable)
        V.Close()
        Return T
    End Function

    ' Each tab sums its level (general, subsidiary, detail, cost centre); the general level's print (report 520004) has the same rows.
    <Fact>
    Public Sub TrialBalanceSumsEachLevelAndPrintsTheGeneralLevel()
        FromRibbon("تراز حسابها", Sub(F)
            Dim O = CType(F, Mali.frmAccOverView)
            O.SDocDate.Text = "1405/11/20" : O.EDocDate.Text = "1405/11/21"
            Dim Sums = {({O.SumDebtPriceTotal, O.SumCredPriceTotal, O.SumDebtRemainTotal, O.SumCredRemainTotal}, "17,000,000 17,000,000 12,000,000 12,000,000"),
                        ({O.SumDebtPriceAst, O.SumCredPriceAst, O.SumDebtRemainAst, O.SumCredRemainAst}, "17,000,000 17,000,000 12,000,000 12,000,000"),
                        ({O.SumDebtPriceDetail, O.SumCredPriceDetail, O.SumDebtRemainDetail, O.SumCredRemainDetail}, "12,000,000 5,000,000 7,000,000 0"),
                        ({O.SumDebtPriceCost, O.SumCredPriceCost, O.SumDebtRemainCost, O.SumCredRemainCost}, "0 12,000,000 0 12,000,000")}
            For L = 0 To 3
                Dialogs.Answering(Sub() O.C1DockingTab2.SelectedIndex = L)
                Assert.Empty(Dialogs.Answering(Sub() O.cmdFieldRet.PerformClick()))
                Assert.Equal(Sums(L).Item2, String.Join(" ", Sums(L).Item1.Select(Function(T) T.Text)))
            Next
            O.C1DockingTab2.SelectedIndex = 0
            Dialogs.Answering(Sub() O.BtnTotalChap.PerformClick())
            Dim R = Preview("AR520004.rpt")
            Assert.Equal({"111 5000000 0", "113 12000000 5000000", "611 0 12000000"}, R.Rows.Cast(Of DataRow).Select(Function(X) X("AccCode") & " " & X("DebtPrice") & " " & X("CredPrice")).ToArray())
        End Sub)
    End Sub

    ' The general ledger of account 113 lists its voucher lines with their sums; its print (report 520014) lists the same lines.
    <Fact>
    Public Sub GeneralLedgerListsTheAccountsVoucherLinesAndPrintsThem()
        FromRibbon("دفتر كل", Sub(F)
            Dim O = CType(F, Mali.frmObvTotAllDoc)
            O.SDocDate.Text = "1405/11/20" : O.EDocDate.Text = "1405/11/21" : O.AccCode.Text = "113"
            Assert.Empty(Dialogs.Answering(Sub() O.cmdFieldRet.PerformClick()))
            Dim B = CType(O.AllTotalPageGrid.DataSource, BindingSource)
            Assert.Equal({"9901 12000000 0", "9902 0 5000000"}, B.Cast(Of DataRowView).Select(Function(X) X("DocNo") & " " & X("DebtPrice") & " " & X("CredPrice")).ToArray())
            Dialogs.Answering(Sub() O.cmdChap.PerformClick())
            Assert.Equal({"9901 فروش", "9902 وصول"}, Preview("AR520014.rpt").Rows.Cast(Of DataRow).Select(Function(X) X("TempDocNo") & " " & X("ArticleDesc")).ToArray())
        End Sub)
    End Sub

    ' The voucher screen's filter (report 311) on the description keeps only the matching voucher for browsing.
    <Fact>
    Public Sub VoucherFilterNarrowsTheVouchersBrowsed()
        FromRibbon("صدور سند", Sub(F)
            Dim O = CType(F, Mali.frmAccDocuments)
            Dialogs.Answering(Of InvAcc.frmReportGenerator)(Sub() O.cmdMoveFilter.PerformClick(),
                Sub(G)
                    G.reportField.Row = 5 : G.reportField.Col = 4
                    G.reportField.TextMatrix(5, 4) = "از مشتري"
                    Members.Invoke(G, "reportField_AfterEdit", G.reportField, New C1.Win.C1FlexGrid.RowColEventArgs(5, 4))
                    G.returnButton.PerformClick()
                End Sub)
            Try
                Dialogs.Answering(Sub() O.ssCommand1.PerformClick())
                Assert.Equal({9902}, CType(Members.Field(O, "adcdoc"), BindingSource).Cast(Of DataRowView).Select(Function(X) CInt(X("TempDocNo"))).ToArray())
            Finally
                InvAcc.Dsc_Srch.fvpCond = ""
            End Try
        End Sub)
    End Sub
End Class
