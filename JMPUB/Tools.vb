' Tools: the forms' helpers: null checks, number formats, key handling, form placement, grid filling, account lookups.
Imports System.Globalization

Public Module Tools
    Public Function NullCheck(ByVal Value As Object, Optional ByVal DefaultValue As Object = "") As Object
        If IsNothing(Value) OrElse IsDBNull(Value) Then Return DefaultValue
        Return Value
    End Function

    ' Clears the error stack; the VB error stays for the handler's message.
    Public Sub err_cls()
        SQLLib.ClearErrors()
    End Sub

    ' The digits of a value: "12 عدد" gives "12".
    Public Function numOnly(ByVal Value As Object) As String
        Return New String(DateConvert.Digits(CStr(NullCheck(Value, ""))).Where(Function(C) C >= "0"c And C <= "9"c).ToArray)
    End Function

    Public Function isCapsLockON() As Boolean
        Return Control.IsKeyLocked(Keys.CapsLock)
    End Function

#Region "Number formats"
    Private Function Fmt(ByVal Value As Object, ByVal Pattern As String) As String
        Dim S As String = UnFmt(Value)
        If Trim(S) = "" Then Return ""
        Return Val(S).ToString(Pattern, CultureInfo.InvariantCulture)
    End Function
    Private Function UnFmt(ByVal Value As Object) As String
        If IsNothing(Value) OrElse IsDBNull(Value) Then Return ""
        Return DateConvert.Digits(Value.ToString).Replace(",", "").Replace("٬", "").Trim
    End Function
    Public Function PriceFormat(ByVal Value As Object) As String
        Return Fmt(Value, "#,##0.##")
    End Function
    Public Function LPriceFormat(ByVal Value As Object) As String
        Return Fmt(Value, "#,##0")
    End Function
    Public Function AmountFormat(ByVal Value As Object) As String
        Return Fmt(Value, "#,##0.###")
    End Function
    Public Function PriceUnFormat(ByVal Value As Object) As String
        Return UnFmt(Value)
    End Function
    Public Function LPriceUnFormat(ByVal Value As Object) As String
        Return UnFmt(Value)
    End Function
    Public Function AmountUnFormat(ByVal Value As Object) As String
        Return UnFmt(Value)
    End Function
#End Region

#Region "Checks"
    ' A code: digits only, not empty.
    Public Function IsNormal(ByVal Value As Object) As Boolean
        Dim S As String = UnFmt(Value)
        Return S <> "" AndAlso S.All(Function(C) Char.IsDigit(C))
    End Function
    Public Function IsInt(ByVal Value As Object) As Boolean
        Dim L As Long
        Return Long.TryParse(UnFmt(Value), L)
    End Function
    Public Function IsValidDate(ByVal DateText As String, Optional ByVal Language As mduRS.enmLanguage = mduRS.enmLanguage.Farsi) As Boolean
        Return DateConvert.DtoN(DateText) > 0
    End Function
    ' A date text in the form "yyyy/mm/dd"; unchanged when it is no valid date.
    Public Function DtoC(ByVal DateText As String) As String
        Dim N As Integer = DateConvert.DtoN(DateText)
        Return If(N > 0, DateConvert.NtoD(N), DateText)
    End Function
    Public Function ConvertArabicToFarsi(ByVal Text As String) As String
        If Text Is Nothing Then Return ""
        Return Text.Replace(ChrW(&H64A), ChrW(&H6CC)).Replace(ChrW(&H649), ChrW(&H6CC)).Replace(ChrW(&H643), ChrW(&H6A9))
    End Function
#End Region

