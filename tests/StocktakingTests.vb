Imports JMPUB
Imports InvAcc
Imports Xunit

' Stocktaking (013_InvAcc) from frmMain's ribbon, on warehouse 74 and goods ST1 (stock 5) and ST2 (stock 7) of its own, removed after each test.
Public Class StocktakingTests
    Private Shared ReadOnly Property Year As String
        Get
            Return Pub1.objYear.Financyear
        End Get
    End Property

    ' Warehouse 74 (entered on معرفي شعبه /انبار) with its stock of goods ST1 and ST2 (entered on معرفي كالا); Tagged adds tags 1 and 2 of month 12 for
    ' them on their screens (Tags; dated 1405/12/20 when Dated). SQL: the stock goes in without receipts, as the tests count the warehouse's receipts.
    Friend Shared Sub Seed(ByVal Tagged As Boolean, Optional ByVal Dated As Boolean = False)
        Ui.Run(Sub()
                   TestDb.LoggedIn()
                   Clean()
                   InvAccJobsTests.GoodEntered("ST1", "كالا شمارش1", 1)
                   InvAccJobsTests.GoodEntered("ST2", "كالا شمارش2", 1)
                   InvAccJobsTests.WarehouseEntered(74, "انبار شمارش")
                   SQLLib.ExecuteX("Insert Into GoodStock (FinancYear, InvCode, GoodCode, BatchNo, BatchYear, Stock) Values (N'" & Year & "', 74, N'ST1', 0, N'" & Year & "', 5)" &
                                   " Insert Into GoodStock (FinancYear, InvCode, GoodCode, BatchNo, BatchYear, Stock) Values (N'" & Year & "', 74, N'ST2', 0, N'" & Year & "', 7)")
               End Sub)
        If Tagged Then Tags(74, 12, If(Dated, "1405/12/20", ""))
    End Sub

    ' Tags made for the goods in stock of warehouse Inv in month Month on "ايجاد برگ شمارش انبارگرداني", dated Day on "زمان شروع انبار گرداني" when given.
    Friend Shared Sub Tags(ByVal Inv As Short, ByVal Month As Integer, ByVal Day As String)
        MainTests.FromRibbon("حسابداري انبار", "ايجاد برگ شمارش انبارگرداني", Sub(F)
            Dim G = CType(F, frmInvVerify_Generate)
            G.cmbInv.SelectedValue = Inv
            G.Month_Renamed.SelectedIndex = Month - 1
            Members.Invoke(G, "Month_Renamed_Leave", G.Month_Renamed, EventArgs.Empty)
            G.cmdShow.PerformClick()
            G.chkSelectAll.CheckState = CheckState.Checked
            Assert.Contains("تگها توليد شده اند", Dialogs.Answering(Sub() G.cmdTagGen.PerformClick()))
        End Sub)
        If Day = "" Then Return
        MainTests.FromRibbon("حسابداري انبار", "زمان شروع انبار گرداني", Sub(F)
            Dim T = CType(F, frmInvVerify_time)
            T.DataCombo1.SelectedValue = Inv
            T.Month_Renamed.SelectedIndex = Month - 1
            T.mseToDate.Text = Day
            Assert.Contains("عمليات انجام شد ", Dialogs.Answering(Sub() T.okbutton.PerformClick()))
        End Sub)
    End Sub

    Private Shared Sub Clean()
        SQLLib.ExecuteX("Delete From I_InvVerify Where InvCode = 74 Delete From GoodStock Where InvCode = 74 Delete From GoodRecDlv Where InvCode = 74 Delete From GoodRecDlvH Where InvCode = 74 Delete From I_UserTypeInvAllow Where InvCode = 74 Delete From Inventory Where InvCode = 74 Delete From Good Where GoodCode In (N'ST1', N'ST2')")
    End Sub

    ' Opens the ribbon button's screen, runs Check on it, then removes warehouse 74.
    Friend Shared Sub OnScreen(ByVal Button As String, ByVal Check As Action(Of Form))
        Try
            MainTests.FromRibbon("حسابداري انبار", Button, Check)
        Finally
            Ui.Run(Sub() Clean())
        End Try
    End Sub

    Private Shared Function Rows(ByVal Sql As String) As String()
        Return SQLLib.SelectX(Sql & " From I_InvVerify Where InvCode = 74 Order By TagNo").Rows.Cast(Of DataRow).Select(Function(R) String.Join(" ", R.ItemArray)).ToArray()
    End Function

    ' Presses the first button (Yes, or OK) of every message box Act shows; returns their texts.
    Private Shared Function SayingYes(ByVal Act As Action) As List(Of String)
        Dim Texts As New List(Of String)
        Dim Tm As New Timer With {.Interval = 300}
        AddHandler Tm.Tick, Sub()
                                For Each B As Form In Application.OpenForms.Cast(Of Form).Where(Function(F) F.GetType.Name.Contains("MessageBox")).ToList()
                                    Texts.Add(CStr(B.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(B)))
                                    B.Controls.OfType(Of Button).First.PerformClick()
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

    ' The goods in stock of the warehouse are listed, all are checked, and a tag is made for each with its stock.
    <Fact>
    Public Sub TagsAreGeneratedForTheGoodsInStock()
        Seed(False)
        OnScreen("ايجاد برگ شمارش انبارگرداني",
                 Sub(F)
                     Dim G = CType(F, frmInvVerify_Generate)
                     G.cmbInv.SelectedValue = CShort(74)
                     G.Month_Renamed.SelectedIndex = 11
                     Members.Invoke(G, "Month_Renamed_Leave", G.Month_Renamed, EventArgs.Empty)
                     G.cmdShow.PerformClick()
                     Assert.Equal({"ST1 5", "ST2 7"}, {G.fgList.TextMatrix(1, 2) & " " & G.fgList.TextMatrix(1, 5), G.fgList.TextMatrix(2, 2) & " " & G.fgList.TextMatrix(2, 5)})
                     G.chkSelectAll.CheckState = CheckState.Checked
                     Assert.Contains("تگها توليد شده اند", Dialogs.Answering(Sub() G.cmdTagGen.PerformClick()))
                     Assert.Equal({"1 ST1 5", "2 ST2 7"}, Rows("Select TagNo, GoodCode, Stock"))
                 End Sub)
    End Sub

    ' The count start date is written to the month's tags of the warehouse; for a month without tags it is not done.
    <Fact>
    Public Sub CountStartDateIsSetForTheWarehouseAndMonth()
        Seed(True)
        OnScreen("زمان شروع انبار گرداني",
                 Sub(F)
                     Dim T = CType(F, frmInvVerify_time)
                     T.DataCombo1.SelectedValue = CShort(74)
                     T.Month_Renamed.SelectedIndex = 11
                     T.mseToDate.Text = "1405/12/20"
                     Assert.Contains("عمليات انجام شد ", Dialogs.Answering(Sub() T.okbutton.PerformClick()))
                     Assert.Equal({"1405/12/20 " & DateConvert.DtoN("1405/12/20"), "1405/12/20 " & DateConvert.DtoN("1405/12/20")}, Rows("Select strToDate, ToDate"))
                     T.Month_Renamed.SelectedIndex = 10
                     Assert.Equal({"عمليات انجام نشد "}, Dialogs.Answering(Sub() T.okbutton.PerformClick()))
                 End Sub)
    End Sub

    ' The first count typed for a tag is saved with its difference from stock (4 counted of 5: -1), which opens the tag's second count.
    <Fact>
    Public Sub FirstCountIsSavedWithItsDifference()
        Seed(True, True)
        OnScreen("ورود اطلاعات انبارگرداني",
                 Sub(F)
                     Dim C = CType(F, frmInvVerify_Ins2)
                     C.cmbInvCode.SelectedValue = CShort(74)
                     C.Month_Renamed.SelectedIndex = 11
                     C.ToggleSwitch1.IsOn = True
                     C.Command1.PerformClick()
                     Assert.Equal({"ST1", "ST2"}, {C.fgList.TextMatrix(1, 2), C.fgList.TextMatrix(2, 2)})
                     C.fgList.TextMatrix(1, 8) = "4"
                     Members.Invoke(C, "fgList_AfterEdit", C.fgList, New C1.Win.C1FlexGrid.RowColEventArgs(1, 8))
                     Assert.Contains("ثبت اطلاعات انجام شد", Dialogs.Answering(Sub() C.cmdPost.PerformClick()))
                     Assert.Equal({"4 -1", " "}, Rows("Select FirstAmount, FirstFaulty"))
                     Assert.Equal(Color.PaleGreen, C.fgList.Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpBackColor, 1, 9))
                 End Sub)
    End Sub

    ' Counts loaded from a sheet (its rows as wide as the grid's, in another order) go to their own tags: tag 2 6 of 7, tag 1 4 of 5.
    <Fact>
    Public Sub CountsLoadedFromASheetGoToTheirTags()
        Seed(True, True)
        Dim Sheet = IO.Path.Combine(IO.Path.GetTempPath(), "Stocktaking-counts.xlsx")
        OnScreen("ورود اطلاعات انبارگرداني",
                 Sub(F)
                     Dim C = CType(F, frmInvVerify_Ins2)
                     C.cmbInvCode.SelectedValue = CShort(74)
                     C.Month_Renamed.SelectedIndex = 11
                     C.ToggleSwitch1.IsOn = True
                     C.Command1.PerformClick()
                     Dim X As New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic With {.FixedRows = 0, .FixedCols = 0, .Rows = 3, .Cols = 21}
                     X(1, 1) = "2" : X(1, 8) = "6" : X(1, 20) = "" : X(2, 1) = "1" : X(2, 8) = "4" : X(2, 20) = ""
                     X.SaveExcel(Sheet)
                     InvAccJobs3Tests.Opening(Sub() C.ImpExcel.PerformClick(), C.OpenFileDialogExcel, Sheet)
                     Assert.Equal({"ST1 4 -1", "ST2 6 -1"}, {1, 2}.Select(Function(R) C.fgList.TextMatrix(R, 2) & " " & C.fgList.TextMatrix(R, 8) & " " & C.fgList.TextMatrix(R, 11)))
                 End Sub)
    End Sub

    ' All tags of the warehouse and month are deleted once the user confirms.
    <Fact>
    Public Sub MonthsTagsAreDeleted()
        Seed(True)
        OnScreen("حذف تگ",
                 Sub(F)
                     Dim D = CType(F, frmDeltag)
                     D.DataCombo1.SelectedValue = CShort(74)
                     D.Month_Renamed.SelectedIndex = 11
                     Assert.Equal({"آيا نسبت به حذف تگها مطمئن ميباشيد.", "عمليات حذف انجام شد."}, SayingYes(Sub() D.delButton.PerformClick()))
                     Assert.Empty(Rows("Select TagNo"))
                 End Sub)
    End Sub

    ' The receipt of 1 the count made for tag 1 is deleted, its stock taken back (5 to 4), and the tag freed.
    <Fact>
    Public Sub CountReceiptIsDeleted()
        Seed(True, True)
        Ui.Run(Sub() SQLLib.ExecuteX("Insert Into GoodRecDlvH (RDType, FinancYear, InvCode, RDNo, TypeNo, RDDate) Values (1, N'" & Year & "', 74, 97401, 101, " & DateConvert.DtoN("1405/12/20") & ")" &
                                     " Insert Into GoodRecDlv (idRD, RDType, FinancYear, InvCode, RDNo, GoodCode, Amount) Select idRD, 1, FinancYear, 74, 97401, N'ST1', 1 From GoodRecDlvH Where InvCode = 74" &
                                     " Update I_InvVerify Set VfyRDType = 1, VfyRDNo = 97401 Where InvCode = 74 And TagNo = 1"))
        OnScreen("حذف رسيد/تحويل انبارگرداني",
                 Sub(F)
                     Dim D = CType(F, frmInvVerify_DelRecDlv)
                     D.DataCombo1.SelectedValue = CShort(74)
                     Assert.Equal({"آيا مطمئن به حذف هستيد ؟", "عمليات حذف  انحام شد "}, SayingYes(Sub() D.cmdOk.PerformClick()))
                     Assert.Equal({"1 ", "2 "}, Rows("Select TagNo, VfyRDNo"))
                     Assert.Equal({0, 4}, {CInt(TestDb.Scalar("Select Count(*) From GoodRecDlvH Where InvCode = 74")), CInt(TestDb.Scalar("Select Stock From GoodStock Where InvCode = 74 And GoodCode = N'ST1'"))})
                 End Sub)
    End Sub

    ' The month's tags load with the stock of the vouchers up to their date (a receipt after it left out); a tag typed in is found and its count taken.
    <Fact>
    Public Sub SingleTagIsFoundForItsCount()
        Seed(True, True)
        Ui.Run(Sub() SQLLib.ExecuteX("Insert Into GoodRecDlvH (RDType, FinancYear, InvCode, RDNo, TypeNo, RDDate) Values (1, N'" & Year & "', 74, 97402, 101, " & DateConvert.DtoN("1405/12/01") & ")" &
                                     " Insert Into GoodRecDlv (idRD, RDType, FinancYear, InvCode, RDNo, GoodCode, Amount) Select idRD, 1, FinancYear, 74, 97402, N'ST2', 6 From GoodRecDlvH Where InvCode = 74" &
                                     " Insert Into GoodRecDlvH (RDType, FinancYear, InvCode, RDNo, TypeNo, RDDate) Values (1, N'" & Year & "', 74, 97403, 101, " & DateConvert.DtoN("1405/12/25") & ")" &
                                     " Insert Into GoodRecDlv (idRD, RDType, FinancYear, InvCode, RDNo, GoodCode, Amount) Select idRD, 1, FinancYear, 74, 97403, N'ST2', 3 From GoodRecDlvH Where InvCode = 74 And RDNo = 97403"))
        OnScreen("ورود اطلاعات انبارگرداني-تك ركورد",
                 Sub(F)
                     Dim S = CType(F, frmInvVerify_Ins_single)
                     S.dcmInvCode.SelectedValue = CShort(74)
                     S.GoodCategory.SelectedValue = TestDb.Scalar("Select CatCode From Good Where GoodCode = N'ST2'")
                     Assert.Empty(Dialogs.Answering(Sub()
                                                        S.Command1.PerformClick()
                                                        S.txtTagNo.Text = "2"
                                                        Members.Invoke(S, "txtTagNo_KeyDown", S.txtTagNo, New KeyEventArgs(Keys.Enter))
                                                        S.txtFirstCount.Text = "6"
                                                        Members.Invoke(S, "txtFirstCount_KeyDown", S.txtFirstCount, New KeyEventArgs(Keys.Enter))
                                                    End Sub))
                     Assert.Equal({"ST2", "7", "6", "6"}, {S.txtGoodCode.Text, S.txtStock.Text, CStr(S.adcInvVerifySource.Current("Stock1")), CStr(S.adcInvVerifySource.Current("FirstAmount"))})
                 End Sub)
    End Sub
End Class
