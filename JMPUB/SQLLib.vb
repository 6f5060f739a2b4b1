' SQLLib: running SQL over Pub1.MyCn (SqlClient) or MyCn2 (ODBC), saving grids, the error stack, Config.mdb.
Imports System.Data.SqlClient
Imports System.Data.Odbc

''' <summary>
''' SqlError and SqlErrorDesc are shared module state: each query reset resets them first, so a
''' caller must read them right after its own call, before any other call overwrites them.
''' </summary>
Public Module SQLLib
    ''' <summary>
    ''' 0 after success and negative after failure: minus the SqlException number, or -1 for other
    ''' errors.
    ''' </summary>
    Public SqlError As Integer
    Public SqlErrorDesc As String = ""

    ''' <summary>
    ''' In a one-line If, the statement after the colon belongs to the If, so
    ''' CreateDoc.CreateTemporaries runs only right after a real Open, not on every command.
    ''' </summary>
    Private Sub OpenCn(ByVal Second As Boolean)
        If Second Then
            If MyCn2.State <> ConnectionState.Open Then MyCn2.Open() : CreateDoc.CreateTemporaries()
        Else
            If MyCn.State <> ConnectionState.Open Then MyCn.Open() : CreateDoc.CreateTemporaries()
        End If
    End Sub

    ''' <summary>
    ''' Builds the command every query path uses: the ODBC connection when Second is set, else
    ''' SqlClient, optionally inside a transaction.
    ''' </summary>
    Private Function NewCommand(ByVal Sql As String, ByVal Second As Boolean, ByVal Trans As IDbTransaction, ByVal TimeOut As Integer) As IDbCommand
        ' A live transaction brings its own connection (the caller's, or MyCn/MyCn2).
        If Trans IsNot Nothing AndAlso (Trans.Connection Is Nothing OrElse (TypeOf Trans.Connection Is OdbcConnection) <> Second) Then Trans = Nothing
        ' A surviving transaction's connection is already open, so only transaction-less commands
        ' need OpenCn.
        If Trans Is Nothing Then OpenCn(Second)
        ' Callers often begin a transaction on MyCn themselves and then pass none: the command joins it.
        If Trans Is Nothing And Not Second Then Trans = PendingTransaction(MyCn)
        Dim Cmd As IDbCommand
        If Second Then Cmd = New OdbcCommand(Sql, MyCn2) Else Cmd = New SqlCommand(Sql, MyCn)
        ' This re-points the command from MyCn/MyCn2 to the transaction's own connection, which
        ' may be a caller's connection.
        If Trans IsNot Nothing Then Cmd.Connection = Trans.Connection : Cmd.Transaction = Trans
        ' Zero or negative becomes 0, which ADO.NET treats as no time limit.
        Cmd.CommandTimeout = If(TimeOut > 0, TimeOut, 0)
        Return Cmd
    End Function

    ' The transaction open on a connection (SqlClient keeps it on its inner connection), or Nothing.
    Private Function PendingTransaction(ByVal Cn As SqlConnection) As SqlTransaction
        ' Reads non-public SqlClient members by reflection; each step uses ?. so any member that
        ' is not found gives Nothing, and the command then runs without a transaction.
        Const F As Reflection.BindingFlags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
        Dim Inner As Object = Cn.GetType.GetProperty("InnerConnection", F)?.GetValue(Cn)
        Dim Cur As Object = Inner?.GetType.GetProperty("CurrentTransaction", F)?.GetValue(Inner)
        Return TryCast(Cur?.GetType.GetProperty("Parent", F)?.GetValue(Cur), SqlTransaction)
    End Function

    ''' <summary>
    ''' Example: SqlException 208 gives SqlError -208; a number of 0, or any non-SqlException, gives
    ''' -1. The stack entry goes one level deeper than the caller's ErrLevel.
    ''' </summary>
    Private Sub SetError(ByVal Ex As Exception, ByVal Sql As String, ByVal ErrLevel As Integer, ByVal Show As Boolean)
        SqlError = -1
        If TypeOf Ex Is SqlException Then SqlError = -Math.Abs(CType(Ex, SqlException).Number)
        If SqlError = 0 Then SqlError = -1
        SqlErrorDesc = Ex.Message
        PushErr(Ex.Message, ErrLevel + 1)
        ' Show adds the failing command text to the dialog.
        If Show Then Message.Msg(Ex.Message & vbCr & vbCr & " Command : " & Sql, MsgBoxStyle.Critical)
    End Sub

    ' Runs SQL text (or a procedure call) and returns its rows; an empty table on error (SqlError < 0).
    Public Function SelectX(Optional ByRef SqlStr As String = "", Optional ByRef Owntrans As IDbTransaction = Nothing, Optional ByRef strOrderby As String = "",
                            Optional ByRef [ReadOnly] As Boolean = True, Optional ByRef ErrLevel As Short = 0, Optional ByRef TimeOut As Integer = 200,
                            Optional ByRef UseSecondCnn As Boolean = False, Optional ByVal islocal As Boolean = False, Optional ByVal ExeTimeout As Integer = 3600,
                            Optional ByVal useCache As Boolean = False, Optional ByVal Async As Boolean = False, Optional ByVal strSQLstr As String = "",
                            Optional ByVal sqlCt As IDbTransaction = Nothing, Optional ByVal ConnTimeOut As Integer = 0, Optional ByVal rxCache As Boolean = False) As DataTable
        ' strSQLstr and sqlCt are used only when SqlStr is empty and Owntrans is Nothing.
        Dim Sql As String = If(SqlStr <> "", SqlStr, strSQLstr)
        Dim Trans As IDbTransaction = If(Owntrans, sqlCt)
        ' The ORDER BY is part of the text, so it is also part of the cache key below; "Select *
        ' From A" with and without an order are cached separately.
        If Trim(strOrderby) <> "" Then Sql &= " ORDER BY " & strOrderby
        ' rxCache just switches the cache on like useCache.
        useCache = useCache Or rxCache
        SqlError = 0 : SqlErrorDesc = ""
        ' The cache is keyed by the exact SQL text. A copy is returned so callers cannot alter the
        ' cached table. Nothing shown here ever removes or refreshes an entry.
        If useCache AndAlso JMCacheDSPSource.Tables.Contains(Sql) Then Return JMCacheDSPSource.Tables(Sql).Copy
        Dim Dt As New DataTable
        Try
            ' Timeout: ConnTimeOut when positive, else the larger of ExeTimeout and TimeOut. With
            ' the defaults that is Max(3600, 200) = 3600 seconds, so SelectPX's 200 also ends up
            ' as 3600.
            Dim Cmd As IDbCommand = NewCommand(Sql, UseSecondCnn, Trans, If(ConnTimeOut > 0, ConnTimeOut, Math.Max(ExeTimeout, TimeOut)))
            If UseSecondCnn Then
                ' "Call New X(...).Fill" is VB's way to call a method on an object created only
                ' for that call.
                Call New OdbcDataAdapter(CType(Cmd, OdbcCommand)).Fill(Dt)
            Else
                Call New SqlDataAdapter(CType(Cmd, SqlCommand)).Fill(Dt)
            End If
            Cmd.Dispose()
            ' Only successful results reach the cache. The table name is the key the Contains
            ' check above looks up.
            If useCache Then
                Dt.TableName = Sql
                JMCacheDSPSource.Tables.Add(Dt.Copy)
            End If
        Catch Ex As Exception
            ' The dialog appears only when ErrLevel is 0. The caller still gets Dt, which is empty
            ' or partly filled.
            SetError(Ex, Sql, ErrLevel, ErrLevel = 0)
        End Try
        Return Dt
    End Function

    ' The library's own queries: values as parameters @p0, @p1... on MyCn; errors go to the stack (level 1).
    Friend Function SelectPrm(ByVal Sql As String, ByVal ParamArray Values() As Object) As DataTable
        ' Never shows a dialog and pushes errors at level 1. Being on MyCn, it joins a transaction
        ' already begun there.
        Dim Dt As New DataTable
        SqlError = 0 : SqlErrorDesc = ""
        Try
            Dim Cmd As SqlCommand = NewCommand(Sql, False, Nothing, 200)
            For I As Integer = 0 To Values.Length - 1
                ' Values map by position. Example: SelectPrm("... Where Id = @p0 And Name = @p1",
                ' 5, Nothing) binds @p0 = 5 and @p1 = DBNull.
                Cmd.Parameters.AddWithValue("@p" & I, If(Values(I), DBNull.Value))
            Next
            Call New SqlDataAdapter(Cmd).Fill(Dt)
            Cmd.Dispose()
        Catch Ex As Exception
            SetError(Ex, Sql, 0, False)
        End Try
        Return Dt
    End Function

    ' SelectX for callers that pass (sql, MsgFlag, timeout, ErrLevel).
    Public Function SelectPX(ByVal SqlStr As String, Optional ByVal MsgFlag As Boolean = False, Optional ByVal pTimeOut As Integer = 200, Optional ByVal ErrLevel As Short = 0) As DataTable
        ' pTimeOut arrives at SelectX as TimeOut, so the effective timeout is Max(3600, pTimeOut)
        ' under SelectX's rule.
        Return SelectX(SqlStr, Nothing, "", True, ErrLevel, pTimeOut)
    End Function

    ' The rows of a table or view, filtered by a where clause and ordered.
    Public Function UseX(ByVal TableName As String, Optional ByVal WhereClause As String = "", Optional ByVal Owntrans As IDbTransaction = Nothing,
                         Optional ByVal OrderClause As String = "", Optional ByVal ErrLevel As Short = 0, Optional ByVal TimeOut As Integer = 200,
                         Optional ByVal UseSecondCnn As Boolean = False, Optional ByVal ExeTimeout As Integer = 3600) As DataTable
        ' Example: UseX("Acc", "Id = 1", OrderClause:="Name") runs "Select * From Acc Where Id = 1
        ' ORDER BY Name". A blank or whitespace-only where clause adds no Where.
        Dim Sql As String = "Select * From " & TableName & If(Trim(WhereClause) = "", "", " Where " & WhereClause)
        Return SelectX(Sql, Owntrans, OrderClause, True, ErrLevel, TimeOut, UseSecondCnn, False, ExeTimeout)
    End Function

    ' Runs a command; the rows affected, or < 0 on error (minus the SQL error number, -2 unknown).
    Public Function ExecuteX(ByRef cmd As String, Optional ByRef MsgFlag As Boolean = False, Optional ByRef pTimeOut As Integer = 200,
                             Optional ByRef UseSecondCnn As Boolean = False, Optional ByRef cmdMsgFlag As Boolean = True, Optional ByRef ErrLevel As Short = 0,
                             Optional ByRef OwnTrans As IDbTransaction = Nothing, Optional ByVal TransObj As IDbTransaction = Nothing,
                             Optional ByVal MyTransct As IDbTransaction = Nothing) As Integer
        Dim ErrMsg As String = ""
        ' The first non-Nothing of OwnTrans, TransObj and MyTransct is used. The error text is
        ' collected into a local and dropped.
        Return ExecuteXWithMsg(cmd, MsgFlag, pTimeOut, UseSecondCnn, cmdMsgFlag, ErrLevel, If(OwnTrans, If(TransObj, MyTransct)), ErrMsg)
    End Function

    ' ExecuteX that also hands back the error text.
    Public Function ExecuteXWithMsg(ByRef cmd As String, Optional ByRef MsgFlag As Boolean = True, Optional ByRef pTimeOut As Integer = 200,
                                    Optional ByRef UseSecondCnn As Boolean = False, Optional ByRef cmdMsgFlag As Boolean = True, Optional ByRef ErrLevel As Short = 0,
                                    Optional ByRef OwnTrans As IDbTransaction = Nothing, Optional ByRef errmsg As String = "") As Integer
        ' Clearing errmsg makes an empty value mean success even when the caller's variable is
        ' reused.
        SqlError = 0 : SqlErrorDesc = "" : errmsg = ""
        Try
            Dim C As IDbCommand = NewCommand(cmd, UseSecondCnn, OwnTrans, pTimeOut)
            Dim Affected As Integer = C.ExecuteNonQuery()
            C.Dispose()
            ' A command that counts no rows (CREATE/DROP TABLE, SET NOCOUNT) gives -1 from SqlClient: it is no error (callers test "< 0" / "= -1").
            Return Math.Max(Affected, 0)
        Catch Ex As Exception
            SetError(Ex, cmd, ErrLevel, False)
            ' cmdMsgFlag decides whether the command text is appended to the returned and shown
            ' message.
            errmsg = Ex.Message & If(cmdMsgFlag, vbCr & vbCr & " Command : " & cmd, "")
            ' ExecuteX passes MsgFlag False by default, while a direct call here shows the box
            ' unless told otherwise.
            If MsgFlag Then MsgBox(errmsg, MsgBoxStyle.Critical, "Errore in ExecuteX ")
            ' Example: SqlException 2627 returns -2627. Non-SQL errors, and SQL errors numbered 0,
            ' return -2. Every failure is therefore negative and every success is 0 or more.
            Return If(SqlError = -1, -2, SqlError)
        End Try
    End Function

    ' Runs a command on MyCn and returns its reader; Nothing on error.
    Public Function ExecuteWithRows(ByRef cmd As String, Optional ByRef MsgFlag As Boolean = False, Optional ByRef pTimeOut As Integer = 200,
                                    Optional ByRef UseSecondCnn As Boolean = False, Optional ByRef cmdMsgFlag As Boolean = True, Optional ByRef ErrLevel As Short = 0,
                                    Optional ByRef OwnTrans As IDbTransaction = Nothing) As SqlDataReader
        SqlError = 0 : SqlErrorDesc = ""
        Try
            ' The command joins a transaction begun on MyCn. The reader stays open for the caller,
            ' and SqlClient allows no other command on that connection until it is closed, unless
            ' multiple active result sets are enabled.
            Return CType(NewCommand(cmd, False, OwnTrans, pTimeOut), SqlCommand).ExecuteReader()
        Catch Ex As Exception
            SetError(Ex, cmd, ErrLevel, MsgFlag)
            Return Nothing
        End Try
    End Function

    Public Sub CloseX()
        ' After closing, the next command reopens the connection through OpenCn, which runs
        ' CreateTemporaries again.
        If MyCn.State <> ConnectionState.Closed Then MyCn.Close()
        If MyCn2.State <> ConnectionState.Closed Then MyCn2.Close()
    End Sub

    ' The server's date as Persian text "yyyy/mm/dd" (the client's if the server can't be asked).
    Public Function SSDate() As String
        ' ErrLevel 1 suppresses SelectX's dialog; a failure is pushed at level 2 and leaves the
        ' table empty.
        Dim Dt As DataTable = SelectX("Select GetDate() As D", ErrLevel:=1)
        ' An empty table, from a failure, falls back to DateConvert.sdate.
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
        ' The array restores numeric order f1..F25 even though the parameters are declared out of
        ' order (F16, F17 after startRow). That order fixes the column order in each INSERT.
        Dim Names() As String = {f1, f2, f3, F4, F5, F6, F7, F8, F9, F10, F11, F12, F13, F14, F15, F16, F17, F18, F19, F20, F21, F22, F23, F24, F25}
        Dim Fs, Fv, Cell, Name As String
        Dim Col As Integer
        ' -1 stands while nothing has been inserted; each ExecuteX call resets SqlError to its own
        ' result.
        SqlError = -1
        Try
            ' VSList is late-bound: it needs Rows, RowHidden, ColIndex, TextMatrix, ColDataType
            ' and a default (row, col) indexer. With the default startRow, row 0 is never saved.
            For Rw As Integer = startRow To VSList.Rows - 1
                ' A row is skipped only when hiddenRowSave is False and the row is hidden.
                If Not (hiddenRowSave Or Not VSList.RowHidden(Rw)) Then Continue For
                ' FieldSet and FieldValue start every row's lists. Example: FieldSet "DocId" and
                ' FieldValue "12", with column Amount holding 5, give "( DocId , Amount ) Values (
                ' 12 , 5 )".
                Fs = FieldSet : Fv = FieldValue
                For Each Name In Names
                    If Name = "" Then Continue For
                    Col = VSList.ColIndex(Name)
                    ' An unknown column name aborts the whole save. Rows inserted before stay
                    ' unless the caller rolls back OwnTrans.
                    If Col < 0 Then
                        PushErr(" FieldItem ( " & Name & " ) Not Found ", ErrLevel)
                        Return False
                    End If
                    Cell = VSList.TextMatrix(Rw, Col)
                    ' An empty cell leaves the column out of that row's INSERT entirely, so the
                    ' database's default or NULL applies.
                    If Cell = "" Then Continue For
                    Fs &= If(Fs = "", "", " , ") & Name
                    Select Case Type.GetTypeCode(VSList.ColDataType(Col))
                        Case TypeCode.String
                            ' Single quotes are doubled: O'Neil is sent as 'O''Neil'.
                            Fv &= If(Fv = "", "'", " , '") & Replace(Cell, "'", "''") & "'"
                        Case TypeCode.DateTime
                            ' The date comes from the cell's value, not its text, formatted with
                            ' the current culture's short date pattern "d".
                            Fv &= If(Fv = "", "'", " , '") & String.Format("{0:d}", VSList(Rw, Col)) & "'"
                        Case TypeCode.Boolean
                            Fv &= If(Fv = "", "", " , ") & If(CBool(VSList(Rw, Col)), "1", "0")
                        Case Else
                            ' Val reads the leading number and stops at the first character it
                            ' cannot use: "12.5kg" gives 12.5, "1,234" gives 1, and "abc" gives 0.
                            ' Str writes a '.' decimal point and a leading space for positive
                            ' numbers, which Trim removes.
                            Fv &= If(Fv = "", "", " , ") & If(Val(Cell) = 0, "0", Str(Val(Cell)).Trim)
                    End Select
                Next
                ' One INSERT per row, with no dialog and errors at ErrLevel + 1. The first failing
                ' insert stops the loop.
                If ExecuteX("Insert Into " & TableName & " ( " & Fs & " )  Values ( " & Fv & " ) ", False, 200, useScndCnn, False, ErrLevel + 1, OwnTrans) < 0 Then Return False
            Next
        Catch Ex As Exception
            ' Catches errors from the late-bound grid calls, which are pushed at the caller's
            ' level.
            PushErr(Ex.Message, ErrLevel)
            Return False
        End Try
        SqlError = 0
        Return True
    End Function

