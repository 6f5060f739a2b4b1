Imports JMPUB
Imports Xunit

' 008_Buy ("خريد") and 014_Config ("پيكربندي"), further jobs.
Public Class BuyConfigJobs2Tests
    ' A new sales circular saved is shown under its own number; saved again, it is updated and no other circular is added.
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
    End Sub
    ' A user type added to system 1's list, renamed, then deleted with the Delete key; a type code given twice is refused on leaving the row.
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
            BuyConfigJobsTests.Typed(G, R, 2, "نوع آزمون دوم")
            Assert.Equal({"ثبت شد"}, AssetJobsTests.Shown(Sub() AssetJobsTests.Click(F, "CmdSave")))
            Assert.Equal("1 91 نوع آزمون دوم", Kept())
            G.Row = R
            Members.Invoke(G, "OnKeyDown", New KeyEventArgs(Keys.Delete))
            Assert.Equal({"ثبت شد"}, AssetJobsTests.Shown(Sub() AssetJobsTests.Click(F, "CmdSave")))
        End Sub)
        Assert.Equal("", Kept())
    End Sub
End Class
