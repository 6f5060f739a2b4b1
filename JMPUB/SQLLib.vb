' SQLLib: running SQL over Pub1.MyCn (SqlClient) or MyCn2 (ODBC), saving grids, the error stack, Config.mdb.
Imports System.Data.SqlClient
Imports System.Data.Odbc

Public Module SQLLib
    Public SqlError As Integer
    Public SqlErrorDesc As String = ""

    Private Sub OpenCn(ByVal Second As Boolean)
        If Second Then
            If MyCn2.State <> ConnectionState.Open Then MyCn2.Open() : CreateDoc.CreateTemporaries()
        Else
            If MyCn.State <> ConnectionState.Open Then MyCn.Open() : CreateDoc.CreateTemporaries()
        End If
    End Sub

    Private Function NewCommand(ByVal Sql As String, ByVal Second As Boolean, ByVal Trans As IDbTransaction, ByVal TimeOut As Integer) As IDbCommand
        OpenCn(Second)
        Dim Cmd As IDbCommand
        If Second Then Cmd = New OdbcCommand(Sql, MyCn2) Else Cmd = New SqlCommand(Sql, MyCn)
        If Trans IsNot Nothing AndAlso Trans.Connection Is Cmd.Connection Then Cmd.Transaction = Trans
        Cmd.CommandTimeout = If(TimeOut > 0, TimeOut, 0)
        Return Cmd
    End Function

    Private Sub SetError(ByVal Ex As Exception, ByVal Sql As String, ByVal ErrLevel As Integer, ByVal Show As Boolean)
        SqlError = -1
        If TypeOf Ex Is SqlException Then SqlError = -Math.Abs(CType(Ex, SqlException).Number)
        If SqlError = 0 Then SqlError = -1
        SqlErrorDesc = Ex.Message
        PushErr(Ex.Message, ErrLevel + 1)
        If Show Then Message.Msg(Ex.Message & vbCr & vbCr & " Command : " & Sql, MsgBoxStyle.Critical)
    End Sub

    ' Runs SQL text (or a procedure call) and returns its rows; an empty table on error (SqlError < 0).
    Public Function SelectX(Optional ByRef SqlStr As String = "", Optional ByRef Owntrans As IDbTransaction = Nothing, Optional ByRef strOrderby As String = "",
                            Optional ByRef [ReadOnly] As Boolean = True, Optional ByRef ErrLevel As Short = 0, Optional ByRef TimeOut As Integer = 200,
                            Optional ByRef UseSecondCnn As Boolean = False, Optional ByVal islocal As Boolean = False, Optional ByVal ExeTimeout As Integer = 3600,
                            Optional ByVal useCache As Boolean = False, Optional ByVal Async As Boolean = False, Optional ByVal strSQLstr As String = "",
                            Optional ByVal sqlCt As IDbTransaction = Nothing, Optional ByVal ConnTimeOut As Integer = 0, Optional ByVal rxCache As Boolean = False) As DataTable
        Dim Sql As String = If(SqlStr <> "", SqlStr, strSQLstr)
        Dim Trans As IDbTransaction = If(Owntrans, sqlCt)
        If Trim(strOrderby) <> "" Then Sql &= " ORDER BY " & strOrderby
        useCache = useCache Or rxCache
        SqlError = 0 : SqlErrorDesc = ""
        If useCache AndAlso JMCacheDSPSource.Tables.Contains(Sql) Then Return JMCacheDSPSource.Tables(Sql).Copy
        Dim Dt As New DataTable
        Try
            Dim Cmd As IDbCommand = NewCommand(Sql, UseSecondCnn, Trans, If(ConnTimeOut > 0, ConnTimeOut, Math.Max(ExeTimeout, TimeOut)))
            If UseSecondCnn Then
                Call New OdbcDataAdapter(CType(Cmd, OdbcCommand)).Fill(Dt)
            Else
                Call New SqlDataAdapter(CType(Cmd, SqlCommand)).Fill(Dt)
            End If
            Cmd.Dispose()
            If useCache Then
                Dt.TableName = Sql
                JMCacheDSPSource.Tables.Add(Dt.Copy)
            End If
        Catch Ex As Exception
            SetError(Ex, Sql, ErrLevel, ErrLevel = 0)
        End Try
        Return Dt
    End Function

    ' SelectX for callers that pass (sql, MsgFlag, timeout, ErrLevel).
    Public Function SelectPX(ByVal SqlStr As String, Optional ByVal MsgFlag As Boolean = False, Optional ByVal pTimeOut As Integer = 200, Optional ByVal ErrLevel As Short = 0) As DataTable
        Return SelectX(SqlStr, Nothing, "", True, ErrLevel, pTimeOut)
    End Function

    ' The rows of a table or view, filtered by a where clause and ordered.
    Public Function UseX(ByVal TableName As String, Optional ByVal WhereClause As String = "", Optional ByVal Owntrans As IDbTransaction = Nothing,
                         Optional ByVal OrderClause As String = "", Optional ByVal ErrLevel As Short = 0, Optional ByVal TimeOut As Integer = 200,
                         Optional ByVal UseSecondCnn As Boolean = False, Optional ByVal ExeTimeout As Integer = 3600) As DataTable
        Dim Sql As String = "Select * From " & TableName & If(Trim(WhereClause) = "", "", " Where " & WhereClause)
        Return SelectX(Sql, Owntrans, OrderClause, True, ErrLevel, TimeOut, UseSecondCnn, False, ExeTimeout)
    End Function

    ' Runs a command; the rows affected, or < 0 on error (minus the SQL error number, -2 unknown).
    Public Function ExecuteX(ByRef cmd As String, Optional ByRef MsgFlag As Boolean = False, Optional ByRef pTimeOut As Integer = 200,
                             Optional ByRef UseSecondCnn As Boolean = False, Optional ByRef cmdMsgFlag As Boolean = True, Optional ByRef ErrLevel As Short = 0,
                             Optional ByRef OwnTrans As IDbTransaction = Nothing, Optional ByVal TransObj As IDbTransaction = Nothing,
                             Optional ByVal MyTransct As IDbTransaction = Nothing) As Integer
        Dim ErrMsg As String = ""
        Return ExecuteXWithMsg(cmd, MsgFlag, pTimeOut, UseSecondCnn, cmdMsgFlag, ErrLevel, If(OwnTrans, If(TransObj, MyTransct)), ErrMsg)
    End Function

    ' ExecuteX that also hands back the error text.
    Public Function ExecuteXWithMsg(ByRef cmd As String, Optional ByRef MsgFlag As Boolean = True, Optional ByRef pTimeOut As Integer = 200,
                                    Optional ByRef UseSecondCnn As Boolean = False, Optional ByRef cmdMsgFlag As Boolean = True, Optional ByRef ErrLevel As Short = 0,
                                    Optional ByRef OwnTrans As IDbTransaction = Nothing, Optional ByRef errmsg As String = "") As Integer
        SqlError = 0 : SqlErrorDesc = "" : errmsg = ""
        Try
            Dim C As IDbCommand = NewCommand(cmd, UseSecondCnn, OwnTrans, pTimeOut)
            Dim Rs As Integer = C.ExecuteNonQuery()
            C.Dispose()
            Return Rs
        Catch Ex As Exception
            SetError(Ex, cmd, ErrLevel, False)
            errmsg = Ex.Message & If(cmdMsgFlag, vbCr & vbCr & " Command : " & cmd, "")
            If MsgFlag Then MsgBox(errmsg, MsgBoxStyle.Critical, "Errore in ExecuteX ")
            Return If(SqlError = -1, -2, SqlError)
        End Try
    End Function

    ' Runs a command and returns its reader; Nothing on error. RetVal is the error level.
    Public Function ExecuteWithRows(ByRef cmd As String, Optional ByRef MsgFlag As Boolean = False, Optional ByRef pTimeOut As Integer = 200,
                                    Optional ByRef UseSecondCnn As Boolean = False, Optional ByRef cmdMsgFlag As Boolean = True, Optional ByRef ErrLevel As Short = 0,
                                    Optional ByRef OwnTrans As IDbTransaction = Nothing) As SqlDataReader
        SqlError = 0 : SqlErrorDesc = ""
        Try
            Return CType(NewCommand(cmd, False, OwnTrans, pTimeOut), SqlCommand).ExecuteReader()
        Catch Ex As Exception
            SetError(Ex, cmd, ErrLevel, MsgFlag)
            Return Nothing
        End Try
    End Function

    Public Sub CloseX()
        If MyCn.State <> ConnectionState.Closed Then MyCn.Close()
        If MyCn2.State <> ConnectionState.Closed Then MyCn2.Close()
    End Sub

    ' The server's date as Persian text "yyyy/mm/dd" (the client's if the server can't be asked).
    Public Function SSDate() As String
        Dim Dt As DataTable = SelectX("Select GetDate() As D", ErrLevel:=1)
        If Dt.Rows.Count = 0 Then Return DateConvert.sdate()
        Return DateConvert.MtoS(CDate(Dt.Rows(0)(0)))
    End Function

    ' Inserts one row into TableName per grid row (from startRow): FieldSet/FieldValue lead, then the
    ' grid columns named f1..F25 whose cells are not empty.
    Public Function SaveFG(ByRef TableName As String, ByRef VSList As Object, Optional ByRef FieldSet As String = "", Optional ByRef FieldValue As String = "",
                           Optional ByRef f1 As String = "", Optional ByRef f2 As String = "", Optional ByRef f3 As String = "", Optional ByRef F4 As String = "",
                           Optional ByRef F5 As String = "", Optional ByRef F6 As String = "", Optional ByRef F7 As String = "", Optional ByRef F8 As String = "",
                           Optional ByRef F9 As String = "", Optional ByRef F10 As String = "", Optional ByRef F11 As String = "", Optional ByRef F12 As String = "",
                           Optional ByRef F13 As String = "", Optional ByRef F14 As String = "", Optional ByRef F15 As String = "", Optional ByRef startRow As Integer = 1,
                           Optional ByRef rsRestrict As String = "", Optional ByRef F16 As String = "", Optional ByRef F17 As String = "",
                           Optional ByRef hiddenRowSave As Boolean = True, Optional ByRef useScndCnn As Boolean = False, Optional ByRef F18 As String = "",
                           Optional ByRef F19 As String = "", Optional ByRef ErrLevel As Integer = 0, Optional ByRef F20 As String = "", Optional ByRef F21 As String = "",
                           Optional ByRef F22 As String = "", Optional ByRef F23 As String = "", Optional ByRef F24 As String = "", Optional ByRef F25 As String = "",
                           Optional ByRef OwnTrans As IDbTransaction = Nothing) As Boolean
        Dim Names() As String = {f1, f2, f3, F4, F5, F6, F7, F8, F9, F10, F11, F12, F13, F14, F15, F16, F17, F18, F19, F20, F21, F22, F23, F24, F25}
        Dim Fs, Fv, Cell, Name As String
        Dim Col As Integer
        SqlError = -1
        Try
            For Rw As Integer = startRow To VSList.Rows - 1
                If Not (hiddenRowSave Or Not VSList.RowHidden(Rw)) Then Continue For
                Fs = FieldSet : Fv = FieldValue
                For Each Name In Names
                    If Name = "" Then Continue For
                    Name = Name
                    Col = VSList.ColIndex(Name)
                    If Col < 0 Then
                        PushErr(" FieldItem ( " & Name & " ) Not Found ", ErrLevel)
                        Return False
                    End If
                    Cell = VSList.TextMatrix(Rw, Col)
                    If Cell = "" Then Continue For
                    Fs &= If(Fs = "", "", " , ") & Name
                    Select Case Type.GetTypeCode(VSList.ColDataType(Col))
                        Case TypeCode.String
                            Fv &= If(Fv = "", "'", " , '") & Replace(Cell, "'", "''") & "'"
                        Case TypeCode.DateTime
                            Fv &= If(Fv = "", "'", " , '") & String.Format("{0:d}", VSList(Rw, Col)) & "'"
                        Case TypeCode.Boolean
                            Fv &= If(Fv = "", "", " , ") & If(CBool(VSList(Rw, Col)), "1", "0")
                        Case Else
                            Fv &= If(Fv = "", "", " , ") & If(Val(Cell) = 0, "0", Str(Val(Cell)).Trim)
                    End Select
                Next
                If ExecuteX("Insert Into " & TableName & " ( " & Fs & " )  Values ( " & Fv & " ) ", False, 200, useScndCnn, False, ErrLevel + 1, OwnTrans) < 0 Then Return False
            Next
        Catch Ex As Exception
            PushErr(Ex.Message, ErrLevel)
            Return False
        End Try
        SqlError = 0
        Return True
    End Function