#Region "Keys"
    Private Sub NextControl(ByVal Forward As Boolean)
        ' Mono takes the active form from the window manager; without one it is the form that holds the focus.
        Dim F As Form = If(Form.ActiveForm, Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(X) X.ContainsFocus))
        If F Is Nothing Then Exit Sub
        If F.ActiveMdiChild IsNot Nothing Then F = F.ActiveMdiChild
        Dim C As Control = F.ActiveControl
        While TypeOf C Is ContainerControl AndAlso CType(C, ContainerControl).ActiveControl IsNot Nothing
            C = CType(C, ContainerControl).ActiveControl
        End While
        F.SelectNextControl(C, Forward, True, True, True)
    End Sub

    ' Enter and Down move to the next control, Up to the previous one.
    Public Sub MoveHandle(ByRef KeyCode As Integer, Optional ByVal Shift As Integer = 0)
        Select Case KeyCode
            Case Keys.Enter, Keys.Down : NextControl(True)
            Case Keys.Up : NextControl(False)
        End Select
    End Sub

    ' Filters a typed character by mode (KeyAscii = 0 drops it); Enter is dropped (MoveHandle moves on).
    Public Sub PrgKeyPress(ByRef KeyAscii As Integer, Optional ByVal Mode As mduRS.KeyMode = mduRS.KeyMode.ALL)
        If KeyAscii = 13 Then KeyAscii = 0 : Exit Sub
        If KeyAscii < 32 Then Exit Sub
        Dim C As Char = DateConvert.Digits(ChrW(KeyAscii))
        Select Case Mode
            Case mduRS.KeyMode.Descr
                If C = "'"c Then KeyAscii = 0 Else KeyAscii = AscW(ConvertArabicToFarsi(ChrW(KeyAscii)))
            Case mduRS.KeyMode.Numeric
                KeyAscii = If(Char.IsDigit(C), AscW(C), 0)
            Case mduRS.KeyMode.PrgDate
                KeyAscii = If(Char.IsDigit(C) Or C = "/"c, AscW(C), 0)
            Case mduRS.KeyMode.tNumAndDot
                KeyAscii = If(Char.IsDigit(C) Or C = "."c, AscW(C), 0)
            Case mduRS.KeyMode.NumSign
                KeyAscii = If(Char.IsDigit(C) Or C = "."c Or C = "-"c, AscW(C), 0)
            Case mduRS.KeyMode.SelectOnly
                KeyAscii = 0
        End Select
    End Sub
#End Region

#Region "Forms"
    ' Places the form as the user's profile (Z_LoadFormByProfile, by the form's Tag) says, else centers it.
    Public Sub CFP(ByVal Frm As Form)
        Dim Rs As DataTable = Nothing
        If Val(Frm.Tag) > 0 Then Rs = SQLLib.SelectPrm("Select * From Z_LoadFormByProfile Where OpCode = @p0 And SysCode = @p1 And UserCode = @p2", CInt(Val(Frm.Tag)), objConnect.SystemCode, CInt(Val(MyUserCode)))
        If Rs IsNot Nothing AndAlso Rs.Rows.Count > 0 Then
            Frm.StartPosition = FormStartPosition.Manual
            Frm.Left = Rs.Rows(0)("xleft")
            Frm.Top = Rs.Rows(0)("xtop")
        Else
            CntFrm(Frm)
        End If
    End Sub

    ' Centers the form in its MDI parent's client area, or on the screen.
    Public Sub CntFrm(ByVal Frm As Form)
        ' An MDI child is centred in the MDI area (below the main window's ribbon), other forms on the screen.
        Dim Mdi As Control = If(Frm.MdiParent Is Nothing, Nothing, Frm.MdiParent.Controls.OfType(Of MdiClient).FirstOrDefault)
        Dim Area As Size = If(Mdi IsNot Nothing, Mdi.ClientSize, Screen.PrimaryScreen.WorkingArea.Size)
        Frm.StartPosition = FormStartPosition.Manual
        Frm.Left = Math.Max(0, (Area.Width - Frm.Width) \ 2)
        Frm.Top = Math.Max(0, (Area.Height - Frm.Height) \ 2)
    End Sub

    ' Enables (or disables) the controls of the form whose Tag is GroupTag ("" = all), except those tagged ExceptTag.
    Public Sub GroupEnaDisa(ByVal Frm As Control, ByVal GroupTag As String, ByVal Enable As Boolean, Optional ByVal ExceptTag As String = "")
        For Each C As Control In Frm.Controls
            Dim T As String = If(C.Tag Is Nothing, "", C.Tag.ToString)
            If (GroupTag = "" Or T = GroupTag) And (ExceptTag = "" Or T <> ExceptTag) Then
                If C.HasChildren And GroupTag = "" Then GroupEnaDisa(C, GroupTag, Enable, ExceptTag) Else C.Enabled = Enable
            End If
        Next
    End Sub

    ' Enables (or disables) all the controls of the form.
    Public Sub DEFrm(ByVal Frm As Form, ByVal Enable As Boolean)
        GroupEnaDisa(Frm, "", Enable)
    End Sub

    ' The form state the user may enter for a record of OldUser: None when refused, View when it is another's record.
    Public Function AllowState(ByVal NState As enmFormState, ByVal OldUser As Integer, ByVal UserCode As Integer, ByVal UserAcR As typAccess, Optional ByVal Silent As Boolean = False) As enmFormState
        Dim Code As Integer
        Select Case NState
            Case enmFormState.Add : If Not UserAcR.IsWrite Then Code = enmMssg.NoWriteAccess
            Case enmFormState.Edit
                If Not UserAcR.IsMod Then
                    Code = enmMssg.enmNoMod
                ElseIf OldUser <> 0 And OldUser <> UserCode And Not UserAcR.IsWriteAll And Not objConnect.DeveloperFlag Then
                    If Not Silent Then Message.Msg("اين سند توسط كاربر ديگري ثبت شده است.")
                    Return enmFormState.View
                End If
            Case enmFormState.View, enmFormState.Find : If Not UserAcR.IsRead Then Code = enmMssg.NoAccess
        End Select
        If Code = 0 Then Return NState
        If Not Silent Then Message.eMsg(Code)
        Return enmFormState.None
    End Function

    Public Function MenuAccess(ByVal UserCode As Integer, ByVal SysCode As Integer, ByVal MenuCode As Integer) As Boolean
        Return UserAccess.AccessRight(UserCode, SysCode, MenuCode).IsRead
    End Function

    ' Registers the system DSN the reports' ODBC connections name, in the ODBC data-source file (unixODBC: ODBCINI, else /etc/odbc.ini).
    Public Function CreateODBCSystemDSN(ByVal ODBCName As String, ByVal ServerName As String, ByVal DatabaseName As String, ByVal Description As String) As Boolean
        Try
            Dim Ini As String = If(Environment.GetEnvironmentVariable("ODBCINI"), "/etc/odbc.ini")
            IO.File.AppendAllText(Ini, vbLf & "[" & ODBCName & "]" & vbLf & "Description=" & Description & vbLf & "Driver=SQL Server" & vbLf &
                                  "Server=" & ServerName & vbLf & "Database=" & DatabaseName & vbLf)
            Return True
        Catch Ex As Exception
            Message.Msg(Ex.Message)
            Return False
        End Try
    End Function

    Public Sub RunCalc()
        Try
            Process.Start(If(Environment.OSVersion.Platform = PlatformID.Unix, "gnome-calculator", "calc.exe"))
        Catch Ex As Exception
            Message.Msg(Ex.Message)
        End Try
    End Sub