#Region "Error stack"
    ''' <summary>
    ''' ErrorList grows by doubling. Example: with 10 entries and UBound 9, pushing the 11th ReDims
    ''' to index 20, i.e. 21 slots. Ernum holds the level passed, not an error number.
    ''' </summary>
    Public Function PushErr(ByVal ErrMsg As String, Optional ByVal Errlevel As Integer = 0) As Boolean
        If ErrCount > UBound(ErrorList) Then ReDim Preserve ErrorList(ErrCount * 2)
        ErrorList(ErrCount).ERmsg = ErrMsg
        ErrorList(ErrCount).Ernum = Errlevel
        ErrCount += 1
        Return True
    End Function

    ' Index in ErrorList of the error taken off the stack, -1 when it is empty.
    Public Function PopErr() As Integer
        ' Last in, first out. The entry is not cleared, so the caller reads ErrorList(index)
        ' before the next PushErr overwrites that slot.
        If ErrCount = 0 Then Return -1
        ErrCount -= 1
        Return ErrCount
    End Function

    Public Sub ClearErrors()
        ' Only the counters reset. Old entries stay in ErrorList until later pushes overwrite
        ' them.
        ErrCount = 0
        MoreErrors = 0
    End Sub

    ' Pushes the SQL errors held by the error object; False when it holds none.
    Public Function CheckAdoErr(ByVal ErrObj As ErrObject, Optional ByVal Errlevel As Integer = 0, Optional ByVal ShowMsg As Boolean = True) As Boolean
        ' Each SqlError or OdbcError in the exception is pushed as its own entry. Any other
        ' exception pushes nothing and leaves SqlError unchanged.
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
        ' Err is not cleared here, so calling again before Err.Clear pushes the same error a
        ' second time.
        If Err.Number = 0 Then Return False
        PushErr(Err.Description & " (" & Err.Number & ")", Errlevel)
        Return True
    End Function

    ' Records the errors of an operation (lines of Errors) on the error stack.
    Public Sub StoreArray(ByVal Cn As IDbConnection, ByVal Errors As String)
        ' Lines split only on CR+LF; text separated by a bare LF stays one entry. Blank lines are
        ' skipped and every entry gets level 1.
        For Each Line As String In Split(Errors, vbCrLf)
            If Trim(Line) <> "" Then PushErr(Line, 1)
        Next
    End Sub
