' Drives the inventory-accounting screens through the main window's ribbon and checks the database
' after each user action. Each Fact logs in, removes by SQL the rows it is about to create, and
' opens a screen with MainTests.FromRibbon. It then acts on the screen's controls, either directly
' or by calling their protected handlers through Members.Invoke, and collects any message texts
' through Dialogs.Answering. The private helpers Box, Typed, GridRow and Shown find controls, edit
' grid cells, locate rows and gather messages. GoodEntered and WarehouseEntered are Friend so that
' other test classes can reuse them as setup steps. Most tests delete their rows again at the end,
' so a rerun starts from the same data.
Imports JMPUB
Imports InvAcc
Imports Xunit

' 013_InvAcc master data, orders and tools as frmMain's ribbon opens them.
Public Class InvAccJobsTests
    ''' <summary>
    ''' Controls.Find with True also searches nested containers. Single throws when no control has
    ''' the name or when more than one does, and CType throws on a control of another type, so a
    ''' renamed or retyped control fails here rather than at a later, less clear step.
    ''' </summary>
    Private Shared Function Box(Of T As Control)(ByVal F As Form, ByVal Name As String) As T
        Return CType(F.Controls.Find(Name, True).Single, T)
    End Function

    ' Types a cell as a user does: starts its editor, writes, ends the edit.
    Private Shared Sub Typed(ByVal G As C1.Win.C1FlexGrid.C1FlexGrid, ByVal Row As Integer, ByVal Col As Integer, ByVal Value As String)
        G.Select(Row, Col)
        ' The editor is started only when none is open yet. The assertion makes a cell that
        ' refuses editing fail at once instead of silently skipping the write.
        If G.Editor Is Nothing Then Assert.True(G.StartEditing(Row, Col))
        G.EditText = Value
        ' FinishEditing commits the text through the grid's edit events, so the form's own
        ' handlers see the value as they would after a user's Enter; tests below depend on this to
        ' save or reject the value.
        Assert.True(G.FinishEditing())
    End Sub

    Private Shared Function GridRow(ByVal G As C1.Win.C1FlexGrid.C1FlexGrid, ByVal Col As Integer, ByVal Value As String) As Integer
        ' Only data rows are scanned, starting after the fixed header rows. CStr lets a numeric
        ' cell match its text, and the first matching row wins. If nothing matches, the exception
        ' names the missing value.
        For R = G.Rows.Fixed To G.Rows.Count - 1
            If CStr(G(R, Col)) = Value Then Return R
        Next
        Throw New Exception(Value & " not in the grid")
    End Function

    ' Good Code (Name) of category Cat, counted in عدد, entered on "معرفي كالا".
    Friend Shared Sub GoodEntered(ByVal Code As String, ByVal Name As String, ByVal Cat As Integer)
        ' Every step before the save must raise no message box, so an unexpected prompt fails the
        ' setup at the step that caused it rather than at the save.
        MainTests.FromRibbon("حسابداري انبار", "معرفي كالا", Sub(F)
            Dim G = CType(F, frmGood)
            G.cmbCatCode.SelectedValue = Cat
            ' Setting SelectedValue alone does not raise Leave, so the handler the form runs when
            ' focus leaves the combo is called explicitly.
            Members.Invoke(G.cmbCatCode, "OnLeave", EventArgs.Empty)
            Assert.Empty(Dialogs.Answering(Sub() G.Command1.PerformClick()))
            G.GoodCode.Text = Code
            ' Enter in the code box is the key the form handles to accept a code; a code that is
            ' new must produce no message.
            Assert.Empty(Dialogs.Answering(Sub() Members.Invoke(G.GoodCode, "OnKeyDown", New KeyEventArgs(Keys.Enter))))
            G._dcmCountunit_1.Text = "عدد"
            G.GoodName.Text = Name
            Assert.Contains("عمليات ثبت به درستي انجام شد", Dialogs.Answering(Sub() G.cmdSave.PerformClick()))
        End Sub)
    End Sub

    ' A category's inventory account typed in the grid is saved and its name shown; a code of five characters is put back.
    <Fact>
    Public Sub CategoryAccountTypedInTheGridIsSavedAndALongCodeIsPutBack()
        Ui.Run(AddressOf TestDb.LoggedIn)
        ' Both accounts are removed first so that AccountEntered can add them again even when an
        ' earlier run failed midway.
        SQLLib.ExecuteX("Delete From A_AstAccIdent Where AstAccCode In (1351, 1352)")
        InvAccCostingTests.AccountEntered(111, 1351, "موجودي مواد")
        InvAccCostingTests.AccountEntered(111, 1352, "موجودي كالاي ساخته شده")
        ' Category 1 is put on account 1351, so the grid opens with that account's name in column
        ' 3; the assertion below relies on this.
        InvAccCostingTests.Accounted(1, "1351", "")
        MainTests.FromRibbon("حسابداري انبار", "معرفي طبقه كالا", Sub(F)
            Dim G = Box(Of C1.Win.C1FlexGrid.C1FlexGrid)(F, "dgList")
            ' Column 0 holds the category code, column 2 the account code and column 3 the account
            ' name, as the assertions show.
            Dim R = GridRow(G, 0, "1")
            Assert.Equal("موجودي مواد", CStr(G(R, 3)))
            Typed(G, R, 2, "1352")
            ' The account reaches the database as soon as the cell edit ends; no save button is
            ' pressed.
            Assert.Equal(1352, CInt(TestDb.Scalar("Select AstCode From GoodCategory Where CatCode = 1")))
            ' The row is looked up again because saving may refill the grid, and the category's
            ' row index need not stay the same.
            R = GridRow(G, 0, "1")
            Assert.Equal("موجودي كالاي ساخته شده", CStr(G(R, 3)))
            ' The five-character code is rejected: the cell goes back to 1352 and the stored value
            ' does not change.
            Typed(G, R, 2, "11301")
            Assert.Equal("1352", CStr(G(R, 2)))
            Assert.Equal(1352, CInt(TestDb.Scalar("Select AstCode From GoodCategory Where CatCode = 1")))
        End Sub)
        ' The category's account is cleared and then both accounts are deleted, so later tests
        ' find neither.
        SQLLib.ExecuteX("Update GoodCategory Set AstCode = NULL Where CatCode = 1")
        SQLLib.ExecuteX("Delete From A_AstAccIdent Where AstAccCode In (1351, 1352)")
    End Sub

    ' The category accounts screen, left for another window and come back to, keeps the cell the user is on.
    <Fact>
    Public Sub CategoryAccountsKeepTheirRowWhenTheScreenIsComeBackTo()
        Ui.Run(AddressOf TestDb.LoggedIn)
        ' A second category guarantees at least two data rows. With one fixed row, Count is 3, so
        ' R is 2, which is greater than Fixed (1), and the check on the next line passes.
        InvAccCostingTests.CategoryEntered(2, "كالاي ساخته شده")
        MainTests.FromRibbon("حسابداري انبار", "معرفي طبقه كالا", Sub(F)
            Dim G = Box(Of C1.Win.C1FlexGrid.C1FlexGrid)(F, "dgList")
            Dim R = G.Rows.Count - 1
            Assert.True(R > G.Rows.Fixed)
            G.Select(R, 3)
            ' Showing another MDI child and then activating F again makes the form run its
            ' activation code, which is what could move the selection. The other window is closed
            ' afterwards.
            Dim Other As New frmDateConvertor With {.MdiParent = F.MdiParent}
            Other.Show()
            F.Activate()
            Other.Close()
            Assert.Equal({R, 3}, {G.Row, G.Col})
        End Sub)
    End Sub

    ' Space on a voucher kind turns its "makes a voucher" flag on in BaseDoc, and again off.
    <Fact>
    Public Sub VoucherKindFlagToggledInTheGridIsSaved()
        Ui.Run(AddressOf TestDb.LoggedIn)
        SQLLib.ExecuteX("Delete From BaseDoc Where OpCode = 9301") ' the voucher kind by SQL: no screen adds a BaseDoc row
        ' DocFlag starts at 0, so the first Space must set it. sysId 3 matches the combo item
        ' chosen below (InvCode 3), and GridRow relies on that to find the row.
        SQLLib.ExecuteX("Insert Into BaseDoc (OpCode, DocDesc, sysId, DocFlag) Values (9301, N'سند رسيد انبار', 3, 0)")
        MainTests.FromRibbon("حسابداري انبار", "سند حسابداري", Sub(F)
            Dim A = CType(F, frmAccDoc)
            ' FindIndex returns -1 when no item has InvCode 3. That clears the selection, and
            ' GridRow below then throws.
            A.DataCombo1.SelectedIndex = A.DataCombo1.Items.Cast(Of DataRowView).ToList.FindIndex(Function(V) CInt(V("InvCode")) = 3)
            Dim G = A.DataGrid1
            G.Select(GridRow(G, 0, "9301"), 1)
            ' Each Space flips the flag of the selected row and stores it at once, so two presses
            ' bring it back to 0.
            Members.Invoke(G, "OnKeyDown", New KeyEventArgs(Keys.Space))
            Assert.True(CBool(TestDb.Scalar("Select DocFlag From BaseDoc Where OpCode = 9301")))
            Members.Invoke(G, "OnKeyDown", New KeyEventArgs(Keys.Space))
            Assert.False(CBool(TestDb.Scalar("Select DocFlag From BaseDoc Where OpCode = 9301")))
        End Sub)
    End Sub

    ' The order follow-up screen offers the currencies and saves what was typed on its pages.
    <Fact>
    Public Sub OrderFollowUpIsSavedWithItsDatesAsDayNumbers()
        Ui.Run(AddressOf TestDb.LoggedIn)
        ' Every order row is removed, so the Single at the end sees exactly the row this screen
        ' saves.
        SQLLib.ExecuteX("Delete From B_OrderInfo")
        AssetJobsTests.Screen("اموال", "معرفي نرخ ارز", Sub(F)
            Dim G = AssetJobsTests.Box(Of C1.Win.C1FlexGrid.Classic.C1FlexGridClassic)(F, "fglist")
            ' Each entry is a row, a column and a value separated by spaces: row 1 receives
            ' currency code 93, its name in column 2 and a rate in column 3.
            For Each Cell In {"1 1 93", "1 2 يورو", "1 3 520000"}
                Dim P = Cell.Split(" "c)
                BuyConfigJobsTests.Typed(G, CInt(P(0)), CInt(P(1)), P(2))
            Next
            Assert.Equal({"ثبت شد"}, AssetJobsTests.Shown(Sub() AssetJobsTests.Click(F, "cmdSave")))
        End Sub)
        MainTests.FromRibbon("حسابداري انبار", "اطلاعات تكميلي و پيگيري سفارشات", Sub(F)
            Dim Cur = Box(Of ComboBox)(F, "PArzType")
            Assert.Contains("يورو", Cur.Items.Cast(Of DataRowView).Select(Function(V) CStr(V("AName"))))
            ' 93 is the code just typed on the currency screen, which shows the new currency is
            ' offered here.
            Cur.SelectedValue = 93
            Box(Of TextBox)(F, "PNumber").Text = "PF-1405-7"
            Box(Of MaskedTextBox)(F, "PDate").Text = "1405/02/01"
            Box(Of TextBox)(F, "PArz").Text = "2500"
            Box(Of TextBox)(F, "lNumber1").Text = "L-88"
            ' Nothing else stores the page: leaving with the exit button writes the row, and no
            ' prompt is expected.
            Assert.Empty(Dialogs.Answering(Sub() Box(Of Button)(F, "cmdExit").PerformClick()))
        End Sub)
        Dim Row = SQLLib.SelectX("Select pNumber, pDate, PArzType, PArz, lNumber1 From B_OrderInfo").Rows.Cast(Of DataRow).Single
        ' pDate is stored as the day number DateConvert.DtoN gives for the typed date. Every
        ' column is compared through CStr, so numbers are compared as text.
        Assert.Equal({"PF-1405-7", CStr(DateConvert.DtoN("1405/02/01")), "93", "2500", "L-88"}, Row.ItemArray.Select(Function(V) CStr(V)).ToArray())
    End Sub

    ' A return-receipt type defined in the configuration (014) is offered by the return-receipt screen; a type without a description is refused.
    <Fact>
    Public Sub ReturnReceiptTypeDefinedInConfigurationIsOfferedByTheReturnReceipt()
        Ui.Run(AddressOf TestDb.LoggedIn)
        ' The type is removed both before and in Finally, so a failed assertion still leaves no
        ' type 193 behind.
        SQLLib.ExecuteX("Delete From GoodRDType Where RDType = 1 And RecDlvType = 193")
        Try
            MainTests.FromRibbon("پيكربندي", "تنظيم انواع رسيد /تحويل", Sub(F)
                Box(Of Button)(F, "cmdNewRD").PerformClick()
                Dim Code = Box(Of TextBox)(F, "txtRecDlvType")
                Code.Text = "193"
                ' Validating is raised by hand, as when focus leaves the code box, so the form
                ' takes the new code before the first save.
                Members.Invoke(Code, "OnValidating", New ComponentModel.CancelEventArgs)
                ' With only a code typed, the save is refused for the missing description.
                Assert.Contains("لطفا شرح نوع را وارد کنيد", Dialogs.Answering(Sub() Box(Of Button)(F, "cmdSaveRD").PerformClick()))
                Box(Of TextBox)(F, "txtRecDlvTypeDesc").Text = "برگشت از مصرف"
                Box(Of TextBox)(F, "txtRDClassCode").Text = "1"
                Box(Of CheckBox)(F, "chkBackFlag").Checked = True
                Assert.Contains("ثبت شد", Dialogs.Answering(Sub() Box(Of Button)(F, "cmdSaveRD").PerformClick()))
            End Sub)
            Assert.True(CBool(TestDb.Scalar("Select BackFlag From GoodRDType Where RDType = 1 And RecDlvType = 193")))
            MainTests.FromRibbon("حسابداري انبار", "برگشت رسيد", Sub(F)
                Dim G = CType(F, frmGoodInOut)
                ' The return-receipt screen opens already showing type 193 and its description.
                ' Trim drops any padding from the combo's text.
                Assert.Equal("193", G.txtTypeNo.Text)
                Assert.Equal("برگشت از مصرف", Trim(G.dcmTypeNo.Text))
            End Sub)
        Finally
            SQLLib.ExecuteX("Delete From GoodRDType Where RDType = 1 And RecDlvType = 193")
        End Try
    End Sub

    ' A new good typed on the goods screen is saved in its category; a good without a name is refused.
    <Fact>
    Public Sub NewGoodIsSavedInItsCategoryAndAGoodWithoutNameIsRefused()
        Ui.Run(AddressOf TestDb.LoggedIn)
        ' GoodCompInfo rows go before the Good row, in the same order as the cleanup at the end.
        SQLLib.ExecuteX("Delete From GoodCompInfo Where GoodCode = N'9131'")
        SQLLib.ExecuteX("Delete From Good Where GoodCode = N'9131'")
        MainTests.FromRibbon("حسابداري انبار", "معرفي كالا", Sub(F)
            Dim G = CType(F, frmGood)
            ' The screen opens on category 1, and the saved row must carry it.
            Assert.Equal("1", G.CatCode.Text)
            Assert.Empty(Dialogs.Answering(Sub() G.Command1.PerformClick()))
            G.GoodCode.Text = "9131"
            Assert.Empty(Dialogs.Answering(Sub() Members.Invoke(G.GoodCode, "OnKeyDown", New KeyEventArgs(Keys.Enter))))
            G._dcmCountunit_1.Text = "عدد"
            Assert.Contains(".شرح كالا را وارد كنيد", Dialogs.Answering(Sub() G.cmdSave.PerformClick()))
            ' The refused save wrote no row.
            Assert.Equal(0, CInt(TestDb.Scalar("Select Count(*) From Good Where GoodCode = N'9131'")))
            G.GoodName.Text = "پيچ 8"
            Assert.Contains("عمليات ثبت به درستي انجام شد", Dialogs.Answering(Sub() G.cmdSave.PerformClick()))
            ' The row's columns are joined with '|', so name, category and unit are checked in one
            ' comparison.
            Assert.Equal("پيچ 8|1|عدد", String.Join("|", SQLLib.SelectX("Select GoodName, CatCode, CountUnit From Good Where GoodCode = N'9131'").Rows(0).ItemArray))
        End Sub)
        SQLLib.ExecuteX("Delete From GoodCompInfo Where GoodCode = N'9131'")
        SQLLib.ExecuteX("Delete From Good Where GoodCode = N'9131'")
    End Sub

    ' A good whose name holds an apostrophe is saved, recalled by its code and saved again with its name changed.
    <Fact>
    Public Sub GoodWithAnApostropheInItsNameIsSavedAndEdited()
        Ui.Run(AddressOf TestDb.LoggedIn)
        ' No delete runs first, so the good is entered through the screen and then recalled by its
        ' code.
        GoodEntered("9134", "O'Brien", 1)
        MainTests.FromRibbon("حسابداري انبار", "معرفي كالا", Sub(F)
            Dim G = CType(F, frmGood)
            G.GoodCode.Text = "9134"
            ' Enter on an existing code loads the stored good into the form, including the
            ' apostrophe.
            Assert.Empty(Dialogs.Answering(Sub() Members.Invoke(G.GoodCode, "OnKeyDown", New KeyEventArgs(Keys.Enter))))
            Assert.Equal("O'Brien", G.GoodName.Text)
            ' Editing the loaded good and saving again must replace the name, not add a second
            ' good.
            G.GoodName.Text = "O'Brien's"
            Assert.Contains("عمليات ثبت به درستي انجام شد", Dialogs.Answering(Sub() G.cmdSave.PerformClick()))
        End Sub)
        Assert.Equal("O'Brien's", CStr(TestDb.Scalar("Select GoodName From Good Where GoodCode = N'9134'")))
    End Sub

    ' A new category typed in the categories grid is saved with its account; a category without a name and an unknown account are refused.
    <Fact>
    Public Sub NewCategoryIsSavedWithItsAccountAndOneWithoutNameOrWithAnUnknownAccountIsRefused()
        Ui.Run(AddressOf TestDb.LoggedIn)
        SQLLib.ExecuteX("Delete From GoodCategory Where CatCode = 93")
        MainTests.FromRibbon("حسابداري انبار", "معرفي طبقه", Sub(F)
            Dim C = CType(F, frmCategory)
            Dim G = C.VSCATEGORY
            Assert.Empty(Dialogs.Answering(Sub() C.cmdNew.PerformClick()))
            ' The new blank row is the last one after cmdNew.
            Dim R = G.Rows - 1
            Typed(G, R, 1, "93")
            ' The account is typed before the name, so the first save is refused for the name
            ' alone.
            Typed(G, R, 3, "11101")
            Assert.Contains("نام طبقه را صحيح وارد كنيد", Dialogs.Answering(Sub() C.cmdSave.PerformClick()))
            Typed(G, R, 2, "قطعات يدكي")
            ' An account code that does not exist is refused even once the name is present.
            Typed(G, R, 3, "99999")
            Assert.Contains("كد معين معتبر نيست", Dialogs.Answering(Sub() C.cmdSave.PerformClick()))
            ' Neither refused save wrote the category.
            Assert.Equal(0, CInt(TestDb.Scalar("Select Count(*) From GoodCategory Where CatCode = 93")))
            Typed(G, R, 3, "11101")
            Assert.Contains("تغييرات ذخيره شد", Dialogs.Answering(Sub() C.cmdSave.PerformClick()))
            Assert.Equal("قطعات يدكي|11101", String.Join("|", SQLLib.SelectX("Select CatName, AstCode From GoodCategory Where CatCode = 93").Rows(0).ItemArray))
        End Sub)
        SQLLib.ExecuteX("Delete From GoodCategory Where CatCode = 93")
    End Sub

    ' A warehouse (detail 1001, the first class) saved on "معرفي شعبه /انبار".
    Friend Shared Sub WarehouseEntered(ByVal Code As Short, ByVal Name As String)
        ' cmdIns starts a blank warehouse. Index 0 picks the first class and DetailCode 1001 is
        ' the detail. A successful save shows no message.
        MainTests.FromRibbon("حسابداري انبار", "معرفي شعبه /انبار", Sub(F)
            Dim W = CType(F, frmInv)
            W.cmdIns.PerformClick()
            W.InvCode.Text = CStr(Code)
            W.InvName.Text = Name
            W.DetailCode.Text = "1001"
            W.txtSharePer.Text = "0"
            W.CmbInvClass.SelectedIndex = 0
            Assert.Empty(Dialogs.Answering(Sub() W.cmdSave.PerformClick()))
        End Sub)
    End Sub

    ' A new warehouse typed on the warehouses screen is saved; one without a name is refused, and so is one with a taken code (the warehouse shown
    ' before is kept as it was), and Cancel lists the warehouses again.
    <Fact>
    Public Sub NewWarehouseIsSavedAndOneWithoutNameIsRefused()
        Ui.Run(AddressOf TestDb.LoggedIn)
        SQLLib.ExecuteX("Delete From Inventory Where InvCode = 93")
        ' The name of warehouse 1 is kept to show later that the refused duplicate changed
        ' nothing.
        Dim Name1 = CStr(TestDb.Scalar("Select InvName From Inventory Where InvCode = 1"))
        MainTests.FromRibbon("حسابداري انبار", "معرفي شعبه /انبار", Sub(F)
            Dim W = CType(F, frmInv)
            Assert.Empty(Dialogs.Answering(Sub() W.cmdIns.PerformClick()))
            W.InvCode.Text = "93"
            W.DetailCode.Text = "1001"
            W.txtSharePer.Text = "0"
            W.CmbInvClass.SelectedIndex = 0
            Assert.Contains(".نام انبار را وارد كنيد", Dialogs.Answering(Sub() W.cmdSave.PerformClick()))
            W.InvName.Text = "انبار قطعات"
            Assert.Empty(Dialogs.Answering(Sub() W.cmdSave.PerformClick()))
            ' For class index 0 the form stores InvType 1 and invClass 1, as asserted alongside
            ' the name and detail.
            Assert.Equal("انبار قطعات|1001|1|1", String.Join("|", SQLLib.SelectX("Select InvName, DetailCode, InvType, invClass From Inventory Where InvCode = 93").Rows(0).ItemArray))
            ' Any messages from starting a second new warehouse are ignored.
            Dialogs.Answering(Sub() W.cmdIns.PerformClick())
            W.InvCode.Text = "93"
            W.InvName.Text = "انبار تكراري"
            W.DetailCode.Text = "1001"
            W.txtSharePer.Text = "0"
            ' Code 93 now exists, so this save is refused.
            Assert.Contains("اين كد رزرو شده است ", Dialogs.Answering(Sub() W.cmdSave.PerformClick()))
            ' Warehouses 1 and 93 both keep their names after the refused save.
            Assert.Equal({Name1, "انبار قطعات"}, SQLLib.SelectX("Select InvName From Inventory Where InvCode In (1, 93) Order By InvCode").Rows.Cast(Of DataRow).Select(Function(R) CStr(R(0))).ToArray())
            Dialogs.Answering(Sub() W.cmdIns.PerformClick())
            ' The private binding source is read through reflection. Find returns -1 when no row
            ' has code 93, so the list must hold the new warehouse again.
            Assert.NotEqual(-1, CType(Members.Field(W, "_adcInventorySource"), BindingSource).Find("InvCode", 93))
        End Sub)
        SQLLib.ExecuteX("Delete From Inventory Where InvCode = 93")
    End Sub

    ' A detail class added from the classes list, then a detail account added to it from its accounts list (both dialogs of the list screens).
    <Fact>
    Public Sub DetailClassAndItsDetailAccountAreAddedFromTheirLists()
        Ui.Run(AddressOf TestDb.LoggedIn)
        ' The account is deleted before its class, both here and at the end.
        SQLLib.ExecuteX("Delete From A_DetailAccIdent Where DetailAccCode = 93001")
        SQLLib.ExecuteX("Delete From A_DetailClass Where ClassCode = 93")
        FreshDbJobsTests.NewClass(93, "پيمانكاران", 1, 93001, "پيمانكار ساختمان")
        Assert.Equal("پيمانكاران", CStr(TestDb.Scalar("Select ClassDesc From A_DetailClass Where ClassCode = 93")))
        Assert.Equal("پيمانكار ساختمان|93", String.Join("|", SQLLib.SelectX("Select DetailAccDesc, DetailClass From A_DetailAccIdent Where DetailAccCode = 93001").Rows(0).ItemArray))
        SQLLib.ExecuteX("Delete From A_DetailAccIdent Where DetailAccCode = 93001")
        SQLLib.ExecuteX("Delete From A_DetailClass Where ClassCode = 93")
    End Sub

    ' Runs an action answering its message boxes and the error list (Errdlg) it shows; returns their texts.
    Private Shared Function Shown(ByVal Act As Action) As List(Of String)
        Dim Errs As New List(Of String)
        ' Every form the action opens is handled: the items of any list named lstErrors are
        ' collected as text, and the form is closed so the action can go on.
        Dim Boxes = Dialogs.Answering(Of Form)(Act, Sub(F)
                                                       For Each L As ListBox In F.Controls.Find("lstErrors", True)
                                                           Errs.AddRange(L.Items.Cast(Of Object).Select(Function(O) CStr(O)))
                                                       Next
                                                       F.Close()
                                                   End Sub)
        ' Message-box texts come first, followed by the error-list lines.
        Return Boxes.Concat(Errs).ToList()
    End Function

    ' A good's code changed on the code-change screen is changed in its stock rows too; a new code already in use is refused.
    <Fact>
    Public Sub GoodCodeChangeRenamesTheGoodAndItsStockAndRefusesACodeInUse()
        Ui.Run(AddressOf TestDb.LoggedIn)
        ' Stock rows are deleted before goods, and both the old and the new code are cleared.
        SQLLib.ExecuteX("Delete From GoodStock Where GoodCode In (N'9132', N'9133')")
        SQLLib.ExecuteX("Delete From Good Where GoodCode In (N'9132', N'9133')")
        GoodEntered("9132", "مهره 8", 1)
        ' A receipt of 12 units gives the good a stock row that must follow it to the new code.
        GoodInOutTests.Entered("رسيد انبار", "", "9132", "12")
        MainTests.FromRibbon("حسابداري انبار", "تغيير كد كالا", Sub(F)
            Dim C = CType(F, frmGoodCodeChange)
            C.OldGoodCode.Text = "9132"
            ' Code 1001 is already a good, so the change must be refused.
            C.txtNewGoodCode.Text = "1001"
            ' The texts are joined into one string because Contains on a string checks a
            ' substring, while Contains on the list would need an exact element.
            Assert.Contains("كد كالاي جديد قبلا تعريف شده است", String.Join(" ", Shown(Sub() C.Command1.PerformClick())))
            C.txtNewGoodCode.Text = "9133"
            Assert.Contains("اتمام جايگزيني", Shown(Sub() C.Command1.PerformClick()))
        End Sub)
        Assert.Equal("مهره 8", CStr(TestDb.Scalar("Select GoodName From Good Where GoodCode = N'9133'")))
        ' The stock row moved to the new code with its quantity of 12.
        Assert.Equal(12, CDbl(TestDb.Scalar("Select Stock From GoodStock Where GoodCode = N'9133'")))
        Assert.Equal(0, CInt(TestDb.Scalar("Select Count(*) From Good Where GoodCode = N'9132'")))
        SQLLib.ExecuteX("Delete From GoodStock Where GoodCode = N'9133'")
        SQLLib.ExecuteX("Delete From Good Where GoodCode = N'9133'")
    End Sub

    ' The stock-control flag unticked for a warehouse on the flags screen is saved, and ticked again.
    <Fact>
    Public Sub StockFlagUntickedForAWarehouseIsSaved()
        Ui.Run(AddressOf TestDb.LoggedIn)
        Try
            ' The first pass unticks the flag and the second ticks it again. Each pass first
            ' checks that the grid shows the opposite value, so warehouse 1 must start ticked.
            For Each Flag In {False, True}
                MainTests.FromRibbon("حسابداري انبار", "تنظيم كردن فلگ موجودي در انبار", Sub(F)
                    Dim S = CType(F, frmSetflagStock)
                    ' Column 1 holds the warehouse code, column 2 its name and column 3 the flag.
                    Dim R = GridRow(S.fgList, 1, "1")
                    Assert.Equal("انبار مركزي", S.fgList.TextMatrix(R, 2))
                    Assert.Equal(Not Flag, CBool(S.fgList(R, 3)))
                    Typed(S.fgList, R, 3, Flag.ToString)
                    Assert.Contains("عمليات ثبت انجام شد .", Dialogs.Answering(Sub() S.okbutton.PerformClick()))
                End Sub)
                Assert.Equal(Flag, CBool(TestDb.Scalar("Select Stockflag From Inventory Where InvCode = 1")))
            Next
        Finally
            ' Finally ticks the flag again even when a pass failed.
            SQLLib.ExecuteX("Update Inventory Set Stockflag = 1 Where InvCode = 1")
        End Try
    End Sub

    ' A receipt dated before the warehouse's last stocktaking can no longer be edited.
    <Fact>
    Public Sub ReceiptDatedBeforeTheLastStocktakingIsNotEditable()
        Ui.Run(AddressOf TestDb.LoggedIn)
        ' Entered returns the new receipt's number, and the stocktaking below is tagged on a later
        ' date in the same month.
        Dim No = GoodInOutTests.Entered("رسيد انبار", "1405/01/11", "1001", "2")
        StocktakingTests.Tags(1, 1, "1405/01/21")
        Try
            MainTests.FromRibbon("حسابداري انبار", "رسيد انبار", Sub(F)
                Dim G = CType(F, frmGoodInOut)
                G.mseRDNo.Text = CStr(No)
                ' The form's named handler is called with sender and arguments; loading the
                ' receipt must raise no message or error list.
                Assert.Empty(Shown(Sub() Members.Invoke(G, "mseRDNo_KeyDown", G.mseRDNo, New KeyEventArgs(Keys.Enter))))
                Assert.Equal("1405/01/11", G.mseStrDate.Text)
                Assert.Contains("تاريخ آخرين انبار گردانى انبار:1 از تاريخ سند مذكور بزرگتر است", Shown(Sub() G.TlbModify.PerformClick()))
            End Sub)
        Finally
            ' The stocktaking row goes first, then the receipt is removed through the stored
            ' procedure with its year and number.
            SQLLib.ExecuteX("Delete From I_InvVerify Where InvCode = 1 And [Month] = 1")
            SQLLib.ExecuteX("I_spDeleteRecDlv N'1405', 1, 1, " & No)
        End Try
    End Sub

    ' A Persian date typed into the converter turns Gregorian when the user leaves the box (Tab), with the Gregorian button then checked; leaving again turns it back.
    <Fact>
    Public Sub DateTypedIntoTheConverterTurnsToTheOtherCalendarWhenTheBoxIsLeft()
        MainTests.FromRibbon("حسابداري انبار", "تبديل تاريخ", Sub(F)
            Dim D = CType(F, frmDateConvertor)
            D.maskDate.Focus()
            D.maskDate.Text = "1405/01/01"
            ' Leaving the box converts the date without any message.
            Assert.Empty(Dialogs.Answering(Sub() Members.Invoke(D.maskDate, "OnValidating", New ComponentModel.CancelEventArgs)))
            Assert.Equal("2026/03/21", D.maskDate.Text)
            Assert.True(D._optLan_1.Checked)
            ' Enter is raised before validating again, as when a user returns to the box.
            Members.Invoke(D.maskDate, "OnEnter", EventArgs.Empty)
            Members.Invoke(D.maskDate, "OnValidating", New ComponentModel.CancelEventArgs)
            Assert.Equal("1405/01/01", D.maskDate.Text)
            Assert.True(D._optLan_0.Checked)
        End Sub)
    End Sub
End Class