#End Region

#Region "Grids (C1 classic flex grid, late bound)"
    ' Fills the grid from the view (or from the SQL itself when TableNameFlag is False), by column names.
    Public Function ReportFGOLE(ByVal viewName As String, ByVal VSList As Object, Optional ByVal Cluase As String = "", Optional ByVal Append As Boolean = False,
                                Optional ByVal TableNameFlag As Boolean = True, Optional ByVal UseSecondCnn As Boolean = False, Optional ByVal pTimeOut As Integer = -1,
                                Optional ByVal ErrLevel As Integer = 1, Optional ByVal Owntrans As IDbTransaction = Nothing, Optional ByVal OrderClause As String = "") As Boolean
        ' A name is read whole; a select is read as a derived table; a procedure with its arguments (no parentheses, unlike a function's) and a batch that declares its variables are run as given.
        If TableNameFlag AndAlso viewName.TrimStart.StartsWith("select", StringComparison.OrdinalIgnoreCase) Then viewName = "(" & viewName & ") V"
        Dim Stmt As Boolean = (Not viewName.Contains("(") AndAlso viewName.Trim.Contains(" ")) OrElse viewName.TrimStart.StartsWith("declare", StringComparison.OrdinalIgnoreCase)
        Dim Sql As String = If(TableNameFlag, If(Stmt, viewName, " Select * From " & viewName) & If(Cluase = "", "", " Where " & Cluase), viewName)
        Dim Rs As DataTable = SQLLib.SelectX(Sql, Owntrans, OrderClause, True, ErrLevel, If(pTimeOut > 0, pTimeOut, 200), UseSecondCnn)
        If SqlError < 0 Then Return False
        Return ReportFGTable(Rs, VSList, Append)
    End Function

    ' Fills the grid from a table, by column names (a column "RowId" gets the row number).
    Public Function ReportFGTable(ByVal Rs As DataTable, ByVal VSList As Object, Optional ByVal Append As Boolean = False, Optional ByVal TableNameFlag As Boolean = True,
                                  Optional ByVal UseSecondCnn As Boolean = False, Optional ByVal pTimeOut As Integer = -1, Optional ByVal ErrLevel As Integer = 1) As Boolean
        Dim R As Integer = If(Append, VSList.Rows, VSList.FixedRows)
        VSList.Rows = R + Rs.Rows.Count
        Dim Names As New List(Of String)
        For C As Integer = 0 To VSList.Cols - 1
            Names.Add(Trim(CStr(NullCheck(VSList.ColKey(C), ""))))
        Next
        For Each Row As DataRow In Rs.Rows
            For C As Integer = 0 To Names.Count - 1
                If Names(C) = "RowId" Then
                    VSList.TextMatrix(R, C) = CStr(R - VSList.FixedRows + 1)
                ElseIf Names(C) <> "" AndAlso Rs.Columns.Contains(Names(C)) Then
                    Dim V As Object = Row(Names(C))
                    If IsDBNull(V) Then
                        VSList.TextMatrix(R, C) = ""
                    ElseIf TypeOf V Is Boolean Then
                        VSList(R, C) = V
                    Else
                        VSList.TextMatrix(R, C) = Trim(V.ToString)
                    End If
                End If
            Next
            R += 1
        Next
        Return True
    End Function

    ' Writes 1, 2, 3... in column 0 of the visible rows.
    Public Function insertRowNumberOLE(ByVal VSFlex As Object) As Double
        Dim N As Integer = 1
        For I As Integer = VSFlex.FixedRows To VSFlex.Rows - 1
            If Not VSFlex.RowHidden(I) Then VSFlex.TextMatrix(I, 0) = CStr(N) : N += 1
        Next
        Return N - 1
    End Function

    ' Keeps an order number typed in (Row, Col) within 1..(number of rows).
    Public Sub validateOrderNoOLE(ByVal VSFlex As Object, ByVal Row As Integer, ByVal Col As Integer)
        Dim Last As Integer = VSFlex.Rows - VSFlex.FixedRows
        Dim V As Integer = Val(VSFlex.TextMatrix(Row, Col))
        If V < 1 Or V > Last Then VSFlex.TextMatrix(Row, Col) = If(V < 1, "", CStr(Last))
    End Sub

    ' Renumbers the order numbers of the column 1, 2, 3... keeping their order; empty cells stay empty.
    Public Sub ordinateOrderNoOLE(ByVal VSFlex As Object, ByVal Col As Integer)
        Dim Rows As New List(Of Integer)
        For I As Integer = VSFlex.FixedRows To VSFlex.Rows - 1
            If Val(VSFlex.TextMatrix(I, Col)) > 0 Then Rows.Add(I)
        Next
        Rows = Rows.OrderBy(Function(I) Val(VSFlex.TextMatrix(I, Col))).ToList
        For N As Integer = 0 To Rows.Count - 1
            VSFlex.TextMatrix(Rows(N), Col) = CStr(N + 1)
        Next
    End Sub
