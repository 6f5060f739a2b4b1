Imports JMPUB
Imports Xunit
Imports C1.Win.C1FlexGrid.Classic

' Bound grids whose columns come from their form's ColumnInfo resource: what each shows, caption row and cells, over vouchers and price circulars.
Public Class MaliJobs4Tests
    Public Sub New()
        Ui.Run(AddressOf TestDb.LoggedIn)
    End Sub

    ' The grid's rows as the user reads them: each row's cells, left to right.
    Private Shared Function Seen(ByVal G As C1FlexGridClassic) As String()
        Return Enumerable.Range(0, G.Rows).Select(Function(R) String.Join(" ", Enumerable.Range(0, G.Cols).Select(Function(C) G.TextMatrix(R, C)))).ToArray()
    End Function

    ' A balanced voucher of 1405/04/10, sale on credit to detail 1001 on cost centre 1001, as 007's voucher screen saves it.
    ' SQL: 012's voucher screen has no cost-centre column, and 007's dates a voucher today whatever its date box says (nothing calls its SemiDocDate_Valid).
    Private Shared Sub Voucher(ByVal Keep As Boolean)
        Ui.Run(Sub() SQLLib.ExecuteX("Exec A_spDeleteDoc N'1405', 9981 " & If(Not Keep, "",
                   "Insert Into A_AccDocuments (FinancYear, TempDocNo, AlDocNo, DocDesc, DocDate, strDocDate, SystemCode, UserCode) Values (N'1405', 9981, 9981, N'فروش نسيه', " & DateConvert.DtoN("1405/04/10") & ", N'1405/04/10', 20, 1) " &
                   "Insert Into A_AccDocItems (FinancYear, TempDocNo, AstAccCode, DetailAccCode, DetailAccCode2, ArticleDesc, DebtPrice, CredPrice) Values (N'1405', 9981, 11301, 1001, 1001, N'فروش', 6000, 0) " &
                   "Insert Into A_AccDocItems (FinancYear, TempDocNo, AstAccCode, DetailAccCode, DetailAccCode2, ArticleDesc, DebtPrice, CredPrice) Values (N'1405', 9981, 61101, 1001, 1001, N'فروش', 0, 6000)")))
    End Sub

    ' The journal (مشاهده دفتر روزنامه) of 1405/04/10 shows each line's voucher, date, account, text and amounts under their captions.
    <Fact>
    Public Sub JournalShowsEachLineInItsColumns()
        Voucher(True)
        Try
            MaliJobsTests.FromRibbon("مشاهده دفتر روزنامه", Sub(F)
                Dim J = CType(F, Mali.frmObsrvIntDaily)
                J.FinancYear.Text = "1405" : J.SDocDate.Text = "/04/10" : J.EDocDate.Text = "/04/10"
                Assert.Empty(MaliJobsTests.Yes(Sub() Members.Invoke(J.EDocDate, "OnKeyDown", New KeyEventArgs(Keys.Return))))
                Assert.Equal({"شماره سند تاريخ كد معين شرح بدهكار بستانكار", "9981 1405/04/10 11301 فروش 6000 0", "9981 1405/04/10 61101 فروش 0 6000"}, Seen(J.DailyGrid))
            End Sub)
        Finally
            Voucher(False)
        End Try
    End Sub

    ' The general ledger (دفتر كل) of account 113 shows its line's voucher, date, text and amounts under their captions.
    <Fact>
    Public Sub GeneralLedgerShowsTheLineInItsColumns()
        Voucher(True)
        Try
            MaliJobsTests.FromRibbon("دفتر كل", Sub(F)
                Dim O = CType(F, Mali.frmObvTotAllDoc)
                O.SDocDate.Text = "1405/04/10" : O.EDocDate.Text = "1405/04/10" : O.AccCode.Text = "113"
                Assert.Empty(Dialogs.Answering(Sub() O.cmdFieldRet.PerformClick()))
                Assert.Equal({"شماره سند تاريخ شرح بدهكار بستانكار", "9981 1405/04/10 فروش 6000 0"}, Seen(O.AllTotalPageGrid))
            End Sub)
        Finally
            Voucher(False)
        End Try
    End Sub

    ' The article search of a subsidiary's detail balance (frmDetOverView, its search button) shows the found line under its captions.
    <Fact>
    Public Sub ArticleSearchShowsTheFoundLineInItsColumns()
        Voucher(True)
        Dim Found As String() = Nothing
        Try
            Ui.Run(Sub()
                       Dim M As New InvAcc.frmMain
                       Try
                           Dialogs.Answering(Sub() M.Show())
                           Dim D As New Mali.frmDetOverView With {.MdiParent = M}
                           Dialogs.Answering(Sub() D.Show())
                           D.SDocDate.Text = "1405/04/01" : D.EDocDate.Text = "1405/04/30" : D.AstAccCode.Text = "11301"
                           Assert.Empty(Dialogs.Answering(Of RP.frmSearchDocument)(Sub() D.Cmdsearch.PerformClick(),
                               Sub(S)
                                   S.Article.Text = "فروش"
                                   Members.Invoke(S, "Value_KeyDown", S.Value, New KeyEventArgs(Keys.Enter))
                                   Found = Seen(S.AnalyseGrid)
                                   S.Close()
                               End Sub))
                       Finally
                           M.Close()
                       End Try
                   End Sub)
            Assert.Equal({"شماره سند تاريخ شرح بدهكار بستانكار", "9981 1405/04/10 فروش 6000 0"}, Found)
        Finally
            Voucher(False)
        End Try
    End Sub

    ' 005's account choice (انتخاب حساب) shows each account group's code and name under their captions.
    <Fact>
    Public Sub AccountChoiceShowsCodesAndNames()
        MainTests.FromRibbon("انبار", "انتخاب حساب", Sub(F)
            Dim G = AssetJobsTests.Box(Of C1FlexGridClassic)(F, "DataGrid1")
            Dim Groups = SQLLib.SelectX("Select Code, Dsc From Z_AccSrch_v1").Rows.Cast(Of DataRow).Select(Function(R) CStr(R(0) & " " & R(1)))
            Assert.Equal({"كد شرح"}.Concat(Groups).ToArray(), Seen(G))
        End Sub)
    End Sub

    ' 008's three-way prices: once a draft of good Z9401 (entered with its group on معرفي كالا, ZenriRiaJobs5Tests.Goods) is approved, its row shows the
    ' circular in force (number, dates, three prices) under the history's captions.
    <Fact>
    Public Sub PriceHistoryShowsTheApprovedCircular()
        ZenriRiaJobs5Tests.Goods()
        AssetJobsTests.Screen("خريد", "معرفی قیمت سه گانه کالا - ثبت و تایید پیش نویس", Sub(F)
            Dim C = CType(F, Buy.frmCircularPriceTemp)
            C.ToolStripNew.PerformClick()
            C.FlexGood.Row = Enumerable.Range(C.FlexGood.FixedRows, C.FlexGood.Rows - C.FlexGood.FixedRows).Single(Function(X) CStr(C.FlexGood(X, 0)) = "Z9401")
            Members.Invoke(C.FlexGood, "OnKeyDown", New KeyEventArgs(Keys.Enter))
            C.FlexDetail.FinishEditing()
            For Each Col In {5, 6, 7}
                BuyConfigJobsTests.Typed(C.FlexDetail, 1, Col, CStr(100 * Col))
            Next
            AssetJobsTests.Shown(Sub() C.ToolStripSave.PerformClick())
            Assert.Equal({".بخشنامه قیمت اعمال گرديد"}, AssetJobsTests.Shown(Sub() C.TlbApply.PerformClick()))
            Dim PId = CStr(TestDb.Scalar("Select Max(PId) From GoodPriceTypeH"))
            C.FlexDetail.Select(1, 2) : C.FlexDetail.Select(1, 1)
            Assert.Equal({"شماره از تا خرید فروش مصرف", PId & " " & C.mskFromdate.Text & " " & C.mskTodate.Text & " 500 600 700"}, Seen(C.FlexPriceHistory))
        End Sub)
    End Sub
End Class
