Imports JMPUB
Imports Xunit

' 002_Asset ("اموال"), further jobs: currencies and their rates, a permit type copied to another database, the activation screen.
Public Class AssetJobs3Tests
    Public Sub New()
        Ui.Run(Sub() TestDb.LoggedIn())
    End Sub

    Private Shared Function Rows(ByVal Sql As String) As String
        Return BuyConfigJobsTests.Rows(Sql)
    End Function

    ' Two currencies entered on the rates screen (the first row stands as the base until another is ticked); a row without a rate is not saved; a letter typed into a rate cell is refused.
    ' The second ticked with the space key as the base (its rate to the base becomes 1, the first is unticked and given its rate to the new base).
    ' Then the older currency screen renames one and deletes the other.
    <Fact>
    Public Sub CurrenciesAreEnteredWithTheirBaseThenRenamedAndDeleted()
        Ui.Run(Sub() SQLLib.ExecuteX("Delete From A_Arz"))
        AssetJobsTests.Screen("اموال", "معرفي نرخ ارز", Sub(F)
            Dim G = AssetJobsTests.Box(Of C1.Win.C1FlexGrid.Classic.C1FlexGridClassic)(F, "fglist")
            G.Select(1, 3)
            Members.Invoke(G, "OnKeyPress", New KeyPressEventArgs("a"c))
            Assert.Null(G.Editor)
            For Each Cell In {"1 1 840", "1 2 دلار", "1 4 USD", "2 1 978", "2 2 يورو", "2 4 EUR", "2 5 1.08"}
                Dim P = Cell.Split(" "c)
                BuyConfigJobsTests.Typed(G, CInt(P(0)), CInt(P(1)), P(2))
            Next
            Assert.Empty(AssetJobsTests.Shown(Sub() AssetJobsTests.Click(F, "cmdSave")))
            Assert.Equal("", Rows("Select ACode From A_Arz"))
            BuyConfigJobsTests.Typed(G, 2, 3, "520000")
            BuyConfigJobsTests.Typed(G, 1, 3, "480000")
            G.Select(2, 0)
            Members.Invoke(G, "OnKeyDown", New KeyEventArgs(Keys.Space))
            Assert.Equal("False True 1", G.get_TextMatrix(1, 0) & " " & G.get_TextMatrix(2, 0) & " " & G.get_TextMatrix(2, 5))
            BuyConfigJobsTests.Typed(G, 1, 5, "0.92")
            Assert.Equal({"ثبت شد"}, AssetJobsTests.Shown(Sub() AssetJobsTests.Click(F, "cmdSave")))
            Assert.Equal({"False 840 دلار", "True 978 يورو"}, Enumerable.Range(1, 2).Select(Function(R) G.get_TextMatrix(R, 0) & " " & G.get_TextMatrix(R, 1) & " " & G.get_TextMatrix(R, 2)).ToArray)
        End Sub)
        Assert.Equal("840 دلار 480000 USD False 0.92 | 978 يورو 520000 EUR True 1", Rows("Select ACode, AName, APrice, LatinAName, BaseFlag, BaseRate From A_Arz Order By ACode"))
        AssetJobsTests.Screen("اموال", "تعريف ارز", Sub(F)
            Dim G = AssetJobsTests.Box(Of C1.Win.C1FlexGrid.Classic.C1FlexGridClassic)(F, "grdDataGrid")
            Assert.Equal(3, G.Rows)
            G.Row = 1
            G.set_TextMatrix(1, 1, "دلار آمريكا")
            G.set_TextMatrix(1, 2, "490000")
            Assert.Empty(AssetJobsTests.Shown(Sub() AssetJobsTests.Click(F, "cmdUpdate")))
            G.Row = 2
            Assert.Empty(AssetJobsTests.Shown(Sub() AssetJobsTests.Click(F, "cmdDelete")))
        End Sub)
        Assert.Equal("840 دلار آمريكا 490000", Rows("Select ACode, AName, APrice From A_Arz Order By ACode"))
    End Sub

    ' A permit type copied to another database of the suite; without a type chosen nothing is copied.
    <Fact>
    Public Sub PermitTypeIsCopiedToAnotherDatabase()
        Ui.Run(Sub() SQLLib.ExecuteX("Delete From BaseType Where TypeNo = 9501 Insert Into BaseType (TypeNo, TypeDsc, NoDsc) Values (9501, N'مجوز خروج آزمون', N'شماره')"))
        AssetJobsTests.Screen("اموال", "انتقال مجوز", Sub(F)
            Dim Kind = AssetJobsTests.Box(Of ComboBox)(F, "DataCombo1")
            AssetJobsTests.Box(Of Control)(F, "TransferTo").Text = "misdb_copy"
            Assert.Equal({"نوع مجوز را انتخاب كنيد."}, AssetJobsTests.Shown(Sub() AssetJobsTests.Click(F, "Transfer")))
            Kind.SelectedValue = CShort(9501)
            Assert.Equal("مجوز خروج آزمون", Kind.Text)
            Assert.Equal({"پايان انتقال موفقيت آميز"}, AssetJobsTests.Shown(Sub() AssetJobsTests.Click(F, "Transfer")))
        End Sub)
        Assert.Equal("9501 مجوز خروج آزمون شماره", Rows("Select TypeNo, TypeDsc, NoDsc From misdb_copy.dbo.BaseType Where TypeNo = 9501"))
    End Sub

    ' The activation screen opens from the ribbon with its date, id and status (shown, not to be edited) and its two buttons; it has no code, so saving writes nothing.
    <Fact>
    Public Sub ActivationScreenShowsItsControls()
        AssetJobsTests.Screen("اموال", "AKTIVASI SISTEM", Sub(F)
            Assert.True(F.Visible)
            For Each N In {"dtttl", "Txtid", "Cmbstts"}
                Assert.True(AssetJobsTests.Box(Of Control)(F, N).Visible)
                Assert.False(AssetJobsTests.Box(Of Control)(F, N).Enabled)
            Next
            Assert.Equal("Simpan Batal", AssetJobsTests.Box(Of Control)(F, "Cmdsave").Text & " " & AssetJobsTests.Box(Of Control)(F, "Cmdcanel").Text)
            Assert.Empty(AssetJobsTests.Shown(Sub() AssetJobsTests.Click(F, "Cmdsave")))
        End Sub)
    End Sub
    ' A SQL login made on the visitor login screen (opened with the program's own SQL login): a confirmation that differs is refused;
    ' the login made then connects with its password and is refused with another.
    <Fact>
    Public Sub SqlLoginIsCreatedAndConnectsWithItsPassword()
        Dim Boxes As List(Of String) = Nothing
        Ui.Run(Sub()
                   Dim M As New InvAcc.frmMain
                   Try
                       Dialogs.Answering(Sub() M.Show())
                       Dim Btn = M.C1Ribbon1.Tabs.Cast(Of C1.Win.C1Ribbon.RibbonTab).Single(Function(T) T.Text = "اموال").Groups(0).Items.
                                 Cast(Of C1.Win.C1Ribbon.RibbonItem).Single(Function(I) I.Text = "تعریف کاربری ویزیتور")
                       Boxes = AssetJobsTests.Shown(Sub() Btn.PerformClick(), Sub(D)
                           AssetJobsTests.Box(Of Control)(D, "txtUserId").Text = "visitor21"
                           AssetJobsTests.Box(Of Control)(D, "PassWrd").Text = "Vis21pw"
                           AssetJobsTests.Box(Of Control)(D, "ConPassWrd").Text = "Vis21"
                           AssetJobsTests.Click(D, "cmdOk")
                           AssetJobsTests.Box(Of Control)(D, "ConPassWrd").Text = "Vis21pw"
                           AssetJobsTests.Click(D, "cmdOk")
                           D.Close()
                       End Sub)
                   Finally
                       M.Close()
                   End Try
               End Sub)
        Assert.Equal({"رمزینه با تایید رمزینه یکی نیست  اصلاح و دوباره سعی کنید", " کاربری ایجاد گردیداز برنامه خارج وبا کاربری جدید وارد شوید"}, Boxes)
        Dim Server = "Data Source=127.0.0.1," & Environment.GetEnvironmentVariable("SQLSTANDIN_PORT") & ";Initial Catalog=misdb;User ID=visitor21;Pooling=false;Password="
        Using Cn As New SqlClient.SqlConnection(Server & "Vis21pw")
            Cn.Open()
        End Using
        Assert.Throws(Of SqlClient.SqlException)(Sub()
                                                     Using Cn As New SqlClient.SqlConnection(Server & "Vis21")
                                                         Cn.Open()
                                                     End Using
                                                 End Sub)
    End Sub
End Class
