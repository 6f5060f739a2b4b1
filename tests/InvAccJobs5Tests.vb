Imports JMPUB
Imports InvAcc
Imports Xunit

' 013_InvAcc returns taken from an earlier voucher: the return types defined in 014's configuration, then a return delivery and a return receipt entered from frmMain.
Public Class InvAccJobs5Tests
    ' Types a cell as a user does: starts its editor, writes, ends the edit.
    Private Shared Sub Typed(ByVal G As frmGoodInOut, ByVal Row As Integer, ByVal Col As Integer, ByVal Value As String)
        G.vsfGoodList.Select(Row, Col)
        If G.vsfGoodList.Editor Is Nothing Then Assert.True(G.vsfGoodList.StartEditing(Row, Col))
        G.vsfGoodList.EditText = Value
        Assert.True(G.vsfGoodList.FinishEditing())
    End Sub

    ' Picks from a cell's drop-down list the entry that starts with Entry, as a user does.
    Private Shared Sub Picked(ByVal G As frmGoodInOut, ByVal Row As Integer, ByVal Col As Integer, ByVal Entry As String)
        G.vsfGoodList.Select(Row, Col)
        If G.vsfGoodList.Editor Is Nothing Then Assert.True(G.vsfGoodList.StartEditing(Row, Col))
        Dim L = G.vsfGoodList.ComboBoxEditor
        L.SelectedIndex = L.Items.Cast(Of String).ToList.FindIndex(Function(I) I.StartsWith(Entry))
        Assert.True(G.vsfGoodList.FinishEditing())
    End Sub

    Private Shared Function Stock(ByVal Good As String) As Double
        Return CDbl(TestDb.Scalar("Select IsNull(Sum(Stock), 0) From GoodStock Where FinancYear = N'1405' And InvCode = 1 And GoodCode = N'" & Good & "'"))
    End Function

    ' The lines of a voucher of warehouse 1 as good x quantity @ the base voucher's number.
    Private Shared Function Lines(ByVal RDType As Integer, ByVal RDNo As String) As String
        Return String.Join(" ", SQLLib.SelectX("Select D.GoodCode, D.Amount, B.RDNo From GoodRecDlv D Left Join GoodRecDlv B On B.RD_UID = D.idBaseRD Where D.RDType = " & RDType & " And D.FinancYear = N'1405' And D.InvCode = 1 And D.RDNo = " & Val(RDNo) & " Order By D.ItemRow").Rows.Cast(Of DataRow).Select(Function(R) R(0) & "x" & R(1) & "@" & R(2).ToString))
    End Function

    ' Defines on 014's "types of receipt/delivery" screen a return type (RDType 1 receipt, 2 delivery) whose lines are taken from a voucher of the given base type (class 1 receipt, 2 delivery).
    Private Shared Sub ReturnTypeDefined(ByVal RDType As Integer, ByVal No As Integer, ByVal Desc As String, ByVal BaseClass As Integer, ByVal BaseType As Integer)
        SQLLib.ExecuteX("Delete From GoodRDType Where RDType = " & RDType & " And RecDlvType = " & No)
        MainTests.FromRibbon("پيكربندي", "تنظيم انواع رسيد /تحويل", Sub(F)
            AssetJobsTests.Box(Of Button)(F, "cmdNewRD").PerformClick()
            AssetJobsTests.Box(Of RadioButton)(F, "_optRDType_" & (RDType - 1)).Checked = True
            Dim Code = AssetJobsTests.Box(Of TextBox)(F, "txtRecDlvType")
            Code.Text = CStr(No)
            Members.Invoke(Code, "OnValidating", New ComponentModel.CancelEventArgs)
            AssetJobsTests.Box(Of TextBox)(F, "txtRecDlvTypeDesc").Text = Desc
            AssetJobsTests.Box(Of TextBox)(F, "txtRDClassCode").Text = CStr(RDType)
            AssetJobsTests.Box(Of CheckBox)(F, "chkBackFlag").Checked = True
            AssetJobsTests.Box(Of CheckBox)(F, "chkBaseFlagRD").Checked = True
            AssetJobsTests.Box(Of RadioButton)(F, "_optBaseTypeClass_" & (BaseClass - 1)).Checked = True
            AssetJobsTests.Box(Of TextBox)(F, "txtBaseNameRD").Text = If(BaseClass = 1, "رسيد", "حواله")
            Dim Base = AssetJobsTests.Box(Of ComboBox)(F, "cmbBaseTypeNoRD")
            Base.SelectedIndex = Base.Items.Cast(Of DataRowView).ToList.FindIndex(Function(V) CInt(V("TypeCode")) = BaseType)
            AssetJobsTests.Box(Of CheckBox)(F, "chkBIReterive").Checked = True
            Assert.Contains("ثبت شد", Dialogs.Answering(Sub() AssetJobsTests.Box(Of Button)(F, "cmdSaveRD").PerformClick()))
        End Sub)
        Assert.Equal("True True " & BaseClass & " " & BaseType & " True", String.Join(" ", SQLLib.SelectX("Select BackFlag, BaseFlag, BaseTypeClass, BaseTypeNo, BIReterive From GoodRDType Where RDType = " & RDType & " And RecDlvType = " & No).Rows(0).ItemArray))
    End Sub

    ' Saves on the screen a new voucher of warehouse 1 with lines (good, quantity); returns its number.
    Private Shared Function SavedOn(ByVal G As frmGoodInOut, ByVal ParamArray Items As String()) As String
        GoodInOutTests.Shown(Sub() G.cmdNew.PerformClick())
        Assert.Empty(GoodInOutTests.Shown(Sub()
                               For I = 0 To Items.Length - 1 Step 2
                                   Typed(G, I \ 2 + 1, 5, Items(I))
                                   Typed(G, I \ 2 + 1, 13, Items(I + 1))
                               Next
                               G.cmdSave.PerformClick()
                           End Sub))
        Return G.mseRDNo.Text
    End Function

    ' A new voucher of warehouse 1 on the screen of the button, saved; returns its number.
    Private Shared Function Saved(ByVal Button As String, ByVal ParamArray Items As String()) As String
        Dim No = ""
        MainTests.FromRibbon("حسابداري انبار", Button, Sub(F) No = SavedOn(CType(F, frmGoodInOut), Items))
        Return No
    End Function

    ' Clicks a button of the main window's warehouse accounting tab; returns the screen it opened.
    Private Shared Function Opened(ByVal M As frmMain, ByVal Button As String) As frmGoodInOut
        Dim Before = M.MdiChildren
        Dim Btn = M.C1Ribbon1.Tabs.Cast(Of C1.Win.C1Ribbon.RibbonTab).Single(Function(T) T.Text = "حسابداري انبار").Groups(0).Items.
                  Cast(Of C1.Win.C1Ribbon.RibbonItem).Single(Function(I) I.Text = Button)
        Assert.Empty(Dialogs.Answering(Sub() Btn.PerformClick()))
        Return CType(M.MdiChildren.Except(Before).Single, frmGoodInOut)
    End Function

    ' A purchase receipt's goods are given back on a return delivery, opened while the receipt is still open, that takes all its lines ("*" on the receipt's number); one line is given back in part, and the stock falls by what went back.
    <Fact>
    Public Sub ReturnDeliveryTakesTheReceiptsLinesAndTheStockFalls()
        Ui.Run(AddressOf TestDb.LoggedIn)
        ReturnTypeDefined(2, 2931, "برگشت از خريد", 1, 101)
        Ui.Run(Sub()
                   Dim M As New frmMain
                   Try
                       Dialogs.Answering(Sub() M.Show())
                       Dim RNo = SavedOn(Opened(M, "رسيد انبار"), "1001", "5", "1002", "3")
                       Dim S1 = Stock("1001"), S2 = Stock("1002")
                       Dim G = Opened(M, "برگشت حواله")
                       GoodInOutTests.Shown(Sub() G.cmdNew.PerformClick())
                       Assert.Equal("2931", G.txtTypeNo.Text)
                       G.BaseInv.Text = "1"
                       Members.Invoke(G.BaseInv, "OnLeave", EventArgs.Empty)
                       Assert.Empty(GoodInOutTests.Shown(Sub()
                                              Typed(G, 1, 3, RNo)
                                              Typed(G, 1, 4, "*")
                                          End Sub))
                       Assert.Equal({"1001", "5", "1002", "3"}, {G.vsfGoodList.TextMatrix(1, 5), G.vsfGoodList.TextMatrix(1, 13), G.vsfGoodList.TextMatrix(2, 5), G.vsfGoodList.TextMatrix(2, 13)})
                       Assert.Empty(GoodInOutTests.Shown(Sub()
                                              Typed(G, 2, 13, "1")
                                              G.cmdSave.PerformClick()
                                          End Sub))
                       Assert.Equal("1001x5@" & Val(RNo) & " 1002x1@" & Val(RNo), Lines(2, G.mseRDNo.Text))
                       Assert.Equal({S1 - 5, S2 - 1}, {Stock("1001"), Stock("1002")})
                   Finally
                       M.Close()
                   End Try
               End Sub)
    End Sub

    ' A delivery's line is taken back on a return receipt by its row number on the delivery; part of it comes back and the stock rises by that much.
    <Fact>
    Public Sub ReturnReceiptTakesADeliverysLineAndTheStockRises()
        Ui.Run(AddressOf TestDb.LoggedIn)
        ReturnTypeDefined(1, 1931, "برگشت از مصرف", 2, 201)
        Saved("رسيد انبار", "1001", "6")
        Dim DNo = Saved("حواله انبار", "1002", "1", "1001", "4")
        Dim S1 = Stock("1001")
        MainTests.FromRibbon("حسابداري انبار", "برگشت رسيد", Sub(F)
            Dim G = CType(F, frmGoodInOut)
            GoodInOutTests.Shown(Sub() G.cmdNew.PerformClick())
            Assert.Equal("1931", G.txtTypeNo.Text)
            G.BaseInv.Text = "1"
            Members.Invoke(G.BaseInv, "OnLeave", EventArgs.Empty)
            Assert.Empty(GoodInOutTests.Shown(Sub()
                                   Typed(G, 1, 3, DNo)
                                   Picked(G, 1, 4, "2" & vbTab & "1001")
                               End Sub))
            Assert.Equal({"1001", "4"}, {G.vsfGoodList.TextMatrix(1, 5), G.vsfGoodList.TextMatrix(1, 13)})
            Assert.Empty(GoodInOutTests.Shown(Sub()
                                   Typed(G, 1, 13, "3")
                                   G.cmdSave.PerformClick()
                               End Sub))
            Assert.Equal("1001x3@" & Val(DNo), Lines(1, G.mseRDNo.Text))
        End Sub)
        Assert.Equal(S1 + 3, Stock("1001"))
    End Sub

    ' Of two return types the second is chosen; a return is refused when dated before its base voucher, and once a receipt's line has gone back in full a further return of it comes with nothing to give and is refused.
    <Fact>
    Public Sub ReturnBeforeItsReceiptOrOfALineAlreadyReturnedIsRefused()
        Ui.Run(AddressOf TestDb.LoggedIn)
        ReturnTypeDefined(2, 2931, "برگشت از خريد", 1, 101)
        ReturnTypeDefined(2, 2932, "برگشت امانی", 1, 101)
        Dim RNo = Saved("رسيد انبار", "1001", "2")
        Dim Count = Function() CInt(TestDb.Scalar("Select Count(*) From GoodRecDlv D Join GoodRecDlvH H On H.idRD = D.idRD Where H.TypeNo = 2932 And D.idBaseRD In (Select RD_UID From GoodRecDlv Where RDType = 1 And FinancYear = N'1405' And RDNo = " & Val(RNo) & ")"))
        MainTests.FromRibbon("حسابداري انبار", "برگشت حواله", Sub(F)
            Dim G = CType(F, frmGoodInOut)
            Dim Taken = Sub()
                            GoodInOutTests.Shown(Sub() G.cmdNew.PerformClick())
                            G.dcmTypeNo.SelectedIndex = G.dcmTypeNo.Items.Cast(Of DataRowView).ToList.FindIndex(Function(V) CInt(V("RecDlvType")) = 2932)
                            Members.Invoke(G.dcmTypeNo, "OnSelectionChangeCommitted", EventArgs.Empty)
                            Assert.Equal("2932", G.txtTypeNo.Text)
                            G.BaseInv.Text = "1"
                            Members.Invoke(G.BaseInv, "OnLeave", EventArgs.Empty)
                            Assert.Empty(GoodInOutTests.Shown(Sub()
                                                   Typed(G, 1, 3, RNo)
                                                   Typed(G, 1, 4, "*")
                                               End Sub))
                        End Sub
            Taken()
            Dim Day = G.mseStrDate.Text
            G.mseStrDate.Text = "1405/01/05"
            Assert.Equal({"تاریخ مبنای سطرهای1-" & Day & " ,بعدازتاریخ1405/01/05می باشد تاریخ اصلاح گردد"}, GoodInOutTests.Shown(Sub() G.cmdSave.PerformClick()))
            Assert.Equal(0, Count())
            G.mseStrDate.Text = Day
            Assert.Empty(GoodInOutTests.Shown(Sub() G.cmdSave.PerformClick()))
            Assert.Equal(1, Count())
            Taken()
            Assert.Equal({"1001", "0"}, {G.vsfGoodList.TextMatrix(1, 5), G.vsfGoodList.TextMatrix(1, 13)})
            Assert.Equal({"مقدار را وارد كنيد."}, GoodInOutTests.Shown(Sub() G.cmdSave.PerformClick()))
        End Sub)
        Assert.Equal(1, Count())
    End Sub
    ' A Persian date typed into the converter turns Gregorian when the user clicks the Gregorian flag (the focus leaves the box for the button); Tab then leaves it as it is.
    <Fact>
    Public Sub DateConverterTurnsTheTypedDateWhenTheOtherFlagIsClicked()
        MainTests.FromRibbon("حسابداري انبار", "تبديل تاريخ", Sub(F)
            Dim D = CType(F, frmDateConvertor)
            Assert.True(D.maskDate.Focus())
            D.maskDate.Text = "1405/01/01"
            Assert.Empty(Dialogs.Answering(Sub()
                                               Assert.True(D._optLan_1.Focus())
                                               D._optLan_1.PerformClick()
                                           End Sub))
            Assert.Equal("2026/03/21", D.maskDate.Text)
            Assert.True(D._optLan_1.Checked)
            F.SelectNextControl(D._optLan_1, True, True, True, True)
            Assert.Equal("2026/03/21", D.maskDate.Text)
        End Sub)
    End Sub
    ' A warehouse saved on "معرفي شعبه /انبار" is offered on the receipt: its code typed into the receipt's code box chooses it when the box is
    ' left; an unknown code empties the box.
    <Fact>
    Public Sub WarehouseCodeTypedOnTheReceiptChoosesTheWarehouse()
        Ui.Run(Sub()
                   TestDb.LoggedIn()
                   SQLLib.ExecuteX("Delete From I_UserTypeInvAllow Where InvCode = 75 Delete From Inventory Where InvCode = 75")
               End Sub)
        InvAccJobsTests.WarehouseEntered(75, "انبار دوم")
        Ui.Run(Sub() DevTools.CloseConnection()) ' the program reads its warehouses as it logs in (ABranch)
        Try
            MainTests.FromRibbon("حسابداري انبار", "رسيد انبار", Sub(F)
                Dim G = CType(F, frmGoodInOut)
                Dim Code = Sub(T As String)
                               G.txtInvCode.Text = T
                               Assert.Empty(GoodInOutTests.Shown(Sub() Members.Invoke(G.txtInvCode, "OnValidating", New ComponentModel.CancelEventArgs)))
                           End Sub
                Code("75")
                Assert.Equal({"75", "انبار دوم"}, {G.txtInvCode.Text, Trim(G.dcmInvCode.Text)})
                Code("1")
                Assert.Equal({"1", "انبار مركزي"}, {G.txtInvCode.Text, Trim(G.dcmInvCode.Text)})
                Code("76")
                Assert.Equal("", G.txtInvCode.Text)
            End Sub)
        Finally
            Ui.Run(Sub() SQLLib.ExecuteX("Delete From I_UserTypeInvAllow Where InvCode = 75 Delete From Inventory Where InvCode = 75"))
        End Try
    End Sub
    ' The goods groups tree (F2 on the good's group box) asks for the group again when its OK is pressed before any group is clicked.
    <Fact>
    Public Sub GroupsTreeAsksForTheGroupWhenNoneIsClicked()
        MainTests.FromRibbon("حسابداري انبار", "معرفي كالا", Sub(F)
            Dim Failed As Exception = Nothing
            Dim Shown = Dialogs.Answering(Of frmGrpGoodTree)(Sub() Members.Invoke(CType(F, frmGood).GrpCode, "OnKeyDown", New KeyEventArgs(Keys.F2)),
                Sub(T) T.BeginInvoke(Sub()
                                         Try
                                             T.Command1.PerformClick()
                                         Catch Ex As Exception
                                             Failed = Ex
                                         End Try
                                         T.Close()
                                     End Sub))
            If Failed IsNot Nothing Then Throw Failed
            Assert.Equal({"گروه مورد نظرتان را مجددا انتخاب كنيد"}, Shown)
        End Sub)
    End Sub
End Class
