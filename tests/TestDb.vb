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
End Module
