' Utility: SQL helpers for the C# parts (over Pub1.MyCn unless a connection is given) and the grid export to Excel.
Imports System.Data.SqlClient

Public NotInheritable Class Utility
    Public Shared UserAccessMode As Integer
    Public Shared UserExistsInUsersFactSave As Integer

    Public Shared ReadOnly Property cnn As SqlConnection
        Get
            Return MyCn
        End Get
    End Property

    ''' <summary>
    ''' Opens the connection when it is not open and leaves it open afterwards, so calls on the
    ''' shared MyCn reuse one open connection. Null entries in Prms are skipped, which lets callers
    ''' pass optional parameters as Nothing. CommandTimeout is 3600 seconds.
    ''' </summary>
    Private Shared Function Command(ByVal Cn As SqlConnection, ByVal Type As CommandType, ByVal Text As String, ByVal Prms() As SqlParameter, Optional ByVal Trans As SqlTransaction = Nothing) As SqlCommand
        If Cn.State <> ConnectionState.Open Then Cn.Open()
        Dim Cmd As New SqlCommand(Text, Cn, Trans) With {.CommandType = Type, .CommandTimeout = 3600}
        If Prms IsNot Nothing Then
            For Each P As SqlParameter In Prms
                If P IsNot Nothing Then Cmd.Parameters.Add(P)
            Next
        End If
        Return Cmd
    End Function

    ' The rows of the SQL.
    Public Shared Function DataAdapter(ByVal Sql As String) As DataTable
        Dim Dt As New DataTable
        Using Cmd As SqlCommand = Command(MyCn, CommandType.Text, Sql, Nothing)
            ' The adapter runs on the connection that Command already opened.
            Call New SqlDataAdapter(Cmd).Fill(Dt)
            ' Clearing detaches the parameters from this command, because a SqlParameter can
            ' belong to only one command's collection at a time. A caller can then pass the same
            ' parameter objects to a later call.
            Cmd.Parameters.Clear()
        End Using
        Return Dt
    End Function

    Public Shared Function ExecuteDataset(ByVal Cn As SqlConnection, ByVal Type As CommandType, ByVal Text As String, ByVal ParamArray Prms() As SqlParameter) As DataSet
        Dim Ds As New DataSet
        Using Cmd As SqlCommand = Command(Cn, Type, Text, Prms)
            ' Each result set of the command becomes one table of the DataSet, in the order the
            ' batch returns them.
            Call New SqlDataAdapter(Cmd).Fill(Ds)
            Cmd.Parameters.Clear()
        End Using
        Return Ds
    End Function

    Public Shared Function ExecuteNonQuery(ByVal Cn As SqlConnection, ByVal Type As CommandType, ByVal Text As String, ByVal ParamArray Prms() As SqlParameter) As Integer
        Using Cmd As SqlCommand = Command(Cn, Type, Text, Prms)
            ' The result is the count of rows affected, which the SQL client reports as -1 for
            ' statements that change no rows.
            ExecuteNonQuery = Cmd.ExecuteNonQuery()
            Cmd.Parameters.Clear()
        End Using
    End Function

    Public Shared Function ExecuteNonQuery(ByVal ConnectionString As String, ByVal Type As CommandType, ByVal Text As String, ByVal ParamArray Prms() As SqlParameter) As Integer
        ' The connection made here is disposed when the Using block ends. A connection string
        ' therefore gets a fresh connection for one command, while the SqlConnection overload
        ' leaves its connection open.
        Using Cn As New SqlConnection(ConnectionString)
            Return ExecuteNonQuery(Cn, Type, Text, Prms)
        End Using
    End Function

    Public Shared Function ExecuteNonQueryWithTrans(ByVal Cn As SqlConnection, ByVal Type As CommandType, ByVal Text As String, ByVal Trans As SqlTransaction, ByVal ParamArray Prms() As SqlParameter) As Integer
        Using Cmd As SqlCommand = Command(Cn, Type, Text, Prms, Trans)
            ' Trans must be the transaction pending on Cn, so the command runs inside it.
            ExecuteNonQueryWithTrans = Cmd.ExecuteNonQuery()
            Cmd.Parameters.Clear()
        End Using
    End Function

    Public Shared Function ExecuteScalar(ByVal Cn As SqlConnection, ByVal Type As CommandType, ByVal Text As String, ByVal ParamArray Prms() As SqlParameter) As Object
        Using Cmd As SqlCommand = Command(Cn, Type, Text, Prms)
            ExecuteScalar = Cmd.ExecuteScalar()
            Cmd.Parameters.Clear()
        End Using
    End Function

    ' Runs a command on MyCn; False (after telling the user) when it fails.
    Public Shared Function ExecutCommand(ByVal Sql As String) As Boolean
        Try
            ' Errors from opening the connection and from running the SQL both land in the Catch
            ' below.
            ExecuteNonQuery(MyCn, CommandType.Text, Sql)
            Return True
        Catch Ex As Exception
            Message.Msg(Ex.Message, MsgBoxStyle.Critical)
            Return False
        End Try
    End Function

    ' The first value of the SQL's result as text ("" when there is none).
    Public Shared Function ReturnStrFromSql(ByVal Sql As String) As String
        ' ExecuteScalar gives the first column of the first row. It returns Nothing when there are
        ' no rows and DBNull when that value is null, and both of these become "".
        Dim V As Object = ExecuteScalar(MyCn, CommandType.Text, Sql)
        Return If(V Is Nothing OrElse IsDBNull(V), "", V.ToString)
    End Function

    ' The server's date as Persian text "yyyy/mm/dd".
    Public Shared Function GetDateNow() As String
        Return SQLLib.SSDate()
    End Function

    Public Shared Function NullCheck(ByVal Value As Object, ByVal DefaultValue As Object) As Object
        Return Tools.NullCheck(Value, DefaultValue)
    End Function

    Public Shared Function Seprator(ByVal Value As Decimal) As String
        Return Value.ToString("#,##0", Globalization.CultureInfo.InvariantCulture)
    End Function

    ' Writes the rows the grid is bound to (DataTable, DataView or DataSet) as an Excel sheet and opens it.
    Public Shared Sub showExcel(ByVal Grid As Object, ByVal SelectedOnly As Boolean)
        Dim Src As Object = Grid.DataSource
        ' A DataView is copied with ToTable, which keeps only the rows of its filter in its sort
        ' order. A DataSet gives its first table. Any other source gives Nothing, and nothing is
        ' written.
        Dim Dt As DataTable = If(TypeOf Src Is DataView, CType(Src, DataView).ToTable, If(TypeOf Src Is DataSet, CType(Src, DataSet).Tables(0), TryCast(Src, DataTable)))
        If Dt Is Nothing Then Exit Sub
        Dim X As New Text.StringBuilder("<?xml version=""1.0""?><?mso-application progid=""Excel.Sheet""?><Workbook xmlns=""urn:schemas-microsoft-com:office:spreadsheet"" xmlns:ss=""urn:schemas-microsoft-com:office:spreadsheet""><Worksheet ss:Name=""Sheet1"" ss:RightToLeft=""1""><Table>")
        ' A cell is typed Number only for numeric values that are not strings, so a text column
        ' holding "012" stays String and keeps its leading zero. Escape replaces the XML special
        ' characters, such as < and &.
        Dim Cell = Function(V As Object) "<Cell><Data ss:Type=""" & If(IsNumeric(V) AndAlso Not TypeOf V Is String, "Number", "String") & """>" & Security.SecurityElement.Escape(If(IsDBNull(V), "", V.ToString)) & "</Data></Cell>"
        X.Append("<Row>")
        For Each C As DataColumn In Dt.Columns
            ' The header row uses each column's Caption, which is the column name unless a caption
            ' was set.
            X.Append(Cell(C.Caption))
        Next
        X.Append("</Row>")
        For Each R As DataRow In Dt.Rows
            X.Append("<Row>")
            ' ItemArray lists the values in column order, so each cell falls under its header.
            For Each V As Object In R.ItemArray
                X.Append(Cell(V))
            Next
            X.Append("</Row>")
        Next
        X.Append("</Table></Worksheet></Workbook>")
        ' The file name carries the time to the second, so two exports within the same second
        ' write to the same file.
        Dim File As String = IO.Path.Combine(IO.Path.GetTempPath, "Export" & Now.ToString("yyyyMMddHHmmss") & ".xls")
        IO.File.WriteAllText(File, X.ToString, Text.Encoding.UTF8)
        Process.Start(File)
    End Sub
End Class