#End Region

    ' Reads the ConnectionInfo table (ConType, ConValue) of Config.mdb through ODBC; the values come back as "Key=Value".
    Public Function SqlConDB(ByVal DSKpath As String, ByRef ODBCName As String, ByRef ServerName As String, ByRef DatabaseName As String,
                             ByRef ReportPath As String, ByRef SyncServerName As String, ByRef SyncDatabaseName As String,
                             ByRef SmsCenter As String, ByRef errmsg As String) As Boolean
        ' The environment variable chooses the ODBC driver name; when it is absent or empty, the
        ' built-in default name is used.
        Dim Driver As String = Environment.GetEnvironmentVariable("JMPUB_CONFIG_DRIVER")
        If String.IsNullOrEmpty(Driver) Then Driver = "SQLite3"
        Dim Dt As New DataTable
        Try
            ' The callers give a Windows path ("...\Config.mdb"); the ODBC driver opens it as a file of this machine.
            Using Cn As New OdbcConnection("Driver={" & Driver & "};Database=" & DSKpath.Replace("\"c, IO.Path.DirectorySeparatorChar))
                Call New OdbcDataAdapter("Select ConType, ConValue From ConnectionInfo", Cn).Fill(Dt)
            End Using
        Catch Ex As Exception
            ' On a connection or read failure, the ByRef outputs are left exactly as the caller
            ' passed them.
            errmsg = Ex.Message
            Return False
        End Try
        Dim Missing As Boolean
        ' Matches the trimmed ConType case-insensitively, and the first matching row wins. The
        ' result uses the key as written here: a row ("ServerName ", " srv1 ") yields
        ' "servername=srv1".
        Dim Value = Function(Key As String) As String
                        For Each R As DataRow In Dt.Rows
                            If String.Compare(Trim(R("ConType").ToString), Key, True) = 0 Then Return Key & "=" & Trim(R("ConValue").ToString)
                        Next
                        ' A missing key yields "Key=" and flags the whole read.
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
        ' Missing keys still return True. A caller sees the problem only by checking errmsg.
        If Missing Then errmsg = " config.mdb خطا در فرمت فيلدهاي    لطفا نسخه بروز اين ديتابيس جايگزين گردد."
        Return True
    End Function

#Region "Copying between two databases (frmSyncDocs)"
    ''' <summary>
    ''' Returned on success. Any other non-empty text is an error message; cancellation returns "".
    ''' </summary>
    Private Const SyncDone As String = "اتمام عملیات یکسان سازی بانک های اطلاعاتی..."

    Private Function SyncCn(ByVal Server As String, ByVal Db As String, ByVal User As String, ByVal Pass As String) As SqlConnection
        ' Server, database and user are trimmed, but the password is not. The connect timeout is
        ' 20 seconds, and the connection is opened before return so the caller's Using owns it.
        Dim Cn As New SqlConnection("Initial Catalog=" & Trim(Db) & ";server=" & Trim(Server) & ";User ID=" & Trim(User) & ";Password=" & Pass & ";Connection Timeout=20")
        Cn.Open()
        Return Cn
    End Function

    Private Function SyncRows(ByVal Cn As SqlConnection, ByVal Sql As String, ByVal ParamArray Values() As Object) As DataTable
        ' CommandTimeout 0 means no limit. Values bind to @p0, @p1... by position, and Nothing
        ' becomes DBNull.
        Dim Cmd As New SqlCommand(Sql, Cn) With {.CommandTimeout = 0}
        For I As Integer = 0 To Values.Length - 1
            Cmd.Parameters.AddWithValue("@p" & I, If(Values(I), DBNull.Value))
        Next
        Dim Dt As New DataTable
        Call New SqlDataAdapter(Cmd).Fill(Dt)
        Return Dt
    End Function

    ' Creates in D the tables (and the columns) of S that D lacks, then the views, functions and procedures of S that
    ' D lacks (all of them, again, when AllObjects); with Dependencies the ones that fail are retried while others get
    ' made; with Logins the users of S whose login D's server has are added to D.
    Public Function SyncSchema(ByVal worker As ComponentModel.BackgroundWorker, ByVal e As ComponentModel.DoWorkEventArgs, ByVal Dependencies As Boolean,
                               ByVal AllObjects As Boolean, ByVal ServerS As String, ByVal DbS As String, ByVal ServerD As String, ByVal DbD As String,
                               ByVal UserS As String, ByVal PassS As String, ByVal UserD As String, ByVal PassD As String, ByVal ErrLevel As Short,
                               Optional ByVal Logins As Boolean = False) As String
        Try
            ' If opening D throws, Using disposes the already opened S.
            Using S As SqlConnection = SyncCn(ServerS, DbS, UserS, PassS), D As SqlConnection = SyncCn(ServerD, DbD, UserD, PassD)
                ' Ordering by ORDINAL_POSITION makes a newly created table keep the source's
                ' column order.
                Dim Cols As DataTable = SyncRows(S, "Select C.TABLE_SCHEMA, C.TABLE_NAME, C.COLUMN_NAME, C.DATA_TYPE, C.CHARACTER_MAXIMUM_LENGTH, C.NUMERIC_PRECISION, C.NUMERIC_SCALE, C.IS_NULLABLE" &
                                                   " From INFORMATION_SCHEMA.COLUMNS C Join INFORMATION_SCHEMA.TABLES T On T.TABLE_SCHEMA = C.TABLE_SCHEMA And T.TABLE_NAME = C.TABLE_NAME" &
                                                   " Where T.TABLE_TYPE = 'BASE TABLE' Order By C.TABLE_SCHEMA, C.TABLE_NAME, C.ORDINAL_POSITION")
                ' D's columns are read once, before any change, and used for every existence check
                ' below.
                Dim Have As DataTable = SyncRows(D, "Select TABLE_SCHEMA, TABLE_NAME, COLUMN_NAME From INFORMATION_SCHEMA.COLUMNS")
                ' The group key "[schema].[table]" is used directly as the object name in CREATE
                ' and ALTER.
                Dim Tables = Cols.Rows.Cast(Of DataRow).GroupBy(Function(R) "[" & R("TABLE_SCHEMA").ToString & "].[" & R("TABLE_NAME").ToString & "]").ToList
                For I As Integer = 0 To Tables.Count - 1
                    If worker.CancellationPending Then e.Cancel = True : Return ""
                    ' The table phase reports 0-49 and the modules phase fills 50-100. Example:
                    ' table 3 of 10 reports 15.
                    worker.ReportProgress(I * 50 \ Math.Max(Tables.Count, 1))
                    Dim Defs As New List(Of String)
                    For Each C As DataRow In Tables(I)
                        ' DataTable.Select is case-insensitive by default. Quotes in names are
                        ' doubled so they can sit inside the filter's string literals.
                        Dim Exists As Boolean = Have.Select("TABLE_SCHEMA = '" & C("TABLE_SCHEMA").ToString.Replace("'", "''") & "' And TABLE_NAME = '" & C("TABLE_NAME").ToString.Replace("'", "''") & "' And COLUMN_NAME = '" & C("COLUMN_NAME").ToString.Replace("'", "''") & "'").Length > 0
                        If Exists Then Continue For
                        Dim T As String = C("DATA_TYPE").ToString
                        ' -1 marks max-length types: nvarchar with -1 becomes nvarchar(max), and
                        ' varchar with 50 becomes varchar(50).
                        If Not IsDBNull(C("CHARACTER_MAXIMUM_LENGTH")) Then T &= "(" & If(CInt(C("CHARACTER_MAXIMUM_LENGTH")) < 0, "max", C("CHARACTER_MAXIMUM_LENGTH").ToString) & ")"
                        ' Example: precision 18 and scale 2 give decimal(18,2). Only name, type
                        ' and nullability are carried; defaults, keys and identity are not.
                        If T = "decimal" Or T = "numeric" Then T &= "(" & C("NUMERIC_PRECISION").ToString & "," & C("NUMERIC_SCALE").ToString & ")"
                        Defs.Add("[" & C("COLUMN_NAME").ToString & "] " & T & If(C("IS_NULLABLE").ToString = "NO", " NOT NULL", " NULL"))
                    Next
                    ' Tables that D already has in full are left untouched.
                    If Defs.Count = 0 Then Continue For
                    ' A table is new only when D has no column at all under that schema and name.
                    Dim IsNew As Boolean = Have.Select("TABLE_SCHEMA = '" & Tables(I).First()("TABLE_SCHEMA").ToString.Replace("'", "''") & "' And TABLE_NAME = '" & Tables(I).First()("TABLE_NAME").ToString.Replace("'", "''") & "'").Length = 0
                    ' Added columns are made NULL-able because SQL Server refuses to add a NOT
                    ' NULL column without a default to a table that already has rows.
                    Call New SqlCommand(If(IsNew, "Create Table " & Tables(I).Key & " (" & String.Join(", ", Defs) & ")",
                                           "Alter Table " & Tables(I).Key & " Add " & String.Join(", ", Defs.Select(Function(X) X.Replace(" NOT NULL", " NULL")))), D) With {.CommandTimeout = 0}.ExecuteNonQuery()
                Next
                ' Dependencies turns on the retry passes. Table changes already made are kept
                ' whatever happens here.
                Dim Err As String = SyncModules(worker, e, S, D, If(AllObjects, "All", "Missing"), Dependencies)
                ' Module errors or cancellation stop the run before logins are handled.
                If Err <> "" Or e.Cancel Then Return Err
                If Logins Then
                    ' Types S and U are SQL and Windows users. principal_id > 4 skips the built-in
                    ' principals dbo, guest, INFORMATION_SCHEMA and sys.
                    For Each U As DataRow In SyncRows(S, "Select name From sys.database_principals Where type In ('S', 'U') And principal_id > 4").Rows
                        Dim N As String = U("name").ToString
                        ' And evaluates both lookups. A user is made only when D's server has the
                        ' login and D lacks the user.
                        If SyncRows(D, "Select 1 From sys.server_principals Where name = @p0", N).Rows.Count > 0 And SyncRows(D, "Select 1 From sys.database_principals Where name = @p0", N).Rows.Count = 0 Then
                            ' Closing brackets are doubled for the quoted name: a]b becomes
                            ' [a]]b].
                            Call New SqlCommand("Create User [" & N.Replace("]", "]]") & "] For Login [" & N.Replace("]", "]]") & "]", D).ExecuteNonQuery()
                        End If
                    Next
                End If
            End Using
        Catch Ex As Exception
            ' Any exception ends the run. Nothing here is in a transaction, so changes made so far
            ' remain in D.
            PushErr(Ex.Message, ErrLevel + 1)
            Return Ex.Message
        End Try
        worker.ReportProgress(100)
        Return SyncDone
    End Function

    ' Makes again in D the views, functions and procedures that were changed in S after their copy in D (all when AllObjects).
    Public Function SyncSchemaLog(ByVal worker As ComponentModel.BackgroundWorker, ByVal e As ComponentModel.DoWorkEventArgs, ByVal AllObjects As Boolean,
                                  ByVal ServerS As String, ByVal DbS As String, ByVal ServerD As String, ByVal DbD As String, ByVal UserS As String,
                                  ByVal PassS As String, ByVal UserD As String, ByVal PassD As String, ByVal ErrLevel As Short) As String
        Try
            Using S As SqlConnection = SyncCn(ServerS, DbS, UserS, PassS), D As SqlConnection = SyncCn(ServerD, DbD, UserD, PassD)
                ' "Changed" compares modify_date in both databases; failed objects are always
                ' retried.
                Dim Err As String = SyncModules(worker, e, S, D, If(AllObjects, "All", "Changed"), True)
                If Err <> "" Or e.Cancel Then Return Err
            End Using
        Catch Ex As Exception
            PushErr(Ex.Message, ErrLevel + 1)
            Return Ex.Message
        End Try
        worker.ReportProgress(100)
        Return SyncDone
    End Function

    ' Copies the views, functions and procedures of S to D: Which = "Missing" (D lacks them), "Changed" (newer in S) or "All".
    Private Function SyncModules(ByVal worker As ComponentModel.BackgroundWorker, ByVal e As ComponentModel.DoWorkEventArgs, ByVal S As SqlConnection,
                                 ByVal D As SqlConnection, ByVal Which As String, ByVal Retry As Boolean) As String
        ' Only user objects of type view, procedure, scalar function, inline table function and
        ' table function are read. Ordering by create_date recreates them in the order S created
        ' them.
        Dim Mods As DataTable = SyncRows(S, "Select '[' + SCHEMA_NAME(O.schema_id) + '].[' + O.name + ']' As Name, O.type, O.modify_date, M.definition" &
                                          " From sys.sql_modules M Join sys.objects O On O.object_id = M.object_id Where O.is_ms_shipped = 0 And O.type In ('V', 'P', 'FN', 'IF', 'TF') Order By O.create_date")
        Dim Todo As New List(Of DataRow), Errors As New Dictionary(Of String, String)
        For Each M As DataRow In Mods.Rows
            Dim There As DataTable = SyncRows(D, "Select modify_date From sys.objects Where object_id = OBJECT_ID(@p0)", M("Name"))
            ' VB evaluates Or and OrElse left to right: "All" always qualifies, an object missing
            ' in D always qualifies, and "Changed" also takes objects S modified after D's copy.
            If Which = "All" Or There.Rows.Count = 0 OrElse (Which = "Changed" And CDate(M("modify_date")) > CDate(There.Rows(0)(0))) Then Todo.Add(M)
        Next
        ' Total is fixed from the first list, so progress stays within 50-100 across the retry
        ' passes.
        Dim Total As Integer = Math.Max(Todo.Count, 1)
        Do
            Dim Failed As New List(Of DataRow)
            For Each M As DataRow In Todo
                If worker.CancellationPending Then e.Cancel = True : Return ""
                worker.ReportProgress(50 + (Total - Todo.Count + Failed.Count) * 50 \ Total)
                Try
                    ' V maps to View and P to Procedure; FN, IF and TF map to Function.
                    Dim Kind As String = If(M("type").ToString.Trim = "V", "View", If(M("type").ToString.Trim = "P", "Procedure", "Function"))
                    ' Dropping first lets the source's CREATE text run again. A failed drop is
                    ' ignored, and the CREATE below then reports the error.
                    Dim Drop As New SqlCommand("If OBJECT_ID(@p0) Is Not Null Drop " & Kind & " " & M("Name").ToString, D)
                    Drop.Parameters.AddWithValue("@p0", M("Name"))
                    Drop.ExecuteNonQuery()
                Catch Ex As Exception
                End Try
                Try
                    ' The stored definition is the object's full CREATE statement, so it recreates
                    ' the object under the name and schema it carries.
                    Call New SqlCommand(M("definition").ToString, D) With {.CommandTimeout = 0}.ExecuteNonQuery()
                    ' Success on a later pass removes the error recorded on an earlier one.
                    Errors.Remove(M("Name").ToString)
                Catch Ex As Exception
                    Errors(M("Name").ToString) = Ex.Message
                    Failed.Add(M)
                End Try
            Next
            ' Retry stops when everything succeeded, retry is off, or a pass fixed nothing; the
            ' last case ends the loop. Example: A, created first, needs B; A fails, B succeeds,
            ' and the second pass makes A.
            If Failed.Count = 0 Or Not Retry Or Failed.Count = Todo.Count Then Exit Do
            Todo = Failed
        Loop
        ' Returns one "name: message" line per object that still failed, or "" when all were made.
        Return String.Join(vbCrLf, Errors.Select(Function(X) X.Key & ": " & X.Value))
    End Function

    ' Copies rows of S's tables to D (D's rows that fit the filter are replaced): every table when AllObjects, else the
    ' tables with a FinancYear column; each filtered by the columns it has: FinancYear, DocDate between the dates,
    ' InvCode (unless -1) and DetailCode2 (unless -1).
    Public Function SyncData(ByVal worker As ComponentModel.BackgroundWorker, ByVal e As ComponentModel.DoWorkEventArgs, ByRef errmsg As String,
                             ByVal AllObjects As Boolean, ByVal ServerS As String, ByVal DbS As String, ByVal ServerD As String, ByVal DbD As String,
                             ByVal FinancYear As String, ByVal DateFrom As String, ByVal DateTo As String, ByVal inv As Integer, ByVal DetailCode2 As Integer,
                             ByVal UserS As String, ByVal PassS As String, ByVal UserD As String, ByVal PassD As String, ByVal ErrLevel As Short) As String
        ' Only = Nothing lets SyncTables choose tables by AllObjects or a FinancYear column.
        Return SyncTables(worker, e, errmsg, Nothing, AllObjects, ServerS, DbS, ServerD, DbD, FinancYear, DateFrom, DateTo, inv, DetailCode2, UserS, PassS, UserD, PassD, ErrLevel)
    End Function

    ' SyncData for the accounting documents: A_AccDocuments and their items A_AccDocItems.
    Public Function SyncDataDoc(ByVal worker As ComponentModel.BackgroundWorker, ByVal e As ComponentModel.DoWorkEventArgs, ByRef errmsg As String,
                                ByVal AllObjects As Boolean, ByVal ServerS As String, ByVal DbS As String, ByVal ServerD As String, ByVal DbD As String,
                                ByVal FinancYear As String, ByVal DateFrom As String, ByVal DateTo As String, ByVal inv As Integer, ByVal DetailCode2 As Integer,
                                ByVal UserS As String, ByVal PassS As String, ByVal UserD As String, ByVal PassD As String, ByVal ErrLevel As Short) As String
        ' Tables are copied in this listed order, documents before their items, matched by table
        ' name in any schema.
        Return SyncTables(worker, e, errmsg, {"A_AccDocuments", "A_AccDocItems"}, AllObjects, ServerS, DbS, ServerD, DbD, FinancYear, DateFrom, DateTo, inv, DetailCode2, UserS, PassS, UserD, PassD, ErrLevel)
    End Function

    Private Function SyncTables(ByVal worker As ComponentModel.BackgroundWorker, ByVal e As ComponentModel.DoWorkEventArgs, ByRef errmsg As String, ByVal Only() As String,
                                ByVal AllObjects As Boolean, ByVal ServerS As String, ByVal DbS As String, ByVal ServerD As String, ByVal DbD As String,
                                ByVal FinancYear As String, ByVal DateFrom As String, ByVal DateTo As String, ByVal inv As Integer, ByVal DetailCode2 As Integer,
                                ByVal UserS As String, ByVal PassS As String, ByVal UserD As String, ByVal PassD As String, ByVal ErrLevel As Short) As String
        errmsg = ""
        Try
            Using S As SqlConnection = SyncCn(ServerS, DbS, UserS, PassS), D As SqlConnection = SyncCn(ServerD, DbD, UserD, PassD)
                Dim Cols As DataTable = SyncRows(S, "Select C.TABLE_SCHEMA, C.TABLE_NAME, C.COLUMN_NAME From INFORMATION_SCHEMA.COLUMNS C Join INFORMATION_SCHEMA.TABLES T" &
                                                   " On T.TABLE_SCHEMA = C.TABLE_SCHEMA And T.TABLE_NAME = C.TABLE_NAME Where T.TABLE_TYPE = 'BASE TABLE'")
                ' The key is "schema.table". With Only, the table name must be listed
                ' (case-insensitive); otherwise AllObjects, or a FinancYear column, selects the
                ' table.
                Dim Tables = Cols.Rows.Cast(Of DataRow).GroupBy(Function(R) R("TABLE_SCHEMA").ToString & "." & R("TABLE_NAME").ToString).
                                 Where(Function(G) If(Only IsNot Nothing, Only.Contains(G.First()("TABLE_NAME").ToString, StringComparer.OrdinalIgnoreCase),
                                                      AllObjects OrElse G.Any(Function(R) String.Compare(R("COLUMN_NAME").ToString, "FinancYear", True) = 0))).ToList
                ' Array.FindIndex gives each table its position in Only, so the copy follows the
                ' listed order.
                If Only IsNot Nothing Then Tables = Tables.OrderBy(Function(G) Array.FindIndex(Only, Function(N) String.Compare(N, G.First()("TABLE_NAME").ToString, True) = 0)).ToList
                For I As Integer = 0 To Tables.Count - 1
                    If worker.CancellationPending Then e.Cancel = True : Return ""
                    worker.ReportProgress(I * 100 \ Math.Max(Tables.Count, 1))
                    ' Column names are lowercased so the Contains checks below ignore case.
                    Dim Names = Tables(I).Select(Function(R) R("COLUMN_NAME").ToString.ToLower).ToList
                    Dim Where As New List(Of String)
                    ' The slots @p0..@p4 are fixed and all five values are always bound, used or
                    ' not. Example: FinancYear and DocDate columns with inv = -1 give "Where
                    ' FinancYear = @p0 And DocDate Between @p1 And @p2".
                    If Names.Contains("financyear") Then Where.Add("FinancYear = @p0")
                    If Names.Contains("docdate") Then Where.Add("DocDate Between @p1 And @p2")
                    If Names.Contains("invcode") And inv <> -1 Then Where.Add("InvCode = @p3")
                    If Names.Contains("detailcode2") And DetailCode2 <> -1 Then Where.Add("DetailCode2 = @p4")
                    If Where.Count = 0 And Not AllObjects And Only Is Nothing Then Continue For
                    ' With no filter column, the whole table is deleted and recopied.
                    Dim Cond As String = If(Where.Count = 0, "", " Where " & String.Join(" And ", Where))
                    ' Example: "dbo.A_AccDocuments" becomes "[dbo].[A_AccDocuments]".
                    Dim Name As String = "[" & Tables(I).Key.Replace(".", "].[") & "]"
                    ' The same array filters both the source SELECT and the DELETE in D, so the
                    ' rows removed match the rows copied.
                    Dim Prms() As Object = {FinancYear, DateConvert.DtoN(DateFrom), DateConvert.DtoN(DateTo), inv, DetailCode2}
                    ' The source rows are read in full, before D's transaction begins.
                    Dim Rows As DataTable = SyncRows(S, "Select * From " & Name & Cond, Prms)
                    ' Delete and insert share one transaction per table; disposing an uncommitted
                    ' SqlTransaction rolls it back. Tables committed earlier stay copied.
                    Using T As SqlTransaction = D.BeginTransaction
                        Dim Del As New SqlCommand("Delete From " & Name & Cond, D, T) With {.CommandTimeout = 0}
                        For P As Integer = 0 To Prms.Length - 1
                            Del.Parameters.AddWithValue("@p" & P, Prms(P))
                        Next
                        Del.ExecuteNonQuery()
                        ' Identity is looked up in S. The source's identity values are kept only
                        ' with IDENTITY_INSERT on.
                        Dim Ident As Boolean = SyncRows(S, "Select 1 From sys.identity_columns Where object_id = OBJECT_ID(@p0)", Name).Rows.Count > 0
                        ' SQL Server allows IDENTITY_INSERT on for one table per session, so it is
                        ' turned off again before the next table.
                        If Ident Then Call New SqlCommand("Set Identity_Insert " & Name & " On", D, T).ExecuteNonQuery()
                        ' The column list comes from the source rows, so D must have every one of
                        ' those columns; SyncSchema can add the missing ones. Each value binds to
                        ' @c plus the column's ordinal.
                        Dim Ins As New SqlCommand("Insert Into " & Name & " ([" & String.Join("], [", Rows.Columns.Cast(Of DataColumn).Select(Function(C) C.ColumnName)) & "]) Values (" &
                                                  String.Join(", ", Rows.Columns.Cast(Of DataColumn).Select(Function(C) "@c" & C.Ordinal)) & ")", D, T) With {.CommandTimeout = 0}
                        For Each Row As DataRow In Rows.Rows
                            ' One command is reused and its parameters rebuilt for each row, so
                            ' there is one round trip per row.
                            Ins.Parameters.Clear()
                            For Each C As DataColumn In Rows.Columns
                                Ins.Parameters.AddWithValue("@c" & C.Ordinal, Row(C))
                            Next
                            Ins.ExecuteNonQuery()
                        Next
                        If Ident Then Call New SqlCommand("Set Identity_Insert " & Name & " Off", D, T).ExecuteNonQuery()
                        T.Commit()
                    End Using
                Next
            End Using
        Catch Ex As Exception
            ' The same text goes to errmsg, the error stack and the return value.
            errmsg = Ex.Message
            PushErr(Ex.Message, ErrLevel + 1)
            Return Ex.Message
        End Try
        worker.ReportProgress(100)
        Return SyncDone
    End Function
#End Region
End Module
