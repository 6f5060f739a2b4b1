' Drives the purchase and configuration screens through their own grids, buttons and event
' handlers, then checks what the database holds afterwards. Each test prepares its rows on the UI
' thread with Ui.Run after TestDb.LoggedIn and opens a screen by menu and title with
' AssetJobsTests.Screen. It reads results back with TestDb.Scalar or BuyConfigJobsTests.Rows.
' AssetJobsTests.Shown catches the messages a click raises, and they are compared as whole arrays,
' so an extra or missing message fails the test. CopiedAsNew holds the build, copy and check steps
' that the purchase and sales award screens share.
Imports JMPUB
Imports Xunit

' 008_Buy ("خريد") and 014_Config ("پيكربندي"), further jobs.
Public Class BuyConfigJobs2Tests
    ' Two new sales circulars saved are each shown under their own number; the second saved again is updated and no other circular is added.
    <Fact>
    Public Sub SalesCircularSavedIsShownAndSavedAgainUnderItsNumber()
        Ui.Run(Sub()
                   TestDb.LoggedIn()
                   ' Both inserts are guarded by Not Exists, so a rerun against the same database
                   ' does not stop on a duplicate key; good 1101 gives the goods grid a row to
                   ' pick.
                   SQLLib.ExecuteX("Insert Into GoodCategory (CatCode, CatName) Select 11, N'محصولات' Where Not Exists (Select 1 From GoodCategory Where CatCode = 11)" &
                                   " Insert Into Good (GoodCode, GoodName, CatCode) Select N'1101', N'محصول الف', 11 Where Not Exists (Select 1 From Good Where GoodCode = N'1101')")
               End Sub)
        ' The highest circular number before the test, or 0 on an empty table through IsNull; each
        ' save is expected to take the next number, so from 7 the two saves show 8 and then 9.
        Dim Id = CInt(TestDb.Scalar("Select IsNull(Max(AId), 0) From GoodAwardH"))
        AssetJobsTests.Screen("خريد", "بخشنامه جايزه تعدادي فروش", Sub(F)
            Dim C = CType(F, Buy.frmCircular)
            For Each K In {1, 2}
                ' A fresh circular on each pass, so the second save inserts rather than updates.
                C.ToolStripNew.PerformClick()
                C.Inv.SelectedIndex = 0
                ' FixedRows is the first data row of the goods grid; Enter on it is what fills
                ' detail row 1, which the next two lines type into.
                C.FlexGood.Row = C.FlexGood.FixedRows
                Members.Invoke(C.FlexGood, "OnKeyDown", New KeyEventArgs(Keys.Enter))
                ' Only columns 2 and 3 of the new detail row are filled.
                BuyConfigJobsTests.Typed(C.FlexDetail, 1, 2, "10")
                BuyConfigJobsTests.Typed(C.FlexDetail, 1, 3, "1")
                C.mskTodate.Text = "1405/12/29"
                ' Exactly one message, the success text, is expected from the save.
                Assert.Equal({".اطلاعات ثبت گرديد"}, AssetJobsTests.Shown(Sub() C.ToolStripSave.PerformClick()))
                Id += 1
                ' The screen shows the saved circular's number, which must match the counter
                ' advanced for this pass.
                Assert.Equal(CStr(Id), C.txtAId.Text)
            Next
            ' The form still holds the second circular, so this save changes it in place; the
            ' checks below expect Max(AId) to stay at Id and Aref to read 55.
            C.txtAref.Text = "55"
            Assert.Equal({".اطلاعات ثبت گرديد"}, AssetJobsTests.Shown(Sub() C.ToolStripSave.PerformClick()))
        End Sub)
        Assert.Equal(Id, CInt(TestDb.Scalar("Select Max(AId) From GoodAwardH")))
        Assert.Equal(55, CInt(TestDb.Scalar("Select Aref From GoodAwardH Where AId = " & Id)))
        ' The two circulars would otherwise be in force for the sales tests that run later.
        Ui.Run(Sub() SQLLib.ExecuteX("Delete From GoodAward Where AId >= " & (Id - 1) & " Delete From GoodAwardH Where AId >= " & (Id - 1)))
    End Sub
    ' A circular of three goods copied as new ("ثبت مشابه"), its first good deleted before the copy and its second after it: the copy is saved
    ' with the third good alone, and the circular it was copied from keeps all three (purchase and sales award circulars); likewise a credit circular
    ' copied from a purchase circular. The purchase screens' first deletion is the grid's own (a whole row selected).
    <Fact>
    Public Sub CircularCopiedAsNewWithGoodsDeletedKeepsItsSource()
        Ui.Run(Sub()
                   TestDb.LoggedIn()
                   ' Goods 1101 to 1103 and group 95 are deleted and inserted again, so the three
                   ' goods sit in group 95 whatever earlier tests left, including the ungrouped
                   ' 1101 the first test may add.
                   SQLLib.ExecuteX("Insert Into GoodCategory (CatCode, CatName) Select 11, N'محصولات' Where Not Exists (Select 1 From GoodCategory Where CatCode = 11)" &
                                   " Delete From Good Where GoodCode In (N'1101', N'1102', N'1103') Delete From GoodGroup Where GID = 95" &
                                   " Insert Into GoodGroup (GID, GCode, GName, Capacity) Values (95, N'95', N'تامين كننده آزمون', 1)" &
                                   " Insert Into Good (GoodCode, GoodName, CatCode, GID) Values (N'1101', N'محصول الف', 11, 95) Insert Into Good (GoodCode, GoodName, CatCode, GID) Values (N'1102', N'محصول ب', 11, 95)" &
                                   " Insert Into Good (GoodCode, GoodName, CatCode, GID) Values (N'1103', N'محصول ج', 11, 95)")
               End Sub)
        AssetJobsTests.Screen("خريد", "بخشنامه جايزه تعدادي خريد", Sub(F)
            Dim C = CType(F, Buy.frmBCircular)
            CopiedAsNew("BGoodAward", C.FlexDetail, C.FlexGood, C.ToolStripNew, C.ToolStripSimNew, C.ToolStripSave, C.mskTodate,
                        Sub(R)
                            ' In a one-line If, both statements after Else belong to it: row 1
                            ' takes a whole-row selection, any other row only a current cell in
                            ' column 2, before the same Delete key.
                            If R = 1 Then C.FlexDetail.Select(R, 0, R, C.FlexDetail.Cols - 1) Else C.FlexDetail.Row = R : C.FlexDetail.Col = 2
                            Members.Invoke(C.FlexDetail, "OnKeyDown", New KeyEventArgs(Keys.Delete))
                        End Sub)
            ' The source (purchase circular 1, as the fresh database numbers it) copied twice as a credit circular, its first good deleted from
            ' the second copy: the first credit circular, also number 1, keeps its three goods.
            C.TlbLoad.PerformClick()
            ' The number is typed and the box's LostFocus handler is raised directly, as a user
            ' leaving the box would, to load circular 1.
            C.txtAId.Text = "1"
            Members.Invoke(C.txtAId, "OnLostFocus", EventArgs.Empty)
            For Each K In {1, 2}
                C.ToolStripcredit.PerformClick()
                ' Single fails if the credit form did not open or an earlier one is still open,
                ' which is why each pass closes it in Finally.
                Dim W = Application.OpenForms.OfType(Of Buy.frmBCircularWithCredit).Single
                Try
                    If K = 2 Then
                        ' The first pass saves the copy unchanged; only the second removes row 1,
                        ' by whole-row selection as on the purchase screen.
                        W.FlexDetail.Select(1, 0, 1, W.FlexDetail.Cols - 1)
                        Members.Invoke(W.FlexDetail, "OnKeyDown", New KeyEventArgs(Keys.Delete))
                    End If
                    Assert.Equal({".اطلاعات ثبت گرديد"}, AssetJobsTests.Shown(Sub() W.ToolStripSave.PerformClick()))
                Finally
                    W.Close()
                End Try
            Next
            Assert.Equal("1101 | 1102 | 1103", BuyConfigJobsTests.Rows("Select GoodCode From BGoodCredit Where AId = 1 Order By GoodCode"))
            Assert.Equal("1102 | 1103", BuyConfigJobsTests.Rows("Select GoodCode From BGoodCredit Where AId = 2 Order By GoodCode"))
        End Sub)
        AssetJobsTests.Screen("خريد", "بخشنامه جايزه تعدادي فروش", Sub(F)
            Dim C = CType(F, Buy.frmCircular)
            ' The store is chosen before CopiedAsNew, which does not set it itself.
            C.Inv.SelectedIndex = 0
            CopiedAsNew("GoodAward", C.FlexDetail, C.FlexGood, C.ToolStripNew, C.ToolStripSimNew, C.ToolStripSave, C.mskTodate,
                        Sub(R)
                            C.FlexDetail.Select(R, 0, R, C.FlexDetail.Cols - 1)
                            Members.Invoke(C.FlexDetail, "OnKeyDown", New KeyEventArgs(Keys.Delete))
                        End Sub)
        End Sub)
    End Sub
    ''' <summary>
    ''' Builds a circular of goods 1101, 1102 and 1103 and saves it, and takes its number as Source.
    ''' Delete(1) runs before SimNew copies it as new and Delete(2) after. The copy is then saved
    ''' and expected at Source + 1 with 1103 alone, while Source still has all three. Table names
    ''' the detail table, with Table &amp; "H" as its header table, and Delete receives a detail row
    ''' number.
    ''' </summary>
    Private Shared Sub CopiedAsNew(ByVal Table As String, ByVal Detail As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic, ByVal Goods As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic,
                                   ByVal NewBtn As ToolStripButton, ByVal SimNew As ToolStripButton, ByVal Save As ToolStripButton, ByVal ToDate As Control, ByVal Delete As Action(Of Integer))
        NewBtn.PerformClick()
        For Each Code In {"1101", "1102", "1103"}
            ' Single finds the goods-grid row whose column 0 holds the code and throws if the code
            ' is absent or listed twice, so the caller must have set up exactly these goods.
            Goods.Row = Enumerable.Range(Goods.FixedRows, Goods.Rows - Goods.FixedRows).Single(Function(X) CStr(Goods(X, 0)) = Code)
            Members.Invoke(Goods, "OnKeyDown", New KeyEventArgs(Keys.Enter))
            ' Rows - 1 is the last detail row, the one Enter has just added.
            BuyConfigJobsTests.Typed(Detail, Detail.Rows - 1, 2, "10")
            BuyConfigJobsTests.Typed(Detail, Detail.Rows - 1, 3, "1")
        Next
        ToDate.Text = "1405/12/29"
        Assert.Equal({".اطلاعات ثبت گرديد"}, AssetJobsTests.Shown(Sub() Save.PerformClick()))
        ' Taken right after the save, the header table's highest number is the circular just
        ' saved.
        Dim Source = CInt(TestDb.Scalar("Select Max(AId) From " & Table & "H"))
        ' Column 1 of the detail rows lists the goods in the order they were added.
        Assert.Equal({"1101", "1102", "1103"}, Enumerable.Range(1, Detail.Rows - 1).Select(Function(R) Detail.get_TextMatrix(R, 1)).ToArray)
        Delete(1)
        SimNew.PerformClick()
        Delete(2)
        ToDate.Text = "1405/12/29"
        Assert.Equal({".اطلاعات ثبت گرديد"}, AssetJobsTests.Shown(Sub() Save.PerformClick()))
        Assert.Equal("1101 | 1102 | 1103", BuyConfigJobsTests.Rows("Select GoodCode From " & Table & " Where AId = " & Source & " Order By GoodCode"))
        Assert.Equal("1103", BuyConfigJobsTests.Rows("Select GoodCode From " & Table & " Where AId = " & (Source + 1) & " Order By GoodCode"))
    End Sub
    ' A user type added to system 1's list (its code then closed to typing), renamed, then deleted with the Delete key; a type code given twice is refused on leaving the row.
    <Fact>
    Public Sub UserTypeIsAddedRenamedAndDeleted()
        ' Type 91 is removed first, so a failed earlier run does not leave the new row refused or
        ' already present.
        Ui.Run(Sub()
                   TestDb.LoggedIn()
                   SQLLib.ExecuteX("Delete From Z_UserType Where UserTypeCode = 91")
               End Sub)
        ' Each row's columns come back joined by spaces, so one saved row reads like "1 91 نوع
        ' آزمون" and no row gives an empty string.
        Dim Kept = Function() BuyConfigJobsTests.Rows("Select SysCode, UserTypeCode, UserTypeDesc From Z_UserType Where UserTypeCode = 91")
        AssetJobsTests.Screen("پيكربندي", "انواع كاربران", Sub(F)
            Dim G = AssetJobsTests.Box(Of C1.Win.C1FlexGrid.Classic.C1FlexGridClassic)(F, "fgList")
            Assert.Equal("سيستم فروش", AssetJobsTests.Box(Of ComboBox)(F, "DataSysID").Text)
            ' The last row is the empty one left for a new entry.
            Dim R = G.Rows - 1
            BuyConfigJobsTests.Typed(G, R, 1, "91")
            BuyConfigJobsTests.Typed(G, R, 2, "نوع آزمون")
            Assert.Equal({"ثبت شد"}, AssetJobsTests.Shown(Sub() AssetJobsTests.Click(F, "CmdSave")))
            Assert.Equal("1 91 نوع آزمون", Kept())
            ' Once saved, the code cell refuses editing, so StartEditing returns False.
            Assert.False(G.StartEditing(R, 1))
            BuyConfigJobsTests.Typed(G, R, 2, "نوع آزمون دوم")
            Assert.Equal({"ثبت شد"}, AssetJobsTests.Shown(Sub() AssetJobsTests.Click(F, "CmdSave")))
            Assert.Equal("1 91 نوع آزمون دوم", Kept())
            G.Row = R
            Members.Invoke(G, "OnKeyDown", New KeyEventArgs(Keys.Delete))
            Assert.Equal({"ثبت شد"}, AssetJobsTests.Shown(Sub() AssetJobsTests.Click(F, "CmdSave")))
        End Sub)
        ' After the Delete key and a save, no row with code 91 is left.
        Assert.Equal("", Kept())
    End Sub
    ' Rights given to a user type on the rights screen are what the program reads for its users; a user with no type in the system is refused at login,
    ' and so is one of a type that has no branch.
    <Fact>
    Public Sub RightsGivenToAUserTypeAreReadAndALoginWithoutTheSystemIsRefused()
        ' Children are deleted before parents (access, user-in-system, type, user); the same batch
        ' runs before and after the test.
        Dim Clean = "Delete From Z_UserAccess Where UserTypeCode = 92 Delete From Z_Usersys Where UserCode = 93 Delete From Z_UserType Where UserTypeCode = 92 Delete From Z_Users Where UserCode = 93"
        Ui.Run(Sub()
                   TestDb.LoggedIn()
                   ' User 93 gets an empty password and type 92 in system 3, but no Z_Usersys row
                   ' yet, so the first login below is refused.
                   SQLLib.ExecuteX(Clean & " Insert Into Z_Users (UserCode, UserName, UserID, Password) Values (93, N'كاربر حقوق', N'test22', N'')" &
                                   " Insert Into Z_UserType (SysCode, UserTypeCode, UserTypeDesc) Values (3, 92, N'نوع حقوق')")
               End Sub)
        ' The operations the rights grid is expected to list, in order, read from the same
        ' database function before the screen opens.
        Dim Ops = SQLLib.SelectX("Select OpCode From dbo.Z_UserAcessTable(3, 92)").Rows.Cast(Of DataRow).Select(Function(R) CStr(R(0))).ToList
        AssetJobsTests.Screen("پيكربندي", "تعيين حقوق دسترسي ...", Sub(F)
            Dim Sys = AssetJobsTests.Box(Of ComboBox)(F, "dcmSystem"), Typ = AssetJobsTests.Box(Of ComboBox)(F, "dcmUserType")
            ' The combos are bound to DataTables, so the index is that of the matching data row;
            ' FindIndex gives -1 if the code is missing.
            Sys.SelectedIndex = CType(Sys.DataSource, DataTable).Rows.Cast(Of DataRow).ToList.FindIndex(Function(R) CInt(R("syscode")) = 3)
            Typ.SelectedIndex = CType(Typ.DataSource, DataTable).Rows.Cast(Of DataRow).ToList.FindIndex(Function(R) CInt(R("UserTypeCode")) = 92)
            Assert.Empty(AssetJobsTests.Shown(Sub() AssetJobsTests.Click(F, "cmdLoad")))
            Dim G = AssetJobsTests.Box(Of C1.Win.C1FlexGrid.Classic.C1FlexGridClassic)(F, "flxAccess")
            Assert.Equal(Ops, Enumerable.Range(1, G.Rows - 1).Select(Function(R) G.get_TextMatrix(R, 0)).ToList)
            ' Row 1 holds Ops(0); raising OnClick on both boxes gives it read and write, while
            ' Ops(1) is left without read.
            G.Row = 1
            For Each Chk In {"chkRead", "chkWrite"}
                Members.Invoke(AssetJobsTests.Box(Of CheckBox)(F, Chk), "OnClick", EventArgs.Empty)
            Next
            Assert.Equal({"تغييرات ثبت شد."}, AssetJobsTests.Shown(Sub() AssetJobsTests.Click(F, "cmdPost")))
        End Sub)
        Ui.Run(Sub()
                   InvAcc.DevTools.CloseConnection()
                   Pub1.SystemID = 3
                   Pub1.objConnect.SetUserId = "test22"
                   Pub1.objConnect.SetPass = ""
                   Dim Result As Short
                   ' The message text is compared exactly, double spaces included; any Result
                   ' other than 1 means the login was refused.
                   Assert.Equal({"كاربر حقوق  به  اين سيستم دسترسي ندارد"}, Dialogs.Answering(Sub() Result = InvAcc.DevTools.MakeConnection()))
                   Assert.NotEqual(1S, Result)
                   ' With the user now in system 3 under type 92, the login gets past the system
                   ' check and is refused for having no warehouse or branch.
                   SQLLib.ExecuteX("Insert Into Z_Usersys (SysCode, UserTypeCode, UserCode) Values (3, 92, 93)")
                   InvAcc.DevTools.CloseConnection()
                   Assert.Equal({"كاربر حقوق  به هیچ انبار یا شعبه ای در این سیستم دسترسی ندارد"}, Dialogs.Answering(Sub() Result = InvAcc.DevTools.MakeConnection()))
                   Assert.NotEqual(1S, Result)
                   InvAcc.DevTools.CloseConnection()
                   ' The rights are read as the test login, which needs at least two operations in
                   ' Ops.
                   TestDb.LoggedIn()
                   Assert.True(UserAccess.AccessRight(93, 3, CInt(Ops(0))).IsWrite)
                   Assert.False(UserAccess.AccessRight(93, 3, CInt(Ops(1))).IsRead)
                   Assert.True(Tools.MenuAccess(93, 3, CInt(Ops(0))))
                   ' Clean runs last on the UI thread, after the test login is back.
                   SQLLib.ExecuteX(Clean)
               End Sub)
    End Sub
End Class
