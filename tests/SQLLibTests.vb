Imports JMPUB
Imports Xunit

' JMPUB's SQLLib as the screens use it against the database.
Public Class SQLLibTests
    ' Screens begin a transaction on MyCn themselves and then call ExecuteX/SelectX with none: the commands join it.
    <Fact>
    Public Sub CommandsJoinTheTransactionTheCallerBeganOnMyCn()
        TestDb.UseTestDb()
        SQLLib.ExecuteX("Create Table T_Tr (Id int)")
        Dim Tr = Pub1.MyCn.BeginTransaction()
        Assert.Equal(1, SQLLib.ExecuteX("Insert Into T_Tr Values (1)", False, 200, False, False, 1))
        Assert.Equal(1, SQLLib.SelectX("Select * From T_Tr", Nothing, "", True, 1).Rows.Count)
        Tr.Rollback()
        Assert.Equal(0, SQLLib.SelectX("Select * From T_Tr", Nothing, "", True, 1).Rows.Count)
    End Sub

    <Fact>
    Public Sub FailingStatementArrivesAsSqlErrorOnTheStack()
        TestDb.UseTestDb()
        SQLLib.ClearErrors()
        Dim Dt = SQLLib.SelectX("Select * From NoSuchTable", Nothing, "", True, 1)
        Assert.Equal(0, Dt.Rows.Count)
        Assert.Equal(-208, SQLLib.SqlError)
        Assert.Contains("NoSuchTable", Pub1.ErrorList(SQLLib.PopErr()).ERmsg)
        Assert.Equal(-208, SQLLib.ExecuteX("Update NoSuchTable Set A = 1", False, 200, False, False, 1))
    End Sub
End Class