#Region "Error stack"
    Public Sub PushErr(ByVal ErrMsg As String, Optional ByVal Errlevel As Integer = 0)
        If ErrCount > UBound(ErrorList) Then ReDim Preserve ErrorList(ErrCount * 2)
        ErrorList(ErrCount).ERmsg = ErrMsg
        ErrorList(ErrCount).Ernum = Errlevel
        ErrCount += 1
    End Sub

    ' Index in ErrorList of the error taken off the stack, -1 when it is empty.
    Public Function PopErr() As Integer
        If ErrCount = 0 Then Return -1
        ErrCount -= 1
        Return ErrCount
    End Function

    Public Sub ClearErrors()
        ErrCount = 0
        MoreErrors = 0
    End Sub
    Public Sub err_cls()
        ClearErrors()
    End Sub

    ' Pushes the SQL errors held by the error object; False when it holds none.
    Public Function CheckAdoErr(ByVal ErrObj As ErrObject, Optional ByVal Errlevel As Integer = 0, Optional ByVal ShowMsg As Boolean = True) As Boolean
        Dim Ex As Exception = ErrObj.GetException
        If TypeOf Ex Is SqlException Then
            For Each E As SqlError In CType(Ex, SqlException).Errors
                PushErr(E.Message, Errlevel)
            Next
        ElseIf TypeOf Ex Is OdbcException Then
            For Each E As OdbcError In CType(Ex, OdbcException).Errors
                PushErr(E.Message, Errlevel)
            Next
        Else
            Return False
        End If
        SqlError = -1
        SqlErrorDesc = Ex.Message
        Return True
    End Function

    ' Pushes the pending VB error; False when there is none.
    Public Function CheckVBErr(Optional ByVal Errlevel As Integer = 0) As Boolean
        If Err.Number = 0 Then Return False
        PushErr(Err.Description & " (" & Err.Number & ")", Errlevel)
        Return True
    End Function

    ' Records the errors of an operation (lines of Errors) on the error stack.
    Public Sub StoreArray(ByVal Cn As IDbConnection, ByVal Errors As String)
        For Each Line As String In Split(Errors, vbCrLf)
            If Trim(Line) <> "" Then PushErr(Line, 1)
        Next
    End Sub
