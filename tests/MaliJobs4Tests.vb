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

    ' A balanced voucher of 1405/04/10, sale on credit to detail 1001 on cost centre 1001 (and third detail 1001, which the screen asks these accounts for),
    ' typed on 007's "صدور سند" (the warehouses' class allowed for its accounts on 014 first); No is its number.
    Private Shared No As Integer
    Private Shared Sub Voucher(ByVal Keep As Boolean)
        If Not Keep Then
            Ui.Run(Sub() SQLLib.ExecuteX("Exec A_spDeleteDoc N'1405', " & No))
            Return
        End If
        If CInt(TestDb.Scalar("Select Count(*) From A_AstDetAllow Where ClassCode = 1 And AllowFlag = 1 And AstAccCode In (11301, 61101)")) < 2 Then RPJobsTests.Allowed("11301", "61101")
        RPJobsTests.FromMali(Sub(F)
            F.TempDocNo.Text = "جديد"
            Assert.Empty(Dialogs.Answering(Sub() Members.Invoke(F, "TempDocNo_KeyDown", F.TempDocNo, New KeyEventArgs(Keys.Enter))))
            F.dtpLogin.Text = "1405/04/10" : Members.Invoke(F.dtpLogin, "OnLeave", EventArgs.Empty)
            F.DocDesc.Text = "فروش نسيه"
            For Each C In {Tuple.Create(1, 1, "11301"), Tuple.Create(1, 3, "1001"), Tuple.Create(1, 4, "1001"), Tuple.Create(1, 5, "1001"), Tuple.Create(1, 6, "فروش"), Tuple.Create(1, 7, "6000"),
                           Tuple.Create(2, 1, "61101"), Tuple.Create(2, 3, "1001"), Tuple.Create(2, 4, "1001"), Tuple.Create(2, 5, "1001"), Tuple.Create(2, 6, "فروش"), Tuple.Create(2, 8, "6000")}
                Assert.Empty(Dialogs.Answering(Sub() BuyConfigJobsTests.Typed(F.fgList, C.Item1, C.Item2, C.Item3)))
            Next
            Assert.Equal({".ثبت انجام شد"}, Dialogs.Answering(Sub() F.cmdSave.PerformClick()))
            No = CInt(F.TempDocNo.Text)
        End Sub)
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
                Assert.Equal({"شماره سند تاريخ كد معين شرح بدهكار بستانكار", No & " 1405/04/10 11301 فروش 6000 0", No & " 1405/04/10 61101 فروش 0 6000"}, Seen(J.DailyGrid))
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
                Assert.Equal({"شماره سند تاريخ شرح بدهكار بستانكار", No & " 1405/04/10 فروش 6000 0"}, Seen(O.AllTotalPageGrid))
            End Sub)
        Finally
            Voucher(False)
        End Try
    End Sub

    ' The article search of a subsidiary's detail balance (frmDetOverView, its search button) shows the found line under its captions; a second account with no movements empties its grid and totals.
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
                           ' 11301's balance, then 11101, which has no movements in the range: the grid and totals are emptied.
                           Assert.Empty(Dialogs.Answering(Sub() Members.Invoke(D.AstAccCode, "OnKeyDown", New KeyEventArgs(Keys.Return))))
                           Assert.True(D.dgBallance.Rows > D.dgBallance.FixedRows)
                           D.AstAccCode.Text = "11101"
                           Assert.Equal({"گردش براي اين حساب موجود نيست"}, Dialogs.Answering(Sub() Members.Invoke(D.AstAccCode, "OnKeyDown", New KeyEventArgs(Keys.Return))))
                           Assert.Equal({D.dgBallance.FixedRows.ToString, "0"}, {D.dgBallance.Rows.ToString, D.SumRemain.Text})
                       Finally
                           M.Close()
                       End Try
                   End Sub)
            Assert.Equal({"شماره سند تاريخ شرح بدهكار بستانكار", No & " 1405/04/10 فروش 6000 0"}, Found)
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
