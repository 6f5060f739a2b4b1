Imports System.Data.SqlClient
Imports JMPUB

' The test database: the SQL stand-in that .ci/test starts on a fresh copy of Database/ (port SQLSTANDIN_PORT).
Friend Module TestDb
    Friend ReadOnly Property ConnectionString As String
        Get
            Return "Data Source=127.0.0.1," & Environment.GetEnvironmentVariable("SQLSTANDIN_PORT") &
                   ";Initial Catalog=misdb;User ID=jmreports;Password=" & Pub1.SisRepPassword & ";MultipleActiveResultSets=true"
        End Get
    End Property

    ' Points JMPUB's MyCn at the test database, as DevTools.SqlConnection does after the login.
    Friend Sub UseTestDb()
        If Pub1.MyCn.State = ConnectionState.Open AndAlso Pub1.MyCn.ConnectionString <> "" Then Exit Sub
        Pub1.MyCn = New SqlConnection(ConnectionString)
        Pub1.MyCn.Open()
    End Sub

    ' The seeded admin logged in as the start does it (TotalSystem Main) before it opens frmMain.
    Friend Sub LoggedIn()
        If Pub1.MyUserCode = 1 AndAlso Pub1.MyCn.State = ConnectionState.Open AndAlso Pub1.objYear.Financyear <> "" Then Exit Sub
        InvAcc.DevTools.CloseConnection()
        Pub1.SystemID = 3
        Pub1.objConnect.SetUserId = "admin"
        Pub1.objConnect.SetPass = "admin"
        Dim R As Short
        Dim Boxes = Dialogs.Answering(Sub() R = InvAcc.DevTools.MakeConnection())
        If R <> 1 Then Throw New Exception("login failed: " & String.Join(" ", Boxes))
        Pub1.rsConfig = New DataView(SQLLib.SelectX("Select * From Z_Config"))
        Pub1.objYear.FinancYearLoad("")
        Pub1.curDateN = DateConvert.DtoN(Pub1.curDate)
        Pub1.CurYear = TestDb.Scalar("Select CYear From P_Constant").ToString
    End Sub

    Friend Function Scalar(ByVal Sql As String) As Object
        Return SQLLib.SelectX(Sql).Rows(0)(0)
    End Function
End Module
