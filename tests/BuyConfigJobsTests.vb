' Drives the purchase and configuration screens through their real forms and checks the database
' rows they leave. Each test seeds or clears its own rows with SQLLib inside Ui.Run, opens a
' ribbon screen with AssetJobsTests.Screen, and acts on controls found by name or on the form's
' typed members. AssetJobsTests.Shown collects the message boxes an action raises, so one
' assertion checks both the wording and the count. Rows flattens a query into one string, and
' Typed edits a grid cell as a keyboard user would; other test classes use both. Fixed codes are
' deleted before they are inserted, so a rerun starts from the same rows.
Imports JMPUB
Imports Xunit

' 008_Buy's ("خريد") and 014_Config's ("پيكربندي") ribbon screens: base lists, circulars with their goods, three-way prices drafted and approved; users, rights and settings.
Public Class BuyConfigJobsTests
    ''' <summary>
    ''' Resolves the control through the shared lookup in AssetJobsTests, so names are found the
    ''' same way in both classes.
    ''' </summary>
    Private Shared Function Box(Of T As Control)(ByVal F As Control, ByVal Name As String) As T
        Return AssetJobsTests.Box(Of T)(F, Name)
    End Function

    ''' <summary>
    ''' Single throws when no open form, or more than one, has this full type name, so a dialog left
    ''' open by an earlier step fails here instead of being reused.
    ''' </summary>
    Private Shared Function Opened(ByVal FullName As String) As Form
        Return Application.OpenForms.Cast(Of Form).Single(Function(X) X.GetType.FullName = FullName)
    End Function

    Friend Shared Function Rows(ByVal Sql As String) As String
        ' Each row's cells are joined by one space and rows by " | ", with Convert.ToString
        ' turning DBNull into an empty string. For example, rows (1, 77, دينار) and (3, 77, عراق
        ' جديد) give "1 77 دينار | 3 77 عراق جديد". No rows give "", which later tests use to
        ' check a deletion.
        Return String.Join(" | ", SQLLib.SelectX(Sql).Rows.Cast(Of DataRow).Select(Function(R) String.Join(" ", R.ItemArray.Select(Function(V) Convert.ToString(V)))))
    End Function

    ' A country added to its list (an empty description refused), renamed and deleted; the same code in the currencies' list stays.
    <Fact>
    Public Sub BaseListEntryIsAddedRenamedAndDeletedInItsOwnList()
        Ui.Run(Sub()
                   TestDb.LoggedIn()
                   ' Code 77 is cleared from every base type and then put back under type 1 only.
                   ' Any type-3 row must therefore come from the screen, and the type-1 row shows
                   ' that another list keeps the same code.
                   SQLLib.ExecuteX("Delete From G_Base Where BaseCode = 77 Insert Into G_Base (BaseType, BaseCode, BaseDesc) Values (1, 77, N'دينار')")
               End Sub)
        AssetJobsTests.Screen("خريد", "كشورها", Sub(F)
            Dim Info As Form = Nothing
            ' Info is reassigned on each call, so the insert step and the modify step each act on
            ' the info form their own button opened.
            Dim Opens = Sub(Btn As String)
                            AssetJobsTests.Click(F, Btn)
                            Info = Opened("Buy.frmBaseInfo")
                        End Sub
            Opens("cmdIns")
            Box(Of Control)(Info, "BaseCode").Text = "77"
            Members.Invoke(Box(Of Control)(Info, "BaseCode"), "OnKeyDown", New KeyEventArgs(Keys.Enter))
            ' The first OK, with the description still empty, must raise exactly one message and
            ' write nothing. The next OK, with a description, must raise none.
            Assert.Equal({"ﺷﺮح وارد ﻧﺸﺪه"}, AssetJobsTests.Shown(Sub() AssetJobsTests.Click(Info, "cmdOk")))
            Box(Of Control)(Info, "BaseDesc").Text = "عراق"
            Assert.Empty(AssetJobsTests.Shown(Sub() AssetJobsTests.Click(Info, "cmdOk")))
            Assert.Equal("3 77 عراق", Rows("Select BaseType, BaseCode, BaseDesc From G_Base Where BaseType = 3"))
            Opens("cmdMod")
            Box(Of Control)(Info, "BaseDesc").Text = "عراق جديد"
            Assert.Empty(AssetJobsTests.Shown(Sub() AssetJobsTests.Click(Info, "cmdOk")))
            ' Ordering by BaseType puts the untouched type-1 row first. There are still two rows,
            ' so modify replaced the type-3 description in place instead of adding a row.
            Assert.Equal("1 77 دينار | 3 77 عراق جديد", Rows("Select BaseType, BaseCode, BaseDesc From G_Base Where BaseCode = 77 Order By BaseType"))
            Assert.Equal({"آيا مي خواهيد حذف شود؟"}, AssetJobsTests.Shown(Sub() AssetJobsTests.Click(F, "cmdDel")))
        End Sub)
        ' Checked after the screen has closed: only the type-1 row is left, so the delete
        ' confirmed at the list removed the country alone.
        Assert.Equal("1 77 دينار", Rows("Select BaseType, BaseCode, BaseDesc From G_Base Where BaseCode = 77"))
    End Sub
    ' Types a cell of a classic grid as a user does.
    Friend Shared Sub Typed(ByVal G As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic, ByVal Row As Integer, ByVal Col As Integer, ByVal Value As String)
        ' The cell is selected first so the grid's current row and column are the target.
        ' StartEditing is called only when no editor is open yet. FinishEditing must return True,
        ' so an edit the grid cancels fails the test here.
        G.Select(Row, Col)
        If G.Editor Is Nothing Then Assert.True(G.StartEditing(Row, Col))
        G.EditText = Value
        Assert.True(G.FinishEditing())
    End Sub

    ' A sales circular of each kind: new, two goods picked from the goods list (Enter) with their quantity and prize, saved to its own tables;
    ' a circular without an end date is refused.
    <Fact>
    Public Sub SalesCircularOfEachKindIsSavedWithItsGoodsAndPrizes()
        Ui.Run(Sub()
                   TestDb.LoggedIn()
                   ' Category 11 is added only when absent, while goods 1101 and 1102 are
                   ' recreated each run. Their codes are what the detail rows are checked against
                   ' later.
                   SQLLib.ExecuteX("Insert Into GoodCategory (CatCode, CatName) Select 11, N'محصولات' Where Not Exists (Select 1 From GoodCategory Where CatCode = 11)" &
                                   " Delete From Good Where GoodCode In (N'1101', N'1102')" &
                                   " Insert Into Good (GoodCode, GoodName, CatCode) Values (N'1101', N'محصول الف', 11) Insert Into Good (GoodCode, GoodName, CatCode) Values (N'1102', N'محصول ب', 11)")
               End Sub)
        For Each K In {"بخشنامه جايزه تعدادي فروش GoodAward", "بخشنامه جايزه ريالي فروش GoodAwardR", "بخشنامه مدت اعتبار فروش GoodCredit"}
            ' The table name is the text after the last space, and the caption is everything
            ' before that space. For "بخشنامه جايزه تعدادي فروش GoodAward", Table is "GoodAward"
            ' and Button is the caption without its trailing space. The header table is Table &
            ' "H".
            Dim Table = K.Split(" "c).Last, Button = K.Substring(0, K.Length - Table.Length - 1)
            ' IsNull makes an empty header table count as 0, so the first circular ever saved is
            ' expected to be id 1.
            Dim Before = CInt(TestDb.Scalar("Select IsNull(Max(AId), 0) From " & Table & "H"))
            AssetJobsTests.Screen("خريد", Button, Sub(F)
                Dim C = CType(F, Buy.frmCircular)
                C.ToolStripNew.PerformClick()
                C.Inv.SelectedIndex = 0
                For Each R In {0, 1}
                    ' Goods are picked by position, the first two non-fixed rows. The later check
                    ' expects codes 1101 and 1102, so those must be the first two goods listed.
                    C.FlexGood.Row = C.FlexGood.FixedRows + R
                    Members.Invoke(C.FlexGood, "OnKeyDown", New KeyEventArgs(Keys.Enter))
                    ' Detail row R+1 gets quantity 10*(R+1) in column 2 and award R+1 in column 3.
                    ' Row 1 gets 10 and 1, row 2 gets 20 and 2, which is the "1101 10 1 | 1102 20
                    ' 2" checked after saving.
                    Typed(C.FlexDetail, R + 1, 2, CStr(10 * (R + 1)))
                    Typed(C.FlexDetail, R + 1, 3, CStr(R + 1))
                Next
                ' The save with an empty end date is refused on the same form that is saved next,
                ' so the refusal must keep the goods already entered.
                C.mskTodate.Text = ""
                Assert.Equal({"تاریخ  پایان اشتباه است"}, AssetJobsTests.Shown(Sub() C.ToolStripSave.PerformClick()))
                C.mskTodate.Text = "1405/12/29"
                Assert.Equal({".اطلاعات ثبت گرديد"}, AssetJobsTests.Shown(Sub() C.ToolStripSave.PerformClick()))
            End Sub)
            Dim Id = CInt(TestDb.Scalar("Select Max(AId) From " & Table & "H"))
            Assert.Equal(Before + 1, Id)
            Assert.Equal("1101 10 1 | 1102 20 2", Rows("Select GoodCode, gcount, gaward From " & Table & " Where AId = " & Id & " Order By GoodCode"))
            ' ToDate is stored as a number, so the typed date is put through the same
            ' DateConvert.DtoN conversion before comparing.
            Assert.Equal(DateConvert.DtoN("1405/12/29"), CInt(TestDb.Scalar("Select ToDate From " & Table & "H Where AId = " & Id)))
        Next
    End Sub
    ' A purchase circular of each kind over the goods of the checked suppliers; the quantity-award one then copied as a credit circular whose
    ' days are set for all rows at once.
    <Fact>
    Public Sub PurchaseCircularOfEachKindIsSavedAndCopiedAsACreditCircular()
        Ui.Run(Sub()
                   TestDb.LoggedIn()
                   SQLLib.ExecuteX("Delete From Good Where GoodCode In (N'9601', N'9602') Delete From GoodGroup Where GID = 96" &
                                   " Insert Into GoodGroup (GID, GCode, GName, Capacity) Values (96, N'96', N'تامين كننده آزمون', 1)" &
                                   " Insert Into Good (GoodCode, GoodName, CatCode, GID) Values (N'9601', N'قطعه الف', 1, 96) Insert Into Good (GoodCode, GoodName, CatCode, GID) Values (N'9602', N'قطعه ب', 1, 96)")
               End Sub)
        For Each K In {"بخشنامه جايزه تعدادي خريد BGoodAward", "بخشنامه جايزه ريالي خريد BGoodAwardR", "بخشنامه مدت اعتبار خريد BGoodCredit"}
            Dim Table = K.Split(" "c).Last, Button = K.Substring(0, K.Length - Table.Length - 1)
            ' The BGoodAward pass saves a copy into BGoodCreditH. The BGoodCredit pass reads
            ' Before afterwards, so that copy is already counted and exactly one more header is
            ' still expected.
            Dim Before = CInt(TestDb.Scalar("Select IsNull(Max(AId), 0) From " & Table & "H"))
            AssetJobsTests.Screen("خريد", Button, Sub(F)
                Dim C = CType(F, Buy.frmBCircular)
                C.ToolStripNew.PerformClick()
                For Each R In {0, 1}
                    ' The good is found by its code "960"&(R+1) in column 0. IndexOf counts from
                    ' the first non-fixed row, so FixedRows is added back to get the grid row.
                    C.FlexGood.Row = C.FlexGood.FixedRows + Enumerable.Range(C.FlexGood.FixedRows, C.FlexGood.Rows - C.FlexGood.FixedRows).Select(Function(X) CStr(C.FlexGood(X, 0))).ToList.IndexOf("960" & (R + 1))
                    Members.Invoke(C.FlexGood, "OnKeyDown", New KeyEventArgs(Keys.Enter))
                    Typed(C.FlexDetail, R + 1, 2, CStr(10 * (R + 1)))
                    Typed(C.FlexDetail, R + 1, 3, CStr(R + 1))
                Next
                ' Enter again on the good picked last, which is still the current row, must be
                ' refused as a duplicate. The detail keeps two rows, as the saved rows show.
                Assert.Equal({"کالا  در لیست می باشد و تکراری است"}, AssetJobsTests.Shown(Sub() Members.Invoke(C.FlexGood, "OnKeyDown", New KeyEventArgs(Keys.Enter))))
                C.mskTodate.Text = "1405/12/29"
                Assert.Equal({".اطلاعات ثبت گرديد"}, AssetJobsTests.Shown(Sub() C.ToolStripSave.PerformClick()))
                If Table = "BGoodAward" Then
                    C.ToolStripcredit.PerformClick()
                    ' The credit window is taken as the only open form of its type. Finally closes
                    ' it, so a failed assertion does not leave it open under the next screen.
                    Dim W = Application.OpenForms.OfType(Of Buy.frmBCircularWithCredit).Single
                    Try
                        W.txtDef.Text = "30"
                        ' CmdSet writes the txtDef days into every detail row. The check after the
                        ' screen closes finds 30 for both goods with gcount 0 in the newest
                        ' BGoodCredit circular.
                        W.CmdSet.PerformClick()
                        Assert.Equal({".اطلاعات ثبت گرديد"}, AssetJobsTests.Shown(Sub() W.ToolStripSave.PerformClick()))
                    Finally
                        W.Close()
                    End Try
                End If
            End Sub)
            Dim Id = CInt(TestDb.Scalar("Select Max(AId) From " & Table & "H"))
            Assert.Equal(Before + 1, Id)
            Assert.Equal("9601 10 1 | 9602 20 2", Rows("Select GoodCode, gcount, gaward From " & Table & " Where AId = " & Id & " Order By GoodCode"))
            If Table = "BGoodAward" Then Assert.Equal("9601 0 30 | 9602 0 30", Rows("Select GoodCode, gcount, gaward From BGoodCredit Where AId = (Select Max(AId) From BGoodCreditH) Order By GoodCode"))
        Next
    End Sub
    ' Three prices of two goods of the checked suppliers saved as a draft, then approved: the draft is marked applied by the user and the
    ' active price circular holds the prices; an applied draft is not saved again.
    <Fact>
    Public Sub ThreeWayPricesAreDraftedThenApprovedIntoTheActiveCircular()
        Ui.Run(Sub()
                   TestDb.LoggedIn()
                   SQLLib.ExecuteX("Delete From Good Where GoodCode In (N'9701', N'9702') Delete From GoodGroup Where GID = 97" &
                                   " Insert Into GoodGroup (GID, GCode, GName, Capacity) Values (97, N'97', N'تامين كننده قيمت', 1)" &
                                   " Insert Into Good (GoodCode, GoodName, CountUnit, CatCode, GID) Values (N'9701', N'كالاي قيمت الف', N'عدد', 1, 97) Insert Into Good (GoodCode, GoodName, CountUnit, CatCode, GID) Values (N'9702', N'كالاي قيمت ب', N'عدد', 1, 97)")
               End Sub)
        AssetJobsTests.Screen("خريد", "معرفی قیمت سه گانه کالا - ثبت و تایید پیش نویس", Sub(F)
            Dim C = CType(F, Buy.frmCircularPriceTemp)
            C.ToolStripNew.PerformClick()
            For Each R In {0, 1}
                C.FlexGood.Row = Enumerable.Range(C.FlexGood.FixedRows, C.FlexGood.Rows - C.FlexGood.FixedRows).Single(Function(X) CStr(C.FlexGood(X, 0)) = "970" & (R + 1))
                Members.Invoke(C.FlexGood, "OnKeyDown", New KeyEventArgs(Keys.Enter))
                ' This closes any editor the pick left open. Typed calls StartEditing only when no
                ' editor exists, so an editor left open would otherwise take the price text.
                C.FlexDetail.FinishEditing()
                For Each Col In {5, 6, 7}
                    ' The value is (R+1)*1000+Col. Row 1 gets 1005, 1006 and 1007 in columns 5 to
                    ' 7, and row 2 gets 2005, 2006 and 2007, as read back from the draft table.
                    Typed(C.FlexDetail, R + 1, Col, CStr((R + 1) * 1000 + Col))
                Next
            Next
            Assert.Equal({".ثبت موقت انجام گرديد"}, AssetJobsTests.Shown(Sub() C.ToolStripSave.PerformClick()))
            ' txtPId holds the draft's number after the save; it keys the draft rows, the header
            ' state and the repositioning below.
            Dim PId = C.txtPId.Text
            Assert.Equal("9701 1005 1006 1007 | 9702 2005 2006 2007", Rows("Select GoodCode, Pfprice, Psprice, Puprice From GoodPriceTypeT Where PId = " & PId & " Order By GoodCode"))
            Assert.Equal({".بخشنامه قیمت اعمال گرديد"}, AssetJobsTests.Shown(Sub() C.TlbApply.PerformClick()))
            ' Applying sets State to 1 and records user code 1 with that user's name, the user
            ' TestDb.LoggedIn signs in as.
            Assert.Equal("1 1 مدير سيستم", Rows("Select State, UserCodeA, UserNameA From GoodPriceTypeHT Where PId = " & PId))
            ' The applied prices are copied into the newest header of the active price tables,
            ' separate from the draft tables.
            Assert.Equal("9701 1005 1006 1007 | 9702 2005 2006 2007", Rows("Select GoodCode, Pfprice, Psprice, Puprice From GoodPriceType Where PId = (Select Max(PId) From GoodPriceTypeH) Order By GoodCode"))
            ' The header binding is moved to the applied draft by its PId, so the refused save is
            ' about that draft and not another current row.
            C.HeaderSource.Position = C.HeaderSource.Find("PId", CInt(PId))
            Assert.Equal({"این بخشنامه اعمال گردیده حذف یااصلاح آن امکان پذیر نمی باشدلطفا بخشنامه جدید ثبت گردد"}, AssetJobsTests.Shown(Sub() C.ToolStripSave.PerformClick()))
        End Sub)
    End Sub
    ' A user added on the users' list, then given user type 1 of the sales system on the system users' screen (which opens on system 1).
    <Fact>
    Public Sub UserIsAddedAndGivenATypeOfASystem()
        Ui.Run(Sub()
                   TestDb.LoggedIn()
                   ' The user's Z_Usersys rows go first, while Z_Users still holds the UserCode
                   ' they are matched through.
                   SQLLib.ExecuteX("Delete From Z_Usersys Where UserCode In (Select UserCode From Z_Users Where UserID = N'test21') Delete From Z_Users Where UserID = N'test21'")
               End Sub)
        Dim Code = ""
        AssetJobsTests.Screen("پيكربندي", "معرفي  كاربران", Sub(F)
            Dim G = Box(Of C1.Win.C1FlexGrid.Classic.C1FlexGridClassic)(F, "fgList")
            ' The last grid row is the new entry. Its code column is already filled with
            ' Max(UserCode)+1, which the next assertion compares with the database.
            Dim R = G.Rows - 1
            Code = G.TextMatrix(R, 1)
            Assert.Equal(CStr(TestDb.Scalar("Select Max(UserCode) + 1 From Z_Users")), Code)
            Typed(G, R, 2, "كاربر آزمون")
            Typed(G, R, 3, "test21")
            Typed(G, R, 4, "pw21")
            Assert.Equal({"ثبت شد"}, AssetJobsTests.Shown(Sub() AssetJobsTests.Click(F, "CmdSave")))
        End Sub)
        ' The password is read back through dbo.EncodeDecode(Password, 1), so the check is that
        ' the stored value decodes to "pw21".
        Assert.Equal(Code & " كاربر آزمون pw21", Rows("Select UserCode, UserName, dbo.EncodeDecode(Password, 1) From Z_Users Where UserID = N'test21'"))
        AssetJobsTests.Screen("پيكربندي", "معرفي كاربران سيستم", Sub(F)
            Dim G = Box(Of C1.Win.C1FlexGrid.Classic.C1FlexGridClassic)(F, "fgList")
            Assert.Equal("سيستم فروش", Box(Of ComboBox)(F, "DataSysID").Text)
            Dim R = G.Rows - 1
            ' Columns 1 to 4 of the first row hold system 1's manager type and manager user,
            ' showing the screen opened on system 1.
            Assert.Equal("1 مدير سيستم 1 مدير سيستم", String.Join(" ", Enumerable.Range(1, 4).Select(Function(C) G.TextMatrix(1, C))))
            ' The new row takes user type 1 in column 1 and the new user's code in column 3; the
            ' Z_Usersys check after closing expects "1 1".
            Typed(G, R, 1, "1")
            Typed(G, R, 3, Code)
            Assert.Equal({"ثبت شد"}, AssetJobsTests.Shown(Sub() AssetJobsTests.Click(F, "CmdSave")))
        End Sub)
        Assert.Equal("1 1", Rows("Select SysCode, UserTypeCode From Z_Usersys Where UserCode = " & Code))
        ' The user's code is taken by RightsTests when it runs later: the user is deleted on the list (the Delete key on its row) and saved.
        Ui.Run(Sub() SQLLib.ExecuteX("Delete From Z_Usersys Where UserCode = " & Code))
        AssetJobsTests.Screen("پيكربندي", "معرفي  كاربران", Sub(F)
            Dim G = Box(Of C1.Win.C1FlexGrid.Classic.C1FlexGridClassic)(F, "fgList")
            ' Single finds the only row whose column 1 holds the code. The Delete key marks that
            ' row, and the save writes the removal, which Rows confirms by returning "".
            G.Row = Enumerable.Range(1, G.Rows - 1).Single(Function(R) G.TextMatrix(R, 1) = Code)
            Members.Invoke(G, "OnKeyDown", New KeyEventArgs(Keys.Delete))
            Assert.Equal({"ثبت شد"}, AssetJobsTests.Shown(Sub() AssetJobsTests.Click(F, "CmdSave")))
        End Sub)
        Assert.Equal("", Rows("Select UserCode From Z_Users Where UserCode = " & Code))
    End Sub
End Class