#End Region

    ' Reads the ConnectionInfo table (ConType, ConValue) of Config.mdb through ODBC; the values come back as "Key=Value".
    Public Function SqlConDB(ByVal DSKpath As String, ByRef ODBCName As String, ByRef ServerName As String, ByRef DatabaseName As String,
                             ByRef ReportPath As String, ByRef SyncServerName As String, ByRef SyncDatabaseName As String,
                             ByRef SmsCenter As String, ByRef errmsg As String) As Boolean
        Dim Driver As String = Environment.GetEnvironmentVariable("JMPUB_CONFIG_DRIVER")
        If String.IsNullOrEmpty(Driver) Then Driver = "SQLite3"
        Dim Dt As New DataTable
        Try
            Using Cn As New OdbcConnection("Driver={" & Driver & "};Database=" & DSKpath)
                Call New OdbcDataAdapter("Select ConType, ConValue From ConnectionInfo", Cn).Fill(Dt)
            End Using
        Catch Ex As Exception
            errmsg = Ex.Message
            Return False
        End Try
        Dim Missing As Boolean
        Dim Value = Function(Key As String) As String
                        For Each R As DataRow In Dt.Rows
                            If String.Compare(Trim(R("ConType").ToString), Key, True) = 0 Then Return Key & "=" & Trim(R("ConValue").ToString)
                        Next
                        Missing = True
                        Return Key & "="
                    End Function
        ServerName = Value("servername")
        DatabaseName = Value("databasename")
        ODBCName = Value("ODBC32DSN")
        ReportPath = Value("ReportDirPath")
        SyncServerName = Value("remoteservername")
        SyncDatabaseName = Value("remotedatabasename")
        SmsCenter = Value("SMCNT")
        If Missing Then errmsg = " config.mdb خطا در فرمت فيلدهاي    لطفا نسخه بروز اين ديتابيس جايگزين گردد."
        Return True
    End Function
End Module
