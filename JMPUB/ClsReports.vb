' ClsReports: the report generator's engine over its field grid (C1 classic flex grid, late bound) and the report's
' fields (Z_vwReportField rows). Grid columns: 0 checked, 1 persian name, 3 operator, 4 value, 5 second value, 6 order
' type, 7 order number, 9 field id, 10 type, 11 second value text, 12 operator id, 13 parameter value, 14 condition text,
' 17 search code. Operators: Z_ReportOperator (operatorID, typeID, operatorDesc, operatorSign, valueCount).
Public Class ClsReports
    Public rsReport As DataTable
    Public rsOperator As New DataTable
    Public collock(100) As Boolean
    Public fieldIsSelected As Boolean
    Public operatorIsSelected As Boolean
    Public fieldType As Integer
    Public comboSql As Boolean
    Public columnName() As String
    Public fieldComboText As DataTable
    ' Preset values "@@Name = value and @@Name2 = value2" for the fields of those names.
    Public StrDefValuParam As String = ""

#Region "Grid access"
    ' A member of the grid library's enum (CellPropertySettings, CellCheckedSettings), found by name in the grid's assembly.
    Private Shared Function Setting(ByVal Grid As Object, ByVal EnumName As String, ByVal Member As String) As Object
        Return [Enum].Parse(Grid.GetType.Assembly.GetTypes().First(Function(T) T.IsEnum AndAlso T.Name = EnumName), Member)
    End Function
    Private Shared Function IsChecked(ByVal Grid As Object, ByVal Row As Integer) As Boolean
        Return CInt(Grid.Cell(Setting(Grid, "CellPropertySettings", "flexcpChecked"), Row, 0, Row, 0)) = CInt(Setting(Grid, "CellCheckedSettings", "flexChecked"))
    End Function
    Private Shared Sub SetChecked(ByVal Grid As Object, ByVal Row As Integer, ByVal Value As Boolean)
        Grid.Cell(Setting(Grid, "CellPropertySettings", "flexcpChecked"), Row, 0, Row, 0) = Setting(Grid, "CellCheckedSettings", If(Value, "flexChecked", "flexUnchecked"))
    End Sub
    Private Shared Function Cell(ByVal Grid As Object, ByVal Row As Integer, ByVal Col As Integer) As String
        Return Trim(CStr(Tools.NullCheck(Grid.TextMatrix(Row, Col), "")))
    End Function
    Private Shared Function Field(ByVal Grid As Object, ByVal Rs As DataTable, ByVal Row As Integer) As DataRow
        If Rs Is Nothing OrElse Val(Cell(Grid, Row, 9)) = 0 Then Return Nothing
        Dim R() As DataRow = Rs.Select("id = " & Val(Cell(Grid, Row, 9)))
        Return If(R.Length > 0, R(0), Nothing)
    End Function
    Private Shared Function Txt(ByVal R As DataRow, ByVal Col As String) As String
        If R Is Nothing OrElse Not R.Table.Columns.Contains(Col) Then Return ""
        Return Trim(Tools.NullCheck(R(Col), "").ToString)
    End Function
    ' The operators of a type (all types when 0), or the one operator OpId of it.
    Private Shared Function Operators(Optional ByVal TypeId As Integer = 0, Optional ByVal OpId As Integer = 0) As DataTable
        Return SQLLib.SelectPrm("Select * From Z_ReportOperator Where (@p0 = 0 Or typeID = @p0) And (@p1 = 0 Or operatorID = @p1) Order By operatorID", TypeId, OpId)
    End Function
    Private Shared Function IsDate(ByVal TypeId As Integer) As Boolean
        Return TypeId = 4 Or TypeId = 5
    End Function
    Private Shared Function IsNumber(ByVal TypeId As Integer) As Boolean
        Return TypeId = 1 Or TypeId = 3
    End Function
