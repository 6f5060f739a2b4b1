Imports JMPUB
Imports InvAcc
Imports Xunit

' 012's second voucher after a save and trial balance defaults, 013's receipt dated outside the year, stocktaking count typed, category rows saved, a receipt's failed relation request.
Public Class InvAccJobs6Tests
    ' A voucher of two lines (11101 debtor, 61101 creditor, detail 1001) started from the number box with Enter and saved; returns its number.
    Private Shared Function VoucherSaved(ByVal D As Mali.frmAccDocuments, ByVal Desc As String) As Integer
        Assert.True(D.TempDocNo.Enabled)
        Assert.Empty(Dialogs.Answering(Sub() Members.Invoke(D.TempDocNo, "OnKeyDown", New KeyEventArgs(Keys.Return))))
        D.SemiDocDate.Text = "1405/11/25" : Members.Invoke(D.SemiDocDate, "OnLeave", EventArgs.Empty)
        D.DocDesc.Text = Desc
        Assert.Empty(Dialogs.Answering(Sub()
                                           BuyConfigJobsTests.Typed(D.fgList, 1, 2, "11101") : BuyConfigJobsTests.Typed(D.fgList, 1, 1, "1001") : BuyConfigJobsTests.Typed(D.fgList, 1, 3, Desc) : BuyConfigJobsTests.Typed(D.fgList, 1, 4, "5000")
                                           BuyConfigJobsTests.Typed(D.fgList, 2, 2, "61101") : BuyConfigJobsTests.Typed(D.fgList, 2, 1, "1001") : BuyConfigJobsTests.Typed(D.fgList, 2, 5, "5000")
                                       End Sub))
        Assert.Equal({".ثبت انجام شد"}, MaliJobsTests.Yes(Sub() D.cmdSave.PerformClick()))
        Return CInt(D.TempDocNo.Text)
    End Function

    ' After a voucher is saved, "new" opens the number box on an empty grid; the second voucher is saved under the next number with its own lines.
    <Fact>
    Public Sub SecondVoucherAfterASaveIsSavedUnderTheNextNumber()
        Ui.Run(Sub()
                   TestDb.LoggedIn()
                   SQLLib.ExecuteX("Delete From A_AstDetAllow Where ClassCode = 1 And AstAccCode In (11101, 61101) Insert Into A_AstDetAllow (AstAccCode, ClassCode, AllowFlag) Select AstAccCode, 1, 1 From A_AstAccIdent Where AstAccCode In (11101, 61101)")
               End Sub)
        MaliJobsTests.FromRibbon("صدور سند", Sub(F)
            Dim D = CType(F, Mali.frmAccDocuments)
            D.TempDocNo.Text = "جديد"
            Dim First = VoucherSaved(D, "سند اول")
            Assert.Empty(Dialogs.Answering(Sub() D.cmdNew.PerformClick()))
            Assert.Equal({"جديد", ""}, {D.TempDocNo.Text, D.fgList.TextMatrix(1, 2)})
            Assert.Equal(First + 1, VoucherSaved(D, "سند دوم"))
            Assert.Equal("سند دوم 2", String.Join(" ", SQLLib.SelectX("Select Max(A.DocDesc), Count(*) From A_AccDocItems I Join A_AccDocuments A On A.FinancYear = I.FinancYear And A.TempDocNo = I.TempDocNo Where I.FinancYear = N'1405' And I.TempDocNo = " & (First + 1)).Rows(0).ItemArray))
        End Sub)
    End Sub

    ' A receipt dated outside the financial year is refused on save with the screen's own message.
    <Fact>
    Public Sub ReceiptDatedOutsideTheYearIsRefusedWithItsMessage()
        MainTests.FromRibbon("حسابداري انبار", "رسيد انبار", Sub(F)
            Dim G = CType(F, frmGoodInOut)
            GoodInOutTests.Shown(Sub() G.cmdNew.PerformClick())
            G.mseStrDate.Text = "1404/05/05"
            Assert.Equal({" تاريخ در محدوده سال مالي 1405 نيست"}, GoodInOutTests.Shown(Sub() G.cmdSave.PerformClick()))
        End Sub)
    End Sub

    ' "ارجاع سربرگ" of a saved receipt stops at its relation procedures (not written here); the relation list it made on the connection is dropped
    ' again, so the next request can make it anew.
    <Fact>
    Public Sub ReceiptRelationThatFailsLeavesNoListBehind()
        MainTests.FromRibbon("حسابداري انبار", "رسيد انبار", Sub(F)
            Dim G = CType(F, frmGoodInOut)
            GoodInOutTests.Shown(Sub() G.cmdNew.PerformClick())
            Assert.Empty(GoodInOutTests.Shown(Sub()
                                                   GoodInOutTests.Typed(G, 1, 5, "1001") : GoodInOutTests.Typed(G, 1, 13, "1")
                                                   G.cmdSave.PerformClick()
                                               End Sub))
            GoodInOutTests.Shown(Sub() G.HeaderRelation.PerformClick())
            Assert.True(IsDBNull(TestDb.Scalar("Select Object_Id('tempdb..#RelatedObjects')")))
        End Sub)
    End Sub

    ' The trial balance's default settings choose "all" systems and run the balance without an error.
    <Fact>
    Public Sub TrialBalanceDefaultsChooseAllSystems()
        Ui.Run(AddressOf TestDb.LoggedIn)
        MaliJobsTests.FromRibbon("تراز حسابها", Sub(F)
            Dim B = CType(F, Mali.frmAccOverView)
            Dim Texts = Dialogs.Answering(Sub() B.CmdResetDef.PerformClick())
            Assert.Equal({"همه", "همه"}, {B.SystemID.Text, B.Opcode.Text})
            Assert.All(Texts, Sub(T) Assert.Equal("اطلاعات موجود نيست.", T))
        End Sub)
    End Sub

    ' A first count typed into its cell of the count sheet (4 of stock 5) is saved with its difference.
    <Fact>
    Public Sub CountTypedIntoTheSheetIsSaved()
        StocktakingTests.Seed(True, True)
        StocktakingTests.OnScreen("ورود اطلاعات انبارگرداني", Sub(F)
            Dim C = CType(F, frmInvVerify_Ins2)
            C.cmbInvCode.SelectedValue = CShort(74)
            C.Month_Renamed.SelectedIndex = 11
            C.ToggleSwitch1.IsOn = True
            C.Command1.PerformClick()
            Assert.Empty(Dialogs.Answering(Sub() BuyConfigJobsTests.Typed(C.fgList, 1, 8, "4")))
            Assert.Contains("ثبت اطلاعات انجام شد", Dialogs.Answering(Sub() C.cmdPost.PerformClick()))
            Assert.Equal("4 -1", String.Join(" ", SQLLib.SelectX("Select FirstAmount, FirstFaulty From I_InvVerify Where InvCode = 74 And TagNo = 1").Rows(0).ItemArray))
        End Sub)
    End Sub

    ' On "معرفي طبقه" (this file's codes 71, 72 removed first, so the new row is the second): a new row typed (code, name, and its type picked from the type cell's list when Pick is given), then saved.
    Private Shared Sub CategorySaved(ByVal Code As String, ByVal Check As Action(Of frmCategory), Optional ByVal Pick As String = Nothing)
        Ui.Run(Sub() SQLLib.ExecuteX("Delete From GoodCategory Where CatCode In (71, 72)"))
        MainTests.FromRibbon("حسابداري انبار", "معرفي طبقه", Sub(F)
            Dim C = CType(F, frmCategory)
            Dim G = C.VSCATEGORY
            Assert.Empty(Dialogs.Answering(Sub()
                                               C.cmdNew.PerformClick()
                                               BuyConfigJobsTests.Typed(G, G.Rows - 1, 1, Code)
                                               BuyConfigJobsTests.Typed(G, G.Rows - 1, 2, "CAT" & Code)
                                               If Pick IsNot Nothing Then
                                                   G.Select(G.Rows - 1, 8)
                                                   Assert.True(G.StartEditing(G.Rows - 1, 8))
                                                   G.ComboBoxEditor.SelectedIndex = G.ComboBoxEditor.Items.Cast(Of String).ToList.FindIndex(Function(I) I.Contains(Pick))
                                                   Assert.True(G.FinishEditing())
                                               End If
                                           End Sub))
            Assert.Equal({"تغييرات ذخيره شد"}, Dialogs.Answering(Sub() C.cmdSave.PerformClick()))
            Check(C)
        End Sub)
    End Sub

    ' A saved row on an even line is painted again in the grid's normal colour (the alternate colour, unset, is the normal one), not black.
    <Fact>
    Public Sub SavedCategoryRowKeepsTheNormalColour()
        CategorySaved("71", Sub(C)
                                Dim G = C.VSCATEGORY
                                Dim R = G.FindRow("71", 1, 1, False, True)
                                Assert.Equal(0, R Mod 2)
                                Assert.Equal(G.BackColor.ToArgb, CType(G.Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpBackColor, R, 2), Color).ToArgb)
                            End Sub)
    End Sub

    ' A type picked from the type cell's list ("خدمات") is stored as its key, 3.
    <Fact>
    Public Sub CategoryTypePickedFromTheListIsStoredAsItsKey()
        CategorySaved("72", Sub(C) Assert.Equal("3", CStr(TestDb.Scalar("Select CatType From GoodCategory Where CatCode = 72"))), "خدمات")
    End Sub

    ' Category 71, next to the first category in the list of "معرفي كالا", picked with the Down key (the screen's key preview moves on to the next box, then the list
    ' takes the key) before a click into the name box: the good is saved in category 71.
    <Fact>
    Public Sub GoodIsSavedInTheCategoryPickedWithTheDownKey()
        CategorySaved("71", Sub(C) Return)
        MainTests.FromRibbon("حسابداري انبار", "معرفي كالا", Sub(F)
            Dim G = CType(F, frmGood)
            Assert.Empty(Dialogs.Answering(Sub() G.Command1.PerformClick()))
            G.GoodCode.Text = "7101"
            Assert.Empty(Dialogs.Answering(Sub() Members.Invoke(G.GoodCode, "OnKeyDown", New KeyEventArgs(Keys.Enter))))
            G.cmbCatCode.Select()
            Members.Invoke(G.cmbCatCode, "WndProc", System.Windows.Forms.Message.Create(G.cmbCatCode.Handle, &H100, New IntPtr(Keys.Down), IntPtr.Zero))
            Assert.Equal(71, CInt(G.cmbCatCode.SelectedValue))
            G.GoodName.Select()
            G.GoodName.Text = "كالاي 71"
            G._dcmCountunit_1.Text = "عدد"
            Assert.Contains("عمليات ثبت به درستي انجام شد", Dialogs.Answering(Sub() G.cmdSave.PerformClick()))
        End Sub)
        Assert.Equal("71", CStr(TestDb.Scalar("Select CatCode From Good Where GoodCode = N'7101'")))
    End Sub
End Class
