Imports JMPUB
Imports Xunit

' 008_Buy's ("خريد") and 014_Config's ("پيكربندي") ribbon screens: base lists, circulars with their goods, three-way prices drafted and approved; users, rights and settings.
Public Class BuyConfigJobsTests
    Private Shared Function Box(Of T As Control)(ByVal F As Control, ByVal Name As String) As T
        Return AssetJobsTests.Box(Of T)(F, Name)
    End Function

    Private Shared Function Opened(ByVal FullName As String) As Form
        Return Application.OpenForms.Cast(Of Form).Single(Function(X) X.GetType.FullName = FullName)
    End Function

    Private Shared Function Rows(ByVal Sql As String) As String
        Return String.Join(" | ", SQLLib.SelectX(Sql).Rows.Cast(Of DataRow).Select(Function(R) String.Join(" ", R.ItemArray.Select(Function(V) Convert.ToString(V)))))
    End Function

    ' A country added to its list (an empty description refused), renamed and deleted; the same code in the currencies' list stays.
    <Fact>
    Public Sub BaseListEntryIsAddedRenamedAndDeletedInItsOwnList()
        Ui.Run(Sub()
                   TestDb.LoggedIn()
                   SQLLib.ExecuteX("Delete From G_Base Where BaseCode = 77 Insert Into G_Base (BaseType, BaseCode, BaseDesc) Values (1, 77, N'دينار')")
               End Sub)
        AssetJobsTests.Screen("خريد", "كشورها", Sub(F)
            Dim Info As Form = Nothing
            Dim Opens = Sub(Btn As String)
                            AssetJobsTests.Click(F, Btn)
                            Info = Opened("Buy.frmBaseInfo")
                        End Sub
            Opens("cmdIns")
            Box(Of Control)(Info, "BaseCode").Text = "77"
            Members.Invoke(Box(Of Control)(Info, "BaseCode"), "OnKeyDown", New KeyEventArgs(Keys.Enter))
            Assert.Equal({"ﺷﺮح وارد ﻧﺸﺪه"}, AssetJobsTests.Shown(Sub() AssetJobsTests.Click(Info, "cmdOk")))
            Box(Of Control)(Info, "BaseDesc").Text = "عراق"
            Assert.Empty(AssetJobsTests.Shown(Sub() AssetJobsTests.Click(Info, "cmdOk")))
            Assert.Equal("3 77 عراق", Rows("Select BaseType, BaseCode, BaseDesc From G_Base Where BaseType = 3"))
            Opens("cmdMod")
            Box(Of Control)(Info, "BaseDesc").Text = "عراق جديد"
            Assert.Empty(AssetJobsTests.Shown(Sub() AssetJobsTests.Click(Info, "cmdOk")))
            Assert.Equal("1 77 دينار | 3 77 عراق جديد", Rows("Select BaseType, BaseCode, BaseDesc From G_Base Where BaseCode = 77 Order By BaseType"))
            Assert.Equal({"آيا مي خواهيد حذف شود؟"}, AssetJobsTests.Shown(Sub() AssetJobsTests.Click(F, "cmdDel")))
        End Sub)
        Assert.Equal("1 77 دينار", Rows("Select BaseType, BaseCode, BaseDesc From G_Base Where BaseCode = 77"))
    End Sub
End Class
