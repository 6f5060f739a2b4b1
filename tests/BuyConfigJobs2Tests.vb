Imports JMPUB
Imports Xunit

' 008_Buy ("خريد") and 014_Config ("پيكربندي"), further jobs.
Public Class BuyConfigJobs2Tests
    ' Two new sales circulars saved are each shown under their own number; the second saved again is updated and no other circular is added.
    <Fact>
    Public Sub SalesCircularSavedIsShownAndSavedAgainUnderItsNumber()
        Ui.Run(Sub()
                   TestDb.LoggedIn()
                   SQLLib.ExecuteX("Insert Into GoodCategory (CatCode, CatName) Select 11, N'محصولات' Where Not Exists (Select 1 From GoodCategory Where CatCode = 11)" &
                                   " Insert Into Good (GoodCode, GoodName, CatCode) Select N'1101', N'محصول الف', 11 Where Not Exists (Select 1 From Good Where GoodCode = N'1101')")
               End Sub)
        Dim Id = CInt(TestDb.Scalar("Select IsNull(Max(AId), 0) From GoodAwardH"))
        AssetJobsTests.Screen("خريد", "بخشنامه جايزه تعدادي فروش", Sub(F)
            Dim C = CType(F, Buy.frmCircular)
            For Each K In {1, 2}
                C.ToolStripNew.PerformClick()
                C.Inv.SelectedIndex = 0
                C.FlexGood.Row = C.FlexGood.FixedRows
                Members.Invoke(C.FlexGood, "OnKeyDown", New KeyEventArgs(Keys.Enter))
                BuyConfigJobsTests.Typed(C.FlexDetail, 1, 2, "10")
                BuyConfigJobsTests.Typed(C.FlexDetail, 1, 3, "1")
                C.mskTodate.Text = "1405/12/29"
                Assert.Equal({".اطلاعات ثبت گرديد"}, AssetJobsTests.Shown(Sub() C.ToolStripSave.PerformClick()))
                Id += 1
                Assert.Equal(CStr(Id), C.txtAId.Text)
            Next
            C.txtAref.Text = "55"
            Assert.Equal({".اطلاعات ثبت گرديد"}, AssetJobsTests.Shown(Sub() C.ToolStripSave.PerformClick()))
        End Sub)
        Assert.Equal(Id, CInt(TestDb.Scalar("Select Max(AId) From GoodAwardH")))
        Assert.Equal(55, CInt(TestDb.Scalar("Select Aref From GoodAwardH Where AId = " & Id)))
        ' The two circulars would otherwise be in force for the sales tests that run later.
        Ui.Run(Sub() SQLLib.ExecuteX("Delete From GoodAward Where AId >= " & (Id - 1) & " Delete From GoodAwardH Where AId >= " & (Id - 1)))
    End Sub
    ' A user type added to system 1's list (its code then closed to typing), renamed, then deleted with the Delete key; a type code given twice is refused on leaving the row.
    <Fact>
    Public Sub UserTypeIsAddedRenamedAndDeleted()
        Ui.Run(Sub()
                   TestDb.LoggedIn()
                   SQLLib.ExecuteX("Delete From Z_UserType Where UserTypeCode = 91")
               End Sub)
        Dim Kept = Function() BuyConfigJobsTests.Rows("Select SysCode, UserTypeCode, UserTypeDesc From Z_UserType Where UserTypeCode = 91")
        AssetJobsTests.Screen("پيكربندي", "انواع كاربران", Sub(F)
            Dim G = AssetJobsTests.Box(Of C1.Win.C1FlexGrid.Classic.C1FlexGridClassic)(F, "fgList")
            Assert.Equal("سيستم فروش", AssetJobsTests.Box(Of ComboBox)(F, "DataSysID").Text)
            Dim R = G.Rows - 1
            BuyConfigJobsTests.Typed(G, R, 1, "91")
            BuyConfigJobsTests.Typed(G, R, 2, "نوع آزمون")
            Assert.Equal({"ثبت شد"}, AssetJobsTests.Shown(Sub() AssetJobsTests.Click(F, "CmdSave")))
            Assert.Equal("1 91 نوع آزمون", Kept())
            Assert.False(G.StartEditing(R, 1))
            BuyConfigJobsTests.Typed(G, R, 2, "نوع آزمون دوم")
            Assert.Equal({"ثبت شد"}, AssetJobsTests.Shown(Sub() AssetJobsTests.Click(F, "CmdSave")))
            Assert.Equal("1 91 نوع آزمون دوم", Kept())
            G.Row = R
            Members.Invoke(G, "OnKeyDown", New KeyEventArgs(Keys.Delete))
            Assert.Equal({"ثبت شد"}, AssetJobsTests.Shown(Sub() AssetJobsTests.Click(F, "CmdSave")))
        End Sub)
        Assert.Equal("", Kept())
    End Sub
    ' Rights given to a user type on the rights screen are what the program reads for its users; a user with no type in the system is refused at login,
    ' and so is one of a type that has no branch.
    <Fact>
    Public Sub RightsGivenToAUserTypeAreReadAndALoginWithoutTheSystemIsRefused()
        Dim Clean = "Delete From Z_UserAccess Where UserTypeCode = 92 Delete From Z_Usersys Where UserCode = 93 Delete From Z_UserType Where UserTypeCode = 92 Delete From Z_Users Where UserCode = 93"
        Ui.Run(Sub()
                   TestDb.LoggedIn()
                   SQLLib.ExecuteX(Clean & " Insert Into Z_Users (UserCode, UserName, UserID, Password) Values (93, N'كاربر حقوق', N'test22', N'')" &
                                   " Insert Into Z_UserType (SysCode, UserTypeCode, UserTypeDesc) Values (3, 92, N'نوع حقوق')")
               End Sub)
        Dim Ops = SQLLib.SelectX("Select OpCode From dbo.Z_UserAcessTable(3, 92)").Rows.Cast(Of DataRow).Select(Function(R) CStr(R(0))).ToList
        AssetJobsTests.Screen("پيكربندي", "تعيين حقوق دسترسي ...", Sub(F)
            Dim Sys = AssetJobsTests.Box(Of ComboBox)(F, "dcmSystem"), Typ = AssetJobsTests.Box(Of ComboBox)(F, "dcmUserType")
            Sys.SelectedIndex = CType(Sys.DataSource, DataTable).Rows.Cast(Of DataRow).ToList.FindIndex(Function(R) CInt(R("syscode")) = 3)
            Typ.SelectedIndex = CType(Typ.DataSource, DataTable).Rows.Cast(Of DataRow).ToList.FindIndex(Function(R) CInt(R("UserTypeCode")) = 92)
            Assert.Empty(AssetJobsTests.Shown(Sub() AssetJobsTests.Click(F, "cmdLoad")))
            Dim G = AssetJobsTests.Box(Of C1.Win.C1FlexGrid.Classic.C1FlexGridClassic)(F, "flxAccess")
            Assert.Equal(Ops, Enumerable.Range(1, G.Rows - 1).Select(Function(R) G.get_TextMatrix(R, 0)).ToList)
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
                   Assert.Equal({"كاربر حقوق  به  اين سيستم دسترسي ندارد"}, Dialogs.Answering(Sub() Result = InvAcc.DevTools.MakeConnection()))
                   Assert.NotEqual(1S, Result)
                   SQLLib.ExecuteX("Insert Into Z_Usersys (SysCode, UserTypeCode, UserCode) Values (3, 92, 93)")
                   InvAcc.DevTools.CloseConnection()
                   Assert.Equal({"كاربر حقوق  به هیچ انبار یا شعبه ای در این سیستم دسترسی ندارد"}, Dialogs.Answering(Sub() Result = InvAcc.DevTools.MakeConnection()))
                   Assert.NotEqual(1S, Result)
                   InvAcc.DevTools.CloseConnection()
                   TestDb.LoggedIn()
                   Assert.True(UserAccess.AccessRight(93, 3, CInt(Ops(0))).IsWrite)
                   Assert.False(UserAccess.AccessRight(93, 3, CInt(Ops(1))).IsRead)
                   Assert.True(Tools.MenuAccess(93, 3, CInt(Ops(0))))
                   SQLLib.ExecuteX(Clean)
               End Sub)
    End Sub
End Class