#End Region

#Region "Accounts"
    Private Function Lookup(ByVal Table As String, ByVal CodeCol As String, ByVal DescCol As String, ByVal Code As Object) As String
        If Not IsInt(Code) Then Return ""
        Dim Rs As DataTable = SQLLib.SelectPrm("Select " & DescCol & " From " & Table & " Where " & CodeCol & " = @p0", CLng(Val(UnFmt(Code))))
        If Rs.Rows.Count = 0 Then Return ""
        Return Trim(NullCheck(Rs.Rows(0)(0), "").ToString)
    End Function

    ' Puts the description of the detail account in Desc; False when there is no such account.
    Public Function RetDetailAcc(ByVal Code As Object, ByRef Desc As String) As Boolean
        Desc = Lookup("A_DetailAccIdent", "DetailAccCode", "DetailAccDesc", Code)
        Return Desc <> ""
    End Function
    Public Function RetDetailDesc(ByVal Code As Object, ByRef Desc As String) As Boolean
        Return RetDetailAcc(Code, Desc)
    End Function
    Public Function RetDetailAccOver(ByVal Code As Object) As String
        Return Lookup("A_DetailAccIdent", "DetailAccCode", "DetailAccDesc", Code)
    End Function
    Public Function RetAstAccOver(ByVal Code As Object) As String
        Return Lookup("A_AstAccIdent", "AstAccCode", "AstAccDesc", Code)
    End Function
    Public Function RetTotAccOver(ByVal Code As Object) As String
        Return Lookup("A_TotalAccIdent", "TotalAccCode", "TotalAccDesc", Code)
    End Function

    ' True when the inventory's accounting is closed at the date (day number): before its open period (INA_LastState.CalcFDate).
    Public Function invaccend(ByVal InvCode As Integer, ByVal DateNo As Integer) As Boolean
        Dim Rs As DataTable = SQLLib.SelectPrm("Select CalcFDate From INA_LastState Where InvCode = @p0", InvCode)
        If Rs.Rows.Count = 0 Then Return False
        Return DateNo < Val(NullCheck(Rs.Rows(0)("CalcFDate"), 0).ToString)
    End Function
#End Region
End Module
