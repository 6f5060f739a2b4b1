' CreateDoc: the automatic accounting documents and the session's temporary tables.
Public Module CreateDoc
    ' Called after every (re)opening of MyCn: the session's #idAutoDocs, where the automatic document procedures leave
    ' the errors of the documents they could not make (read by the document screens). An existing one is kept.
    Public Sub CreateTemporaries()
        If MyCn.State <> ConnectionState.Open Then Exit Sub
        Try
            Using Cmd As New SqlClient.SqlCommand("Create Table #idAutoDocs (IdAutoDoc bigint, ErrDesc nvarchar(1000))", MyCn)
                Cmd.ExecuteNonQuery()
            End Using
        Catch Ex As SqlClient.SqlException
        End Try
    End Sub

    ' Runs a procedure that makes an automatic document: 0 when it worked, else the (negative) SQL error.
    Public Function CreateAutoDoc(ByVal Sql As String, Optional ByVal ErrLevel As Integer = 0, Optional ByVal OwnTrans As IDbTransaction = Nothing) As Integer
        SQLLib.ExecuteX(Sql, False, 3600, False, True, ErrLevel, OwnTrans)
        Return SqlError
    End Function
End Module
