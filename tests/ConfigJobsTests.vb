Imports JMPUB
Imports Xunit

' 014_Config ("پيكربندي"): systems and their operations, notices, constants, payroll setup, code changes, type groups, backup, partition, access lists.
Public Class ConfigJobsTests
    Private Shared Function Grid(ByVal F As Control, ByVal Name As String) As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
        Return AssetJobsTests.Box(Of C1.Win.C1FlexGrid.Classic.C1FlexGridClassic)(F, Name)
    End Function

    Private Shared Function Column(ByVal G As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic, ByVal Col As Integer) As String
        Return String.Join(" ", Enumerable.Range(G.FixedRows, G.Rows - G.FixedRows).Select(Function(R) G.get_TextMatrix(R, Col)))
    End Function

    ' The systems' list shows each system with its name, and the navigator moves along it; the operations' list shows each system's operations.
    <Fact>
    Public Sub SystemsAndTheirOperationsAreListed()
        AssetJobsTests.Screen("پيكربندي", "معرفي  سيستم ها", Sub(F)
            Dim G = Grid(F, "DataGrid1")
            Assert.Equal(BuyConfigJobsTests.Rows("Select SysCode From Z_Systems Order By SysCode").Replace(" | ", " "), Column(G, 0))
            Assert.Equal("سيستم فروش", G.get_TextMatrix(1, 1))
            AssetJobsTests.Box(Of ToolStrip)(F, "Adodc1").Items("BindingNavigatorMoveNextItem").PerformClick()
            Assert.Equal(2, G.Row)
        End Sub)
        AssetJobsTests.Screen("پيكربندي", "معرفي عمليات سيستم ها", Sub(F)
            Dim G = Grid(F, "DataGrid1")
            Assert.Equal(BuyConfigJobsTests.Rows("Select Count(*) From Z_OpSys"), CStr(G.Rows - 1))
            Assert.Equal(BuyConfigJobsTests.Rows("Select Min(SysCode) From Z_OpSys"), G.get_TextMatrix(1, 0))
        End Sub)
    End Sub
    ' Two notices of the sales system typed in and saved, one then edited and the other deleted; the list read back by date range.
    <Fact>
    Public Sub NoticesOfASystemAreAddedEditedAndDeleted()
        Ui.Run(Sub()
                   TestDb.LoggedIn()
                   SQLLib.ExecuteX("Delete From Z_Notify")
               End Sub)
        Dim Kept = Function() BuyConfigJobsTests.Rows("Select SysCode, Description, TimeShow, dbo.NtoD(FDate), dbo.NtoD(TDate) From Z_Notify Order By NId")
        AssetJobsTests.Screen("پيكربندي", "کنترل پیغامها", Sub(F)
            Dim G = Grid(F, "flxNotify")
            Assert.Equal("سيستم فروش", AssetJobsTests.Box(Of ComboBox)(F, "cmbSys").Text)
            AssetJobsTests.Click(F, "CmdRet")
            For Each K In {1, 2}
                AssetJobsTests.Click(F, "CmdNew")
                Dim R = G.Rows - 1
                BuyConfigJobsTests.Typed(G, R, 0, "1405/0" & K & "/01")
                BuyConfigJobsTests.Typed(G, R, 1, "1405/0" & K & "/20")
                BuyConfigJobsTests.Typed(G, R, 2, CStr(K * 10))
                BuyConfigJobsTests.Typed(G, R, 3, "پيغام " & K)
            Next
            Assert.Equal({".اطلاعات ثبت گرديد"}, AssetJobsTests.Shown(Sub() AssetJobsTests.Click(F, "CmdSave")))
            Assert.Equal("1 پيغام 1 10 1405/01/01 1405/01/20 | 1 پيغام 2 20 1405/02/01 1405/02/20", Kept())
            AssetJobsTests.Box(Of Control)(F, "TxtFdate").Text = "1405/02/01"
            AssetJobsTests.Box(Of Control)(F, "TxtTdate").Text = "1405/02/30"
            AssetJobsTests.Click(F, "CmdRet")
            Assert.Equal("پيغام 2", Column(G, 3))
            BuyConfigJobsTests.Typed(G, 1, 3, "پيغام دوم")
            Assert.Equal({".اطلاعات ثبت گرديد"}, AssetJobsTests.Shown(Sub() AssetJobsTests.Click(F, "CmdSave")))
            AssetJobsTests.Box(Of Control)(F, "TxtFdate").Text = "1405/01/01"
            AssetJobsTests.Click(F, "CmdRet")
            Assert.Equal("پيغام 1 پيغام دوم", Column(G, 3))
            G.Row = 1
            AssetJobsTests.Click(F, "CmdDel")
            Assert.Equal({".اطلاعات ثبت گرديد"}, AssetJobsTests.Shown(Sub() AssetJobsTests.Click(F, "CmdSave")))
        End Sub)
        Assert.Equal("1 پيغام دوم 20 1405/02/01 1405/02/20", Kept())
    End Sub

    ' The system constants typed on their screen are saved and shown again; a constant that is not a number saves nothing.
    <Fact>
    Public Sub SystemConstantsAreSavedAndANonNumberIsRefused()
        Ui.Run(AddressOf TestDb.LoggedIn)
        Dim Kept = Function() BuyConfigJobsTests.Rows("Select TaxAst, MaxSaleAward, ShareDays, BarghashtPer, MyDocChap From Z_Config")
        Dim Before = Kept()
        AssetJobsTests.Screen("پيكربندي", "اطلاعات ثابت سیستمی", Sub(F)
            AssetJobsTests.Box(Of Control)(F, "txtTaxAst").Text = "9"
            AssetJobsTests.Box(Of Control)(F, "txtShareDays").Text = "x"
            Assert.Equal({"ثبت نشد"}, AssetJobsTests.Shown(Sub() AssetJobsTests.Click(F, "cmdUpdate")))
            Assert.Equal(Before, Kept())
            AssetJobsTests.Box(Of Control)(F, "txtShareDays").Text = "45"
            AssetJobsTests.Box(Of Control)(F, "txtMaxSaleAward").Text = "1500"
            AssetJobsTests.Box(Of Control)(F, "txtBarghashtPer").Text = "3"
            AssetJobsTests.Box(Of Control)(F, "txtMyDocChap").Text = "سند شركت"
            Assert.Equal({"ثبت شد"}, AssetJobsTests.Shown(Sub() AssetJobsTests.Click(F, "cmdUpdate")))
        End Sub)
        Assert.Equal("9 1500 45 3 سند شركت", Kept())
        AssetJobsTests.Screen("پيكربندي", "اطلاعات ثابت سیستمی", Sub(F) Assert.Equal("45", AssetJobsTests.Box(Of Control)(F, "txtShareDays").Text))
    End Sub
End Class
