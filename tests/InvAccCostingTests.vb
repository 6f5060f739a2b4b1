Imports JMPUB
Imports InvAcc
Imports Xunit

' Costing, vouchers and period end of inventory accounting (013_InvAcc) from frmMain's ribbon.
Public Class InvAccCostingTests
    ' Category Cat (stock and counter account: Accounts) entered on "معرفي طبقه" with goods Cat-1 and Cat-2 on "معرفي كالا", unless there; receipt FirstNo of
    ' 10 x 100 and 5 x 40, delivery FirstNo+1 of 4 x 100, and receipt FirstNo+2 not priced yet (warehouse 1, 1405/09): SQL, as the receipt screen saves
    ' no fee (a receipt's price comes from its purchase invoice) and a delivery's only from a pricing run.
    Friend Shared Sub Seed(ByVal Cat As Integer, ByVal FirstNo As Integer, Optional ByVal Accounts As String = "11101, 11301")
        TestDb.LoggedIn()
        SQLLib.ExecuteX("Delete From A_AccDocItems Where RDNo Between " & FirstNo & " And " & FirstNo + 2 &
                        " Delete From GoodRecDlv Where RDNo Between " & FirstNo & " And " & FirstNo + 2 & " Delete From GoodRecDlvH Where RDNo Between " & FirstNo & " And " & FirstNo + 2)
        If CategoryEntered(Cat, "آزمون سند", If(Accounts = "Null, Null", {}, Split(Accounts, ", "))) Then
            InvAccJobsTests.GoodEntered(Cat & "-1", "آزمون", Cat)
            InvAccJobsTests.GoodEntered(Cat & "-2", "آزمون", Cat)
        End If
        For Each V As Object() In {New Object() {1, 101, 0, "1", 10, 100}, New Object() {1, 101, 0, "2", 5, 40}, New Object() {2, 201, 1, "1", 4, 100}, New Object() {1, 101, 2, "2", 3, Nothing}}
            Dim No As Integer = FirstNo + CInt(V(2))
            SQLLib.ExecuteX("If Not Exists (Select * From GoodRecDlvH Where RDType = " & V(0) & " And RDNo = " & No & ") Insert Into GoodRecDlvH (RDType, FinancYear, InvCode, RDNo, TypeNo, RDDate, StrDate) Values (" &
                            V(0) & ", N'1405', 1, " & No & ", " & V(1) & ", " & DateConvert.DtoN("1405/09/1" & V(2)) & ", N'1405/09/1" & V(2) & "')" &
                            " Insert Into GoodRecDlv (idRD, RDType, FinancYear, InvCode, RDNo, GoodCode, Amount, Fee, Price) Select idRD, RDType, FinancYear, InvCode, RDNo, N'" & Cat & "-" & V(3) & "', " &
                            V(4) & ", " & If(V(5) Is Nothing, "Null, Null", V(5) & ", " & CInt(V(4)) * CInt(V(5))) & " From GoodRecDlvH Where RDType = " & V(0) & " And RDNo = " & No)
        Next
    End Sub

    ' Category Cat (Name, of the class "كالا و محصول", or of the type Kind picked from the type cell's list when given; stock and counter accounts
    ' typed when given) entered on "معرفي طبقه" unless it is there; whether it was.
    Friend Shared Function CategoryEntered(ByVal Cat As Integer, ByVal Name As String, Optional ByVal Accounts As String() = Nothing, Optional ByVal Kind As String = Nothing) As Boolean
        If CInt(TestDb.Scalar("Select Count(*) From GoodCategory Where CatCode = " & Cat)) > 0 Then Return False
        MainTests.FromRibbon("حسابداري انبار", "معرفي طبقه", Sub(F)
            Dim C = CType(F, frmCategory), G = C.VSCATEGORY
            Assert.Empty(Dialogs.Answering(Sub()
                                               C.cmdNew.PerformClick()
                                               BuyConfigJobsTests.Typed(G, G.Rows - 1, 1, CStr(Cat))
                                               BuyConfigJobsTests.Typed(G, G.Rows - 1, 2, Name)
                                               For I = 0 To If(Accounts, {}).Length - 1
                                                   BuyConfigJobsTests.Typed(G, G.Rows - 1, 3 + I, Accounts(I))
                                               Next
                                               Assert.True(G.StartEditing(G.Rows - 1, If(Kind Is Nothing, 9, 8)))
                                               G.ComboBoxEditor.SelectedIndex = G.ComboBoxEditor.Items.Cast(Of String).ToList.FindIndex(Function(I) I.Contains(If(Kind, "كالا و محصول")))
                                               Assert.True(G.FinishEditing())
                                           End Sub))
            Assert.Contains("تغييرات ذخيره شد", Dialogs.Answering(Sub() C.cmdSave.PerformClick()))
        End Sub)
        Return True
    End Function

    ' The stock account (and the counter account, when given) of category Cat typed on its row of "معرفي طبقه" and saved.
    Friend Shared Sub Accounted(ByVal Cat As Integer, ByVal Ast As String, ByVal DivAst As String)
        MainTests.FromRibbon("حسابداري انبار", "معرفي طبقه", Sub(F)
            Dim C = CType(F, frmCategory), G = C.VSCATEGORY
            Dim R = Enumerable.Range(1, G.Rows - 1).Single(Function(I) G.get_TextMatrix(I, 1) = CStr(Cat))
            BuyConfigJobsTests.Typed(G, R, 3, Ast)
            If DivAst <> "" Then BuyConfigJobsTests.Typed(G, R, 4, DivAst)
            Assert.Contains("تغييرات ذخيره شد", Dialogs.Answering(Sub() C.cmdSave.PerformClick()))
        End Sub)
    End Sub

    ' Receipt (RDType 1) or delivery (2) type No (Desc) of class Cls entered on 014's "تنظيم انواع رسيد /تحويل" unless it is there; with Base, based on delivery type Base.
    Friend Shared Sub TypeEntered(ByVal RDType As Integer, ByVal No As Integer, ByVal Desc As String, ByVal Cls As Integer, Optional ByVal Base As Integer = 0)
        Ui.Run(AddressOf TestDb.LoggedIn)
        If CInt(TestDb.Scalar("Select Count(*) From GoodRDType Where RDType = " & RDType & " And RecDlvType = " & No)) > 0 Then Return
        AssetJobsTests.Screen("پيكربندي", "تنظيم انواع رسيد /تحويل", Sub(F)
            AssetJobsTests.Click(F, "cmdNewRD")
            AssetJobsTests.Box(Of RadioButton)(F, "_optRDType_" & RDType - 1).Checked = True
            Dim Code = AssetJobsTests.Box(Of TextBox)(F, "txtRecDlvType")
            Code.Text = CStr(No)
            Members.Invoke(Code, "OnValidating", New ComponentModel.CancelEventArgs)
            AssetJobsTests.Box(Of TextBox)(F, "txtRecDlvTypeDesc").Text = Desc
            AssetJobsTests.Box(Of TextBox)(F, "txtRDClassCode").Text = CStr(Cls)
            If Base <> 0 Then
                AssetJobsTests.Box(Of CheckBox)(F, "chkBaseFlagRD").Checked = True
                AssetJobsTests.Box(Of RadioButton)(F, "_optBaseTypeClass_1").Checked = True
                AssetJobsTests.Box(Of TextBox)(F, "txtBaseTypeNoRD").Text = CStr(Base)
            End If
            Assert.Contains("ثبت شد", Dialogs.Answering(Sub() AssetJobsTests.Click(F, "cmdSaveRD")))
        End Sub)
    End Sub

    ' Subsidiary account Code (Desc) added under total Total of the first subgroup on 006's "فرم معرفي حسابها" unless it is there; with NewTotal, the total
    ' itself is added first under the first subgroup, also named Desc (its nature: credit).
    Friend Shared Sub AccountEntered(ByVal Total As Integer, ByVal Code As Integer, ByVal Desc As String, Optional ByVal NewTotal As Boolean = False)
        Ui.Run(AddressOf TestDb.LoggedIn)
        If CInt(TestDb.Scalar("Select Count(*) From A_AstAccIdent Where AstAccCode = " & Code)) > 0 Then Return
        MainTests.FromRibbon("فروش", "فرم معرفي حسابها", Sub(F)
            Dim D = CType(F, Sale.frmAccDefinition)
            Members.Invoke(D, "frmAccDefinition_Activated", D, EventArgs.Empty) ' its first activation (Xvfb without a window manager activates none)
            If NewTotal Then
                Assert.Empty(Dialogs.Answering(Of Sale.frmModTotalAcc)(Sub() D._cmdAdd_2.PerformClick(), Sub(T)
                                                                                                      T.txtTotalAccCode.Text = CStr(Total) : T.txtTotalAccDesc.Text = Desc
                                                                                                      T.AccNature(1).Checked = True
                                                                                                      T.cmdSave.PerformClick()
                                                                                                  End Sub))
            End If
            D.fgAccTotal.Select(Enumerable.Range(1, D.fgAccTotal.Rows - 1).Single(Function(I) D.fgAccTotal.get_TextMatrix(I, 0) = CStr(Total)), 0)
            Assert.Empty(Dialogs.Answering(Of Sale.frmModAstAcc)(Sub() D._cmdAdd_3.PerformClick(), Sub(A)
                                                                                                 A.txtAstAccCode.Text = CStr(Code) : A.txtAstAccDesc.Text = Desc
                                                                                                 A.cmdSave.PerformClick()
                                                                                             End Sub))
        End Sub)
    End Sub

    ' Deletes the vouchers issued for the receipts/deliveries FirstNo.. (so the year's accounts are left as they were).
    Friend Shared Sub Unissued(ByVal FirstNo As Integer)
        Ui.Run(Sub() SQLLib.ExecuteX("Declare @I int Select @I = Min(idEstDoc) From GoodRecDlvH Where RDNo Between " & FirstNo & " And " & FirstNo + 2 &
                                     " While @I Is Not Null Begin Exec INA_spDeleteDocWithIdRD @I Select @I = Min(idEstDoc) From GoodRecDlvH Where RDNo Between " & FirstNo & " And " & FirstNo + 2 & " End"))
    End Sub

    ' Clicks a button of the inventory-accounting tab (or of Tab) and hands the screen it opened (inside or outside the MDI window) to Check.
    Friend Shared Sub FromRibbon(Of T As Form)(ByVal Button As String, ByVal Check As Action(Of T), Optional ByVal Tab As String = "حسابداري انبار")
        Ui.Run(Sub()
                   Dim M As New frmMain
                   Try
                       Dialogs.Answering(Sub() M.Show())
                       Dim Btn = M.C1Ribbon1.Tabs.Cast(Of C1.Win.C1Ribbon.RibbonTab).Single(Function(Tb) Tb.Text = Tab).Groups(0).Items.
                                 Cast(Of C1.Win.C1Ribbon.RibbonItem).Single(Function(I) I.Text = Button)
                       Dim Shown As Boolean
                       Assert.Empty(Dialogs.Answering(Of Errdlg)(Sub() Btn.PerformClick(), Sub(D)
                                                                                            Shown = True
                                                                                            D.Close()
                                                                                        End Sub))
                       Assert.False(Shown, "the error dialog opened")
                       Dim F As T = Application.OpenForms.OfType(Of T).Single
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

    ' Clicks a button of frmDocControl and waits for its background work to end; returns the messages shown.
    Friend Shared Function Worked(ByVal F As frmDocControl, ByVal Btn As Button) As List(Of String)
        Return Dialogs.Answering(Sub()
                                     Btn.PerformClick()
                                     Do While F.BackgroundWorker1.IsBusy
                                         Application.DoEvents()
                                     Loop
                                     Application.DoEvents()
                                 End Sub)
    End Function

    ' Ticks the listed receipts/deliveries of these numbers only, as the user does in the check column.
    Friend Shared Sub Ticked(ByVal F As frmDocControl, ByVal ParamArray RDNos As Integer())
        For R As Integer = 1 To F.flxDocControl.Rows - 1
            F.flxDocControl(R, 4) = RDNos.Contains(CInt(Val(F.flxDocControl.TextMatrix(R, 5))))
        Next
    End Sub

    Friend Shared Function Listed(ByVal F As frmDocControl, ByVal RDNo As Integer) As Integer
        For R As Integer = 1 To F.flxDocControl.Rows - 1
            If F.flxDocControl.TextMatrix(R, 5) = CStr(RDNo) Then Return R
        Next
        Return -1
    End Function

    ' Per voucher line of a receipt/delivery: account, debit, credit.
    Friend Shared Function Voucher(ByVal RDNo As Integer) As String
        Return String.Join(" ", SQLLib.SelectX("Select AstAccCode, DebtPrice, CredPrice From A_AccDocItems Where RDNo = " & RDNo & " Order By idRow").Rows.Cast(Of DataRow).
                           Select(Function(R) R(0) & ":" & CDec(R(1)) & "/" & CDec(R(2))))
    End Function

    ' The output-pricing reversal opens on its category lists (its work table made without the error dialog).
    <Fact>
    Public Sub OutputPricingReversalOpensOnTheCategories()
        Ui.Run(AddressOf TestDb.LoggedIn)
        FromRibbon(Of frmCalcDel)("برگشت محاسبات قيمت گذاري خروجي",
                   Sub(F) Assert.Equal(CInt(TestDb.Scalar("Select Min(CatCode) From GoodCategory")), CInt(F.cmbCatCode1.SelectedValue)))
    End Sub

    ' Priced receipts and deliveries without a voucher are listed (the one not priced is not); each gets a balanced voucher on its own date:
    ' the receipt debits stock 1000 + 200, the delivery credits it 400; then they leave the list.
    <Fact>
    Public Sub WarehouseVouchersAreIssuedForPricedReceiptsAndDeliveries()
        Ui.Run(Sub() Seed(9711, 97101))
        Try
            FromRibbon(Of frmDocControl)("صدور اسناد انبار",
                       Sub(F)
                           F.cmdRemFilter.PerformClick()
                           Worked(F, F.CmdRet)
                           Assert.True(Listed(F, 97101) > 0 AndAlso Listed(F, 97102) > 0)
                           Assert.Equal(-1, Listed(F, 97103))
                           F.optDocDateRD.Checked = True
                           Ticked(F, 97101, 97102)
                           Worked(F, F.CmdDocIns)
                           Assert.Equal("", F.flxDocControl.TextMatrix(Listed(F, 97101), 8))
                           Worked(F, F.CmdRet)
                           Assert.Equal(-1, Listed(F, 97101))
                       End Sub)
            Assert.Equal("11101:1200/0 11301:0/1200", Voucher(97101))
            Assert.Equal("11101:0/400 11301:400/0", Voucher(97102))
            Assert.Equal("1405/09/10", CStr(TestDb.Scalar("Select D.strDocDate From A_AccDocuments D Join GoodRecDlvH H On H.AutoDocNo = D.TempDocNo And D.FinancYear = H.FinancYear Where H.RDType = 1 And H.RDNo = 97101")))
        Finally
            Unissued(97101)
        End Try
    End Sub

    ' A chosen date before a listed receipt is refused before anything is issued; a category without accounts is refused on its row.
    <Fact>
    Public Sub WarehouseVoucherIsRefusedForAnEarlierDateOrACategoryWithoutAccounts()
        Ui.Run(Sub() Seed(9712, 97111, "Null, Null"))
        FromRibbon(Of frmDocControl)("صدور اسناد انبار",
                   Sub(F)
                       F.cmdRemFilter.PerformClick()
                       Worked(F, F.CmdRet)
                       F.optDocDateCust.Checked = True
                       Ticked(F, 97111)
                       F.mseDocDate.Text = "1405/01/01"
                       Assert.Contains(Worked(F, F.CmdDocIns), Function(S) S.StartsWith("تاريخ سند بايد از تاريخ"))
                       F.mseDocDate.Text = "1405/12/29"
                       Worked(F, F.CmdDocIns)
                       Assert.StartsWith("حسابهاي طبقه كالا تعريف نشده است", F.flxDocControl.TextMatrix(Listed(F, 97111), 8))
                   End Sub)
        Assert.Equal("", Voucher(97111))
    End Sub
    ' Runs Act pressing the first button (Yes, or OK) of each message box and closing the error list (Errdlg); returns their texts.
    Friend Shared Function SayingYes(ByVal Act As Action) As List(Of String)
        Dim Texts As New List(Of String)
        Dim Tm As New Timer With {.Interval = 300}
        AddHandler Tm.Tick, Sub()
                                For Each B As Form In Application.OpenForms.Cast(Of Form).ToList()
                                    If B.GetType.Name.Contains("MessageBox") Then
                                        Texts.Add(CStr(B.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(B)))
                                        B.Controls.OfType(Of Button).First.PerformClick()
                                    ElseIf TypeOf B Is Errdlg AndAlso B.Visible Then
                                        Texts.AddRange(CType(B, Errdlg).lstErrors.Items.Cast(Of Object).Select(Function(O) CStr(O)))
                                        B.Close()
                                    End If
                                Next
                            End Sub
        Tm.Start()
        Try
            Act()
        Finally
            Tm.Dispose()
        End Try
        Return Texts
    End Function

    ' Closing up to today keeps the stock of the day (receipt of 10 for 1000, delivery of 4 for 400) and closes the warehouses: a closing before it is refused, the past closings are shown,
    ' and a receipt saved today is refused.
    <Fact>
    Public Sub ClosingRefusesAnEarlierClosingAndLaterReceiptsInTheClosedPeriod()
        Ui.Run(Sub() Seed(9713, 97121))
        Dim Today As Integer = DateConvert.DtoN(Pub1.curDate)
        Try
            FromRibbon(Of frmInvClosing)("بستن عمليات انبار",
                       Sub(F)
                           F.ToDate.Text = Pub1.curDate
                           Assert.Equal(1, SayingYes(Sub() F.cmdAction(1).PerformClick()).Count)
                           F.ToDate.Text = "1405/01/05"
                           Assert.Contains("تاريخ وارده بايد از تاريخ:" & Today & " بزرگتر باشد", SayingYes(Sub() F.cmdAction(1).PerformClick()))
                           F.cmdAction(2).PerformClick()
                           Assert.Equal(CStr(Today), F.flxSteps.TextMatrix(F.flxSteps.Rows - 1, 1))
                       End Sub)
            Assert.Equal(Today + 1, CInt(TestDb.Scalar("Select CalcFDate From INA_LastState Where InvCode = 1")))
            Assert.Equal("6 600", String.Join(" ", SQLLib.SelectX("Select Amount, Price From C_InList Where InvCode = 1 And GoodCode = N'9713-1'").Rows(0).ItemArray))
            MainTests.FromRibbon("حسابداري انبار", "رسيد انبار",
                                 Sub(F)
                                     Dim G = CType(F, frmGoodInOut)
                                     SayingYes(Sub() G.cmdNew.PerformClick())
                                     G.vsfGoodList.Select(1, 5) : G.vsfGoodList.StartEditing(1, 5) : G.vsfGoodList.EditText = "1001" : G.vsfGoodList.FinishEditing()
                                     G.vsfGoodList.Select(1, 13) : G.vsfGoodList.StartEditing(1, 13) : G.vsfGoodList.EditText = "2" : G.vsfGoodList.FinishEditing()
                                     Assert.Contains(SayingYes(Sub() G.cmdSave.PerformClick()), Function(T) T.StartsWith("عمليات انبار تا اين تاريخ بسته شده است"))
                                 End Sub)
        Finally
            Ui.Run(Sub() SQLLib.ExecuteX("Delete From INA_LastState Delete From C_InList Delete From C_QueueCreateDate"))
        End Try
    End Sub
    ' The stock of warehouse 1 at the end of 1405 (9714-1: 6 worth 600 after a receipt of 10 and a delivery of 4) goes out on the
    ' year's last day and comes into 1406 on its first (the stock moves with them); a second transfer is refused; delete takes both back.
    <Fact>
    Public Sub YearEndTransferCarriesTheStockIntoTheNextYearOnce()
        Ui.Run(Sub() Seed(9714, 97131))
        MaliJobsTests.FromRibbon("تعريف سال مالي", Sub(F)
            Dim Y = CType(F, Mali.frmAccFinYear)
            Y.dcmFinancYear.Text = "1406" : Members.Invoke(Y.dcmFinancYear, "OnLeave", EventArgs.Empty)
            Assert.Equal({"آيا مطمئن هستيد؟", ".ثبت انجام شد"}, MaliJobsTests.Yes(Sub() Y.cmdSave.PerformClick()))
        End Sub)
        TypeEntered(1, 106, "رسيد انتقالي", 6)
        TypeEntered(2, 206, "تحويل انتقالي", 6)
        Dim Moved As Func(Of String, String) = Function(Year) String.Join(" ", SQLLib.SelectX("Select D.Amount, D.Price, H.StrDate From GoodRecDlv D Join GoodRecDlvH H On H.idRD = D.idRD Where H.TypeNo In (106, 206) And D.FinancYear = N'" & Year & "' And D.GoodCode = N'9714-1'").Rows.Cast(Of DataRow).Select(Function(R) String.Join("/", R.ItemArray)))
        Dim Stock As Func(Of String, Double) = Function(Year) CDbl(TestDb.Scalar("Select IsNull(Sum(Stock), 0) From GoodStock Where FinancYear = N'" & Year & "' And InvCode = 1 And GoodCode = N'9714-1'"))
        Dim S As Double = Stock("1405")
        Try
            FromRibbon(Of frmConvertFinance)("انتقال موجودى از سال مالى جارى به سال آينده",
                       Sub(F)
                           F.cmbObject.SelectedValue = CShort(1)
                           Assert.Equal("1", F.TxtInv.Text)
                           Members.Invoke(F.TxtInv, "OnValidating", New System.ComponentModel.CancelEventArgs)
                           Assert.Equal({"عملیات انتقال موجودی انجام شد"}, SayingYes(Sub() F.cmdAction(0).PerformClick()).ToArray())
                           Assert.Equal("6/600/1405/12/29", Moved("1405"))
                           Assert.Equal("6/600/1406/01/01", Moved("1406"))
                           Assert.Equal({S - 6, 6.0}, {Stock("1405"), Stock("1406")})
                           Assert.Contains("CmdSave: Unknown Error! ", SayingYes(Sub() F.cmdAction(0).PerformClick()))
                           Assert.Equal("6/600/1406/01/01", Moved("1406"))
                           Assert.Equal({"عملیات حذف انجام شد"}, SayingYes(Sub() F.cmdAction(1).PerformClick()).ToArray())
                       End Sub)
            Assert.Equal("", Moved("1405") & Moved("1406"))
            Assert.Equal({S, 0.0}, {Stock("1405"), Stock("1406")})
        Finally
            Ui.Run(Sub() SQLLib.ExecuteX("I_spBLDGRDlvFinDel N'1405', 1 Delete From GoodStock Where FinancYear = N'1406' Delete From GoodRDType Where RecDlvType In (106, 206) Delete From A_FinancYearInf Where FinancYear = N'1406'"))
        End Try
    End Sub
    ' A warehouse voucher's counter account and description are corrected on the voucher screen and saved; the stock line's account stays locked,
    ' and a copied receipt number pasted (Ctrl+V) over the counter account is refused as no account.
    <Fact>
    Public Sub WarehouseVoucherAccountIsCorrected()
        Ui.Run(Sub() Seed(9715, 97141))
        Try
            FromRibbon(Of frmDocControl)("صدور اسناد انبار",
                       Sub(F)
                           F.cmdRemFilter.PerformClick()
                           Worked(F, F.CmdRet)
                           F.optDocDateRD.Checked = True
                           Ticked(F, 97141)
                           Worked(F, F.CmdDocIns)
                       End Sub)
            FromRibbon(Of frmUpdateDocument)("اصلاح اسناد حسابداري انبار...",
                       Sub(F)
                           F.cmdAction(1).PerformClick()
                           Dim G = F.flxDocumentList
                           Dim Rows = Enumerable.Range(1, G.Rows - 1).Where(Function(R) G.TextMatrix(R, 8) = "97141" AndAlso G.TextMatrix(R, 9) = "1").ToList()
                           Dim Counter = Rows.Single(Function(R) Val(G.TextMatrix(R, 5)) > 0), Stock = Rows.Single(Function(R) Val(G.TextMatrix(R, 4)) > 0)
                           Assert.False(G.StartEditing(Stock, 1))
                           G.Select(Counter, 1)
                           Assert.True(G.StartEditing(Counter, 1))
                           G.EditText = "61101"
                           Assert.True(G.FinishEditing())
                           G.Select(Counter, 3)
                           Assert.True(G.StartEditing(Counter, 3))
                           G.EditText = "اصلاح شده"
                           Assert.True(G.FinishEditing())
                           G.Select(Counter, 8)
                           Members.Invoke(G, "OnKeyDown", New KeyEventArgs(Keys.ControlKey))
                           Members.Invoke(G, "OnKeyDown", New KeyEventArgs(Keys.Control Or Keys.C))
                           G.Select(Counter, 1)
                           Assert.Equal({" معين مورد نظر تعريف نشده است---97141"}, Dialogs.Answering(Sub() Members.Invoke(G, "OnKeyDown", New KeyEventArgs(Keys.Control Or Keys.V))).ToArray())
                           Members.Invoke(G, "OnKeyUp", New KeyEventArgs(Keys.ControlKey))
                           Assert.Empty(Dialogs.Answering(Sub() F.cmdAction(2).PerformClick()))
                       End Sub)
            Assert.Equal("11101:1200/0 61101:0/1200", Voucher(97141))
            Assert.Equal("اصلاح شده", CStr(TestDb.Scalar("Select ArticleDesc From A_AccDocItems Where RDNo = 97141 And RDType = 1 And AstAccCode = 61101")))
        Finally
            Unissued(97141)
        End Try
    End Sub
    ' The overall discrepancy of stock account 11102 (priced stock 1000 + 200 - 400, no voucher yet) is posted only within the tolerance;
    ' the fix listed on the delete screen, ticked by select-all again after a reload, is deleted with its voucher.
    <Fact>
    Public Sub DiscrepancyWithinTheToleranceIsPostedAndItsFixDeleted()
        AccountEntered(111, 11102, "موجودي مواد")
        AccountEntered(113, 11302, "مغايرت انبار")
        Ui.Run(Sub() Seed(9716, 97151, "11102, 11302"))
        Dim Lines As Func(Of String) = Function() String.Join(" ", SQLLib.SelectX("Select AstAccCode, DebtPrice, CredPrice From A_AccDocItems Where AstAccCode In (11102, 11302) Order By idRow").Rows.Cast(Of DataRow).
                                                       Select(Function(R) R(0) & ":" & CDec(R(1)) & "/" & CDec(R(2))))
        Try
            FromRibbon(Of frmBucketDoc)("رفع مغايرت كلي اسناد انبار",
                       Sub(F)
                           F.mskRDDate.Text = "1405/09/20"
                           F.mskDocDate.Text = "1405/09/20"
                           F.Tolerence.Text = "a"
                           Assert.Equal({"ميزان مغايرت اشتباه است"}, Dialogs.Answering(Sub() F.cmdAction.PerformClick()).ToArray())
                           F.Tolerence.Text = "500"
                           Dialogs.Answering(Sub() F.cmdAction.PerformClick())
                           Assert.Equal("", Lines())
                           F.Tolerence.Text = "1000"
                           Dialogs.Answering(Sub() F.cmdAction.PerformClick())
                       End Sub)
            Assert.Equal("11102:800/0 11302:0/800", Lines())
            FromRibbon(Of frmDeleteFixDoc)("حذف اسناد مغايرت انبار",
                       Sub(F)
                           F.cmdAction(2).PerformClick()
                           Assert.Equal("1405/09/20", F.vsArticle.TextMatrix(F.vsArticle.Rows - 1, 4))
                           F.chkAllSelect.CheckState = CheckState.Checked
                           F.cmdAction(2).PerformClick()
                           F.chkAllSelect.CheckState = CheckState.Checked
                           Assert.Equal({"حذف اسناد مغايرت مورد نظر انجام شد."}, Dialogs.Answering(Sub() F.cmdAction(1).PerformClick()).ToArray())
                           Assert.Equal(1, F.vsArticle.Rows)
                       End Sub)
            Assert.Equal("", Lines())
        Finally
            Ui.Run(Sub() SQLLib.ExecuteX("Delete From C_InvFixDocs"))
        End Try
    End Sub
    ' The warehouse vouchers are listed line by line; the ticked one is deleted and its receipt is free to be issued again.
    <Fact>
    Public Sub WarehouseVoucherIsDeleted()
        Ui.Run(Sub() Seed(9717, 97161))
        Try
            FromRibbon(Of frmDocControl)("صدور اسناد انبار",
                       Sub(F)
                           F.cmdRemFilter.PerformClick()
                           Worked(F, F.CmdRet)
                           F.optDocDateRD.Checked = True
                           Ticked(F, 97161, 97162)
                           Worked(F, F.CmdDocIns)
                       End Sub)
            FromRibbon(Of frmDocDeleteDev)("حذف اسناد انبار",
                       Sub(F)
                           Dim G = F.fglist
                           Dim Rows = Enumerable.Range(0, G.RowCount).Where(Function(R) CStr(G.GetRowCellValue(R, "RDNo")) = "97161").ToList()
                           Assert.Equal(2, Rows.Count)
                           G.SetRowCellValue(Rows(0), "Sel", True)
                           SayingYes(Sub()
                                         F.cmdDelete.PerformClick()
                                         Do While F.BackgroundWorker1.IsBusy
                                             Application.DoEvents()
                                         Loop
                                         Application.DoEvents()
                                     End Sub)
                       End Sub)
            Assert.Equal("", Voucher(97161))
            Assert.Equal("11101:0/400 11301:400/0", Voucher(97162))
            Assert.True(IsDBNull(TestDb.Scalar("Select idEstDoc From GoodRecDlvH Where RDType = 1 And RDNo = 97161")))
        Finally
            Unissued(97161)
        End Try
    End Sub
End Class
