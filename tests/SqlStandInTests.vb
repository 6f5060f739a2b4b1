Imports System.Data.SqlClient
Imports JMPUB
Imports Xunit

' The SQL Server stand-in through Mono's SqlClient and JMPUB's SQLLib.
Public Class SqlStandInTests
    Private Shared Function Open() As SqlConnection
        Dim Cn As New SqlConnection(TestDb.ConnectionString)
        Cn.Open()
        Return Cn
    End Function

    <Fact>
    Public Sub ParametersJoinsAndProceduresWithOutputReachTheDatabase()
        Using Cn = Open()
            Call New SqlCommand("CREATE TABLE T_Unit (UnitId int IDENTITY(1,1) PRIMARY KEY, UnitName nvarchar(20), InvCode int)", Cn).ExecuteNonQuery()
            Dim Ins As New SqlCommand("INSERT INTO T_Unit (UnitName, InvCode) VALUES (@Name, @Inv); SELECT SCOPE_IDENTITY()", Cn)
            Ins.Parameters.AddWithValue("@Name", "کارتن")
            Ins.Parameters.AddWithValue("@Inv", 1)
            Assert.Equal(1, CInt(Ins.ExecuteScalar()))
            Dim Dt As New DataTable
            Call New SqlDataAdapter("SELECT TOP 1 U.UnitName + N' - ' + I.InvName AS Label FROM T_Unit U INNER JOIN Inventory I ON I.InvCode = U.InvCode", Cn).Fill(Dt)
            Assert.Equal("کارتن - انبار مركزي", Dt.Rows(0)("Label"))

            Call New SqlCommand("CREATE PROCEDURE T_UnitCount @Inv int, @Cnt int OUTPUT AS BEGIN SELECT @Cnt = COUNT(*) FROM T_Unit WHERE InvCode = @Inv; SELECT UnitName FROM T_Unit WHERE InvCode = @Inv; RETURN 7 END", Cn).ExecuteNonQuery()
            Dim P As New SqlCommand("T_UnitCount", Cn) With {.CommandType = CommandType.StoredProcedure}
            P.Parameters.AddWithValue("@Inv", 1)
            P.Parameters.Add("@Cnt", SqlDbType.Int).Direction = ParameterDirection.Output
            P.Parameters.Add("@R", SqlDbType.Int).Direction = ParameterDirection.ReturnValue
            Dim Rows As New DataTable
            Rows.Load(P.ExecuteReader())
            Assert.Equal(1, Rows.Rows.Count)
            Assert.Equal(1, CInt(P.Parameters("@Cnt").Value))
            Assert.Equal(7, CInt(P.Parameters("@R").Value))
        End Using
    End Sub

    <Fact>
    Public Sub RolledBackTransactionLeavesNoRow()
        Using Cn = Open()
            Call New SqlCommand("CREATE TABLE T_Roll (Id int)", Cn).ExecuteNonQuery()
            Dim Tr = Cn.BeginTransaction()
            Call New SqlCommand("INSERT INTO T_Roll VALUES (1)", Cn, Tr).ExecuteNonQuery()
            Tr.Rollback()
            Assert.Equal(0, CInt(New SqlCommand("SELECT COUNT(*) FROM T_Roll", Cn).ExecuteScalar()))
        End Using
    End Sub

    <Fact>
    Public Sub TSqlDialectIsTranslated()
        Using Cn = Open()
            Dim Dt As New DataTable
            Call New SqlDataAdapter("SELECT TOP 1 ISNULL(NULL, 5) AS A, LEN(N'abc ') AS B, CHARINDEX('c', 'abc') AS C, " &
                                    "CONVERT(varchar(10), DATEADD(day, 1, '2024-03-19'), 111) AS D, 'x' + CAST(12 AS varchar(5)) AS E, " &
                                    "DATEDIFF(day, '2024-03-01', '2024-03-20') AS F FROM Z_Systems WITH (NOLOCK) WHERE SysCode = 3", Cn).Fill(Dt)
            Dim R = Dt.Rows(0)
            Assert.Equal({"5", "3", "3", "2024/03/20", "x12", "19"}, {R("A"), R("B"), R("C"), R("D"), R("E"), R("F")}.Select(Function(V) CStr(V)).ToArray())
        End Using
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
