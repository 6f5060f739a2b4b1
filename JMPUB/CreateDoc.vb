' CreateDoc: the automatic accounting documents and the session's temporary objects.
Public Module CreateDoc
    ' Called after every (re)opening of a connection; the program's temporary tables are made by the statements that use them.
    Public Sub CreateTemporaries()
    End Sub

    ' Runs a procedure that makes an automatic document: 0 when it worked, else the (negative) SQL error.
    Public Function CreateAutoDoc(ByVal Sql As String, Optional ByVal ErrLevel As Integer = 0, Optional ByVal OwnTrans As IDbTransaction = Nothing) As Integer
        SQLLib.ExecuteX(Sql, False, 3600, False, True, ErrLevel, OwnTrans)
        Return SqlError
    End Function
End Module