#End Region

    ' Writes the report's fields into the grid rows (the grid already has one row per field).
    Public Sub specifyParamField(ByVal Grid As Object, ByVal Rs As DataTable)
        Dim Row As Integer = Grid.FixedRows
        For Each R As DataRow In Rs.Rows
            If Row >= Grid.Rows Then Grid.Rows = Row + 1
            Grid.TextMatrix(Row, 1) = Txt(R, "persianName")
            Grid.TextMatrix(Row, 6) = If(Txt(R, "orderTypeDesc") <> "", Txt(R, "orderTypeDesc"), If(Val(Txt(R, "orderType")) = 0, "", Txt(R, "orderType")))
            Grid.TextMatrix(Row, 7) = If(Val(Txt(R, "orderNo")) > 0, Txt(R, "orderNo"), "")
            Grid.TextMatrix(Row, 9) = Txt(R, "id")
            Grid.TextMatrix(Row, 10) = Txt(R, "typeId")
            Grid.TextMatrix(Row, 17) = Txt(R, "searchFieldType")
            Row += 1
        Next
    End Sub

    ' Puts each field's default operator (defaultOperatorId, or operatorId in the view) in columns 3 (text) and 12 (id).
    Public Sub showDefaultOperators(ByVal Grid As Object, ByVal Rs As DataTable)
        Dim Ops As DataTable = Operators()
        For Row As Integer = Grid.FixedRows To Grid.Rows - 1
            Dim F As DataRow = Field(Grid, Rs, Row)
            Dim OpId As Integer = If(F Is Nothing, 0, Val(Txt(F, "defaultOperatorId") & Txt(F, "operatorId")))
            If OpId = 0 Then Continue For
            Dim O() As DataRow = Ops.Select("operatorID = " & OpId & " And typeID = " & Val(Txt(F, "typeId")))
            If O.Length = 0 Then Continue For
            Grid.TextMatrix(Row, 12) = Txt(O(0), "operatorID")
            Grid.TextMatrix(Row, 3) = Txt(O(0), "operatorDesc")
        Next
    End Sub

    ' The value of a field's default: the preset of StrDefValuParam, else its defaultValue run as an SQL expression.
    Private Function DefaultOf(ByVal F As DataRow) As String
        Dim Name As String = Txt(F, "fieldName").TrimStart("@"c)
        For Each Part As String In Split(StrDefValuParam, " and ", , CompareMethod.Text)
            Dim P() As String = Part.Split("="c)
            If P.Length = 2 AndAlso String.Compare(Trim(P(0)).TrimStart("@"c), Name, True) = 0 Then Return Trim(P(1))
        Next
        Dim Def As String = Txt(F, "defaultValue")
        If Def = "" Then Return ""
        Dim Dt As DataTable = SQLLib.SelectX("Select " & Def, ErrLevel:=1)
        If SqlError < 0 Or Dt.Rows.Count = 0 Then
            SQLLib.ClearErrors()
            Return Def
        End If
        Return Trim(Tools.NullCheck(Dt.Rows(0)(0), "").ToString)
    End Function

    ' Gives the fields with no value their default and builds the conditions of those that have one.
    Public Sub fillConditions(ByVal Grid As Object, ByVal Rs As DataTable, ByVal txtRecordNumber As Object, ByVal reportTitle As Object)
        For Row As Integer = Grid.FixedRows To Grid.Rows - 1
            Dim F As DataRow = Field(Grid, Rs, Row)
            If F Is Nothing Then Continue For
            If Cell(Grid, Row, 4) = "" Or (Cell(Grid, Row, 4) = Txt(F, "defaultValue") And Not IsChecked(Grid, Row)) Then
                Dim V As String = DefaultOf(F)
                If V = "" Then Continue For
                Grid.TextMatrix(Row, 4) = If(IsDate(Val(Txt(F, "typeId"))) AndAlso DateConvert.DtoN(V) < 0, DateConvert.NtoD(V), V)
            End If
            SetChecked(Grid, Row, True)
            makeRowCondition(Row, Grid, Rs, txtRecordNumber, reportTitle)
        Next
        makeRepTitle(Grid, reportTitle)
    End Sub

    ' Shows a field by its DynamicName (when it has one) while it is checked.
    Public Sub updateDynamicNames(ByVal Grid As Object, ByVal Rs As DataTable)
        For Row As Integer = Grid.FixedRows To Grid.Rows - 1
            Dim F As DataRow = Field(Grid, Rs, Row)
            If F Is Nothing OrElse Txt(F, "DynamicName") = "" Then Continue For
            Grid.TextMatrix(Row, 1) = If(IsChecked(Grid, Row), Txt(F, "DynamicName"), Txt(F, "persianName"))
        Next
    End Sub

    ' After the value of Row changed: the fields whose defaultValue names it (@@fieldName) get their default again.
    Public Sub updateDynamicDefaults(ByVal Row As Integer, ByVal Grid As Object, ByVal Rs As DataTable)
        Dim Src As DataRow = Field(Grid, Rs, Row)
        If Src Is Nothing Then Exit Sub
        Dim Key As String = "@@" & Txt(Src, "fieldName").TrimStart("@"c)
        Dim Value As String = Cell(Grid, Row, 13)
        For R As Integer = Grid.FixedRows To Grid.Rows - 1
            Dim F As DataRow = Field(Grid, Rs, R)
            If F Is Nothing OrElse R = Row OrElse InStr(Txt(F, "defaultValue"), Key, CompareMethod.Text) = 0 Then Continue For
            Dim Dt As DataTable = SQLLib.SelectPrm("Select " & Replace(Txt(F, "defaultValue"), Key, "@p0", , , CompareMethod.Text), Value)
            If SqlError < 0 Or Dt.Rows.Count = 0 Then SQLLib.ClearErrors() : Continue For
            Grid.TextMatrix(R, 4) = Trim(Tools.NullCheck(Dt.Rows(0)(0), "").ToString)
        Next
    End Sub

    ' Makes Row the current field: its type, its operators (editor of column 3) and its values' list (comboSql).
    Public Sub setCurrentField(ByVal Row As Integer, ByVal Grid As Object, ByVal Rs As DataTable)
        Dim F As DataRow = Field(Grid, Rs, Row)
        fieldIsSelected = F IsNot Nothing
        If F Is Nothing Then Exit Sub
        fieldType = Val(Txt(F, "typeId"))
        comboSql = Txt(F, "comboSql") <> ""
        collock(4) = Txt(F, "FixeDefault") = "True" Or Txt(F, "FixeDefault") = "1"
        rsOperator = Operators(fieldType)
        Dim Ops As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .DisplayMember = "operatorDesc", .ValueMember = "operatorID", .DataSource = rsOperator}
        Grid.ColumnCollection(3).Editor = Ops
        Dim Values As ComboBox = Nothing
        If comboSql Then
            Values = New ComboBox
            For Each R As DataRow In SQLLib.SelectX(Txt(F, "comboSql"), ErrLevel:=1).Rows
                Values.Items.Add(String.Join("\", R.ItemArray.Select(Function(V) Trim(Tools.NullCheck(V, "").ToString))))
            Next
        End If
        Grid.ColumnCollection(4).Editor = Values
        Grid.ColumnCollection(5).Editor = Values
        operatorsCombo_Change(Grid)
    End Sub

    ' After the operator of the current row changed: rsOperator holds it, and the second value is open only for BETWEEN.
    Public Sub operatorsCombo_Change(ByVal Grid As Object)
        Dim Op As Integer = Val(Cell(Grid, Grid.Row, 12))
        rsOperator = Operators(Val(Cell(Grid, Grid.Row, 10)), If(Op = 0, -1, Op))
        operatorIsSelected = rsOperator.Rows.Count > 0
        collock(5) = Not (operatorIsSelected AndAlso Val(Txt(rsOperator.Rows(0), "valueCount")) > 1)
        If operatorIsSelected Then Grid.TextMatrix(Grid.Row, 3) = Txt(rsOperator.Rows(0), "operatorDesc")
    End Sub

    ' Row's parameter value (column 13) and condition text (column 14) from its operator and values; the row joins the title checked.
    Public Sub makeRowCondition(ByVal Row As Integer, ByVal Grid As Object, ByVal Rs As DataTable, ByVal txtRecordNumber As Object, ByVal reportTitle As Object)
        Dim F As DataRow = Field(Grid, Rs, Row)
        Dim V1 As String = Cell(Grid, Row, 4), V2 As String = Cell(Grid, Row, 5)
        Dim TypeId As Integer = If(F Is Nothing, 0, Val(Txt(F, "typeId")))
        Grid.TextMatrix(Row, 13) = If(IsDate(TypeId) AndAlso DateConvert.DtoN(V1) > 0, CStr(DateConvert.DtoN(V1)), V1)
        If V2 <> "" Then Grid.TextMatrix(Row, 11) = V2
        Dim Text As String = Cell(Grid, Row, 1) & " " & Cell(Grid, Row, 3) & " " & V1
        If V2 <> "" And Not collock(5) Then Text &= " تا " & V2
        Grid.TextMatrix(Row, 14) = Trim(Text)
        SetChecked(Grid, Row, True)
        makeRepTitle(Grid, reportTitle)
    End Sub

    ' The report title: the condition texts of the checked rows.
    Public Sub makeRepTitle(ByVal Grid As Object, ByVal reportTitle As Object)
        Dim Parts As New List(Of String)
        For Row As Integer = Grid.FixedRows To Grid.Rows - 1
            If IsChecked(Grid, Row) And Cell(Grid, Row, 14) <> "" Then Parts.Add(Cell(Grid, Row, 14))
        Next
        reportTitle.Text = If(Parts.Count = 0, " ", String.Join(" - ", Parts))
    End Sub

    ' After the order type (column 6) changed: an ordered field gets the next order number, an unordered one none.
    Public Sub checkForOrderNo(ByVal Grid As Object, ByVal Row As Integer, ByVal Col As Integer)
        If Cell(Grid, Row, 6) = "" Then
            Grid.TextMatrix(Row, 7) = ""
        ElseIf Val(Cell(Grid, Row, 7)) = 0 Then
            Dim Last As Integer
            For R As Integer = Grid.FixedRows To Grid.Rows - 1
                Last = Math.Max(Last, CInt(Val(Cell(Grid, R, 7))))
            Next
            Grid.TextMatrix(Row, 7) = CStr(Last + 1)
        End If
        Tools.ordinateOrderNoOLE(Grid, 7)
    End Sub

    Public Sub hideAllComponent(ByVal Grid As Object)
        Grid.Enabled = False
    End Sub

    ' The Default button: the report's default operators and values again.
    Public Sub GetOldUserValueOLE(ByVal Grid As Object, ByVal ReportId As Integer, ByVal SysCode As Integer, ByVal UserCode As Object, ByVal reportTitle As Object, ByVal chkSuppDetail As Object)
        Dim Rs As DataTable = SQLLib.SelectPrm("Select * From Z_vwReportField Where reportId = @p0 Order By fieldClass Desc, sequence", ReportId)
        For Row As Integer = Grid.FixedRows To Grid.Rows - 1
            Grid.TextMatrix(Row, 4) = "" : Grid.TextMatrix(Row, 5) = "" : Grid.TextMatrix(Row, 13) = "" : Grid.TextMatrix(Row, 14) = ""
            SetChecked(Grid, Row, False)
        Next
        showDefaultOperators(Grid, Rs)
        fillConditions(Grid, Rs, Nothing, reportTitle)
        If rsReport IsNot Nothing AndAlso rsReport.Rows.Count > 0 Then chkSuppDetail.Checked = Txt(rsReport.Rows(0), "suppDetail") = "True"
    End Sub

#Region "Queries"
    ' SQL of a checked row, or "" (function parameters, named @..., are not conditions).
    Private Function Condition(ByVal Grid As Object, ByVal Rs As DataTable, ByVal Row As Integer) As String
        Dim F As DataRow = Field(Grid, Rs, Row)
        If F Is Nothing OrElse Txt(F, "fieldName").StartsWith("@") OrElse Not IsChecked(Grid, Row) OrElse Cell(Grid, Row, 4) = "" Then Return ""
        Dim TypeId As Integer = Val(Txt(F, "typeId"))
        Dim Quote = Function(V As String) As String
                        If IsDate(TypeId) AndAlso DateConvert.DtoN(V) > 0 Then Return CStr(DateConvert.DtoN(V))
                        If IsNumber(TypeId) AndAlso IsNumeric(V) Then Return CStr(Val(V))
                        Return "N'" & Replace(V, "'", "''") & "'"
                    End Function
        Dim O() As DataRow = Operators(TypeId).Select("operatorID = " & Val(Cell(Grid, Row, 12)))
        Dim Sign As String = If(O.Length > 0, Txt(O(0), "operatorSign"), "=")
        If Sign = "" Then Sign = "="
        Dim Name As String = Txt(F, "fieldName")
        Select Case UCase(Sign)
            Case "BETWEEN" : Return Name & " BETWEEN " & Quote(Cell(Grid, Row, 4)) & " AND " & Quote(If(Cell(Grid, Row, 5) = "", Cell(Grid, Row, 4), Cell(Grid, Row, 5)))
            Case "LIKE", "NOT LIKE" : Return Name & " " & Sign & " N'%" & Replace(Cell(Grid, Row, 4), "'", "''") & "%'"
            Case "IN", "NOT IN" : Return Name & " " & Sign & " (" & String.Join(",", Cell(Grid, Row, 4).Split(","c).Select(Function(V) Quote(Trim(V)))) & ")"
        End Select
        Return Name & " " & Sign & " " & Quote(Cell(Grid, Row, 4))
    End Function

    ' SELECT over Source: the fields as columns when ForView (their persian names go to columnName), the checked
    ' rows' conditions, TOP n when Check1 is checked, the order numbers unless ForReturn (a query to nest).
    Private Function MakeSelect(ByVal Source As String, ByVal Grid As Object, ByVal Rs As DataTable, ByVal Check1 As Object, ByVal txtRecordNumber As Object,
                                ByVal ForView As Boolean, ByVal WithWhere As Boolean, ByVal ForReturn As Boolean) As String
        Dim Cols As New List(Of String), Names As New List(Of String), Conds As New List(Of String), Orders As New SortedList(Of Double, String)
        For Row As Integer = Grid.FixedRows To Grid.Rows - 1
            Dim F As DataRow = Field(Grid, Rs, Row)
            If F Is Nothing OrElse Txt(F, "fieldName").StartsWith("@") Then Continue For
            If Not Cols.Contains(Txt(F, "fieldName")) Then Cols.Add(Txt(F, "fieldName")) : Names.Add(Txt(F, "persianName"))
            Dim C As String = Condition(Grid, Rs, Row)
            If C <> "" Then Conds.Add("(" & C & ")")
            If Val(Cell(Grid, Row, 7)) > 0 And Not Orders.ContainsKey(Val(Cell(Grid, Row, 7))) Then Orders.Add(Val(Cell(Grid, Row, 7)), Txt(F, "fieldName") & If(Cell(Grid, Row, 6) = "2" Or UCase(Cell(Grid, Row, 6)).StartsWith("DESC") Or Cell(Grid, Row, 6).StartsWith("نزول"), " DESC", ""))
        Next
        columnName = If(ForView, Names.ToArray, Nothing)
        Dim Sql As String = "SELECT " & If(Check1 IsNot Nothing AndAlso Check1.Checked AndAlso Val(txtRecordNumber.Text) > 0, "TOP " & CInt(Val(txtRecordNumber.Text)) & " ", "") &
                            If(ForView And Cols.Count > 0, String.Join(", ", Cols), "*") & " FROM " & Source
        If WithWhere And Conds.Count > 0 Then Sql &= " WHERE " & String.Join(" AND ", Conds)
        If Not ForReturn And Orders.Count > 0 Then Sql &= " ORDER BY " & String.Join(", ", Orders.Values)
        Return Sql
    End Function

    Public Function makeViewFilterString(ByVal Grid As Object, ByVal Rs As DataTable, ByVal Check1 As Object, ByVal txtRecordNumber As Object,
                                         ByVal ForView As Boolean, ByVal WithWhere As Boolean, ByVal ForReturn As Boolean) As String
        Return MakeSelect(Txt(rsReport.Rows(0), "viewName"), Grid, Rs, Check1, txtRecordNumber, ForView, WithWhere, ForReturn)
    End Function

    ' As makeViewFilterString over the report's table function: its parameters (fields named @...) in sequence order,
    ' each the value of its row (NULL when unchecked), the function aliased by its own name.
    Public Function makeFunctionFilterString(ByVal Grid As Object, ByVal Rs As DataTable, ByVal Check1 As Object, ByVal txtRecordNumber As Object,
                                             ByVal ForView As Boolean, ByVal WithWhere As Boolean, ByVal ForReturn As Boolean) As String
        Dim Prms As New SortedList(Of Double, String)
        For Row As Integer = Grid.FixedRows To Grid.Rows - 1
            Dim F As DataRow = Field(Grid, Rs, Row)
            If F Is Nothing OrElse Not Txt(F, "fieldName").StartsWith("@") Then Continue For
            Dim V As String = If(IsChecked(Grid, Row) And Cell(Grid, Row, 13) <> "", "N'" & Replace(Cell(Grid, Row, 13), "'", "''") & "'", "NULL")
            Dim Key As Double = Val(Txt(F, "sequence")) + Row / 10000
            Prms.Add(Key, V)
        Next
        Dim Fn As String = Txt(rsReport.Rows(0), "viewName")
        Return MakeSelect(Fn & "(" & String.Join(", ", Prms.Values) & ") " & Fn.Substring(Fn.LastIndexOf("."c) + 1), Grid, Rs, Check1, txtRecordNumber, ForView, WithWhere, ForReturn)
    End Function
#End Region
End Class
