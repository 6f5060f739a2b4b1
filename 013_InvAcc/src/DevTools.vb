' Shared helpers for the inventory-accounting client. They fill and save C1FlexGrid and DevExpress
' grids from SQL Server, build INSERT and parameterised commands, run the startup sequence, and
' supply status-bar, form-layout, report and XML-export utilities. The startup sequence reads
' Config.mdb, opens Pub1.MyCn and MyCn2, checks the user's password and system access, and loads
' the branch, goods and detail-account suggestion tables. MakeConnection must run first, because
' it calls SqlConnection, and most later queries here run through SQLLib or ParamCommand on those
' connections. Failures are mostly pushed onto the SQLLib error stack with PushErr and shown by
' QueryErrors, which drains that stack into the Errdlg list before showing the dialog.
Imports JMPUB
Imports JMPUB.Pub1
Imports System.IO
Imports System.Data.SqlClient
Imports C1.Win.C1Ribbon
Imports System.Data.Common
Imports System.Text
Imports System.Runtime.InteropServices
Imports DevExpress.Utils
Imports DevExpress.XtraGrid


Public Module DevTools
    ' Delcare Variables
    Public Property DashBoardDataSourceName As String
    Public Property DashBoardDataSourceComponentName As String
    Public Property DashBoardQuery As String
    Public Property DashboardDataSource As DataTable
    Public Property DashboardPersianFieldsName As DataTable

    ''' <summary>
    ''' Filled by MakeConnection. CostCenterSuggestTable refers to the same DataTable as
    ''' Pub1.ABranch. The other two tables hold "code | name" strings for goods with a batch flag
    ''' and for detail accounts.
    ''' </summary>
    Public CostCenterSuggestTable As DataTable
    Public GoodTextSuggestTable As DataTable
    Public DetailTextSuggestTable As DataTable

    Public GridDragTrans As C1.Win.C1FlexGrid.C1FlexGrid = Nothing
#Region "Grid Working Functions"
    ''' <summary>
    ''' Fills a C1FlexGrid from a view or a full query. Each grid column with a non-blank Name is
    ''' matched to the result column of the same trimmed name. Returns True on success, and also on
    ''' an empty result when ErrLevel &gt; 0.
    ''' </summary>
    Function ReportFGOLEFlex(ByRef viewName As String,
                            ByRef VSList As C1.Win.C1FlexGrid.C1FlexGrid,
                            Optional ByRef Cluase As String = "",
                            Optional ByRef Append As Boolean = False,
                            Optional ByRef TableNameFlag As Boolean = True,
                            Optional ByRef UseSecondCnn As Boolean = False,
                            Optional pTimeOut As Int16 = -1,
                            Optional ByRef ErrLevel As Short = 1,
                            Optional ByRef Owntrans As IDbTransaction = Nothing,
                            Optional ByRef OrderClause As String = "",
                            Optional ByVal GroupsCount As Integer = 0) As Boolean
        On Error GoTo Err_

        ReportFGOLEFlex = False

        Dim Flx_RowNo, Col As Integer
        Dim TempStr As String
        Dim rs As DataTable

        If Not Append Then
            ' A fresh load writes below the fixed rows plus GroupsCount reserved rows. For
            ' example, 1 fixed row and 2 groups puts the first data row at index 3.
            Flx_RowNo = VSList.Rows.Fixed + GroupsCount
        Else
            ' Append starts at Rows.Count minus the fixed count. With 1 fixed row and 10 rows in
            ' the grid, writing starts at index 9.
            Flx_RowNo = VSList.Rows.Count - VSList.Rows.Fixed
        End If

        ' With TableNameFlag, viewName is wrapped in SELECT * with an optional WHERE built from
        ' Cluase. Otherwise viewName must already be a complete statement. In both cases
        ' OrderClause is appended after it.
        If TableNameFlag Then
            TempStr = " Select * From " & viewName + IIf(Cluase = "", "", " Where " & Cluase)
        Else
            TempStr = viewName
        End If

        If OrderClause <> "" Then
            TempStr = TempStr + " ORDER BY  " + OrderClause
        End If

        If pTimeOut >= 0 Then
        End If
        ' The second-connection path passes a fixed argument list to SelectX. The normal path
        ' passes only ErrLevel and the caller's transaction.
        If UseSecondCnn = True Then
            rs = SQLLib.SelectX(TempStr, Owntrans, "", True, ErrLevel, 200, True, False, 3600)
        Else
            rs = SQLLib.SelectX(TempStr, ErrLevel:=ErrLevel, Owntrans:=Owntrans)
        End If
        ' An empty result trims the grid back to its fixed rows, so the old data is cleared even
        ' in append mode.
        If rs.Rows.Count = 0 Then
            If ErrLevel > 0 Then
                ReportFGOLEFlex = True
            End If
            VSList.Rows.Count = VSList.Rows.Fixed
            VSList.Redraw = True
            Return ReportFGOLEFlex
        End If
        ' Redraw stays off while rows are written. Each exit below, including the error handler,
        ' turns it back on.
        VSList.Redraw = False
        ' The grid is sized to the result plus the starting offset. It grows further inside the
        ' loop for every node row that has to be skipped.
        VSList.Rows.Count = rs.Rows.Count + Flx_RowNo

        Dim Rw, ThisRowSearchCount As Integer
        Dim S As String
        Rw = Flx_RowNo
        ThisRowSearchCount = 1
        ' Each result row goes into grid row Rw. A column named RowId gets the running counter
        ' ThisRowSearchCount instead of data. Other named columns get the trimmed value, or an
        ' empty string for NULL, and unnamed columns are not touched.
        For Each row As DataRow In rs.Rows
            Dim SearchNodeForward As Boolean = True
            For Col = 0 To VSList.Cols.Count - 1
                If Trim(VSList.Cols(Col).Name) <> "" Then
                    If Trim(VSList.Cols(Col).Name) = "RowId" Then
                        VSList(Rw, Col) = ThisRowSearchCount
                    ElseIf Not IsDBNull(row(Trim(VSList.Cols(Col).Name))) Then
                        S = Trim(row(Trim(VSList.Cols(Col).Name)))
                        VSList(Rw, Col) = S
                    Else
                        VSList(Rw, Col) = ""
                    End If
                End If
            Next Col
            ' Moves Rw on to the next writable row. The bound is fixed when the loop starts.
            ' Trace: row 5 is written and is not a node, so Rw becomes 6 and the counter rises.
            ' Row 6 is a node, so Rw becomes 7 and the grid gains a row to make up for it. Row 7
            ' is not a node, so the loop exits and the next result row goes to 7.
            For iRw = Rw To VSList.Rows.Count - 1
                If VSList.Rows(iRw).IsNode And VSList.Rows.Count > VSList.Rows.Fixed Then
                    Rw = Rw + 1
                    VSList.Rows.Count = VSList.Rows.Count + 1
                Else
                    If SearchNodeForward Then
                        Rw = Rw + 1
                        ThisRowSearchCount = ThisRowSearchCount + 1
                        SearchNodeForward = False
                    Else
                        Exit For
                    End If
                End If
            Next
        Next row

        rs.Dispose()

        ' After the fill, grid row 2 is removed when its column 0 is still empty.
        If VSList(2, 0) = Nothing Then
            VSList.RemoveItem(2)
        End If


        ReportFGOLEFlex = True
        VSList.Redraw = True

        Exit Function
' With ErrLevel > 0, the error goes through the ADO and VB checks, plus a message naming the grid
' column at index Col. With ErrLevel 0 it is only shown in a message box. The result stays False
' either way.
Err_:
        VSList.Redraw = True
        If ErrLevel > 0 Then
            If Not SQLLib.CheckAdoErr(Err, ErrLevel, False) Then
                If Not SQLLib.CheckVBErr(ErrLevel) Then
                    TempStr = "CmdSave: Unknown Error! "
                    SQLLib.PushErr(TempStr, ErrLevel)
                End If
            End If
            TempStr = "Field ( " & Trim(VSList.Cols(Col).ToString) & " ) not Found "
            SQLLib.PushErr(TempStr, ErrLevel)
        Else
            MsgBox(Err.Description)
        End If
        Exit Function
    End Function

    ''' <summary>
    ''' Inserts one row into TableName for each DevExpress grid row whose Amount is positive.
    ''' Columns come from FieldSet plus the named fields f1 to F25. Values come from FieldValue plus
    ''' that row's cells, and a running ItemRow is added last. Returns True when every insert
    ''' succeeds.
    ''' </summary>
    Public Function SaveEXpFG(ByRef TableName As String, ByRef VSList As DevExpress.XtraGrid.Views.Grid.GridView,
                            Optional ByRef FieldSet As String = "", Optional ByRef FieldValue As String = "",
                            Optional ByRef f1 As String = "", Optional ByRef f2 As String = "", Optional ByRef f3 As String = "",
                            Optional ByRef F4 As String = "", Optional ByRef F5 As String = "",
                            Optional ByRef F6 As String = "", Optional ByRef F7 As String = "",
                            Optional ByRef F8 As String = "", Optional ByRef F9 As String = "",
                            Optional ByRef F10 As String = "",
                            Optional ByRef F11 As String = "", Optional ByRef F12 As String = "", Optional ByRef F13 As String = "",
                            Optional ByRef F14 As String = "", Optional ByRef F15 As String = "",
                            Optional ByRef startRow As Short = 1,
                            Optional ByRef rsRestrict As String = "",
                            Optional ByRef F16 As String = "",
                            Optional ByRef F17 As String = "",
                            Optional ByRef hiddenRowSave As Boolean = True,
                            Optional ByRef useScndCnn As Boolean = False, Optional ByRef F18 As String = "", Optional ByRef F19 As String = "",
                            Optional ByRef ErrLevel As Short = 0,
                            Optional ByRef F20 As String = "",
                            Optional ByRef F21 As String = "",
                            Optional ByRef F22 As String = "",
                            Optional ByRef F23 As String = "",
                            Optional ByRef F24 As String = "",
                            Optional ByRef F25 As String = "",
                            Optional ByRef OwnTrans As IDbTransaction = Nothing) As Boolean

        SaveEXpFG = False
        On Error GoTo Err_

        Dim TempStr1, TempStr2 As String
        Dim result As Integer
        SaveEXpFG = False
        Dim i As Short
        Dim Rw As Short
        ' arrFlds(24) holds 25 slots, indexes 0 to 24, one per optional field name. Blank names
        ' are skipped in the loop below.
        Dim arrFlds(24) As String

        arrFlds(0) = f1
        arrFlds(1) = f2
        arrFlds(2) = f3
        arrFlds(3) = F4
        arrFlds(4) = F5
        arrFlds(5) = F6
        arrFlds(6) = F7
        arrFlds(7) = F8
        arrFlds(8) = F9
        arrFlds(9) = F10
        arrFlds(10) = F11
        arrFlds(11) = F12
        arrFlds(12) = F13
        arrFlds(13) = F14
        arrFlds(14) = F15
        arrFlds(15) = F16
        arrFlds(16) = F17
        arrFlds(17) = F18
        arrFlds(18) = F19
        arrFlds(19) = F20
        arrFlds(20) = F21
        arrFlds(21) = F22
        arrFlds(22) = F23
        arrFlds(23) = F24
        arrFlds(24) = F25
        ' An empty grid counts as success and leaves startRow unchanged.
        If VSList.RowCount < 1 Then
            Return True
        End If
        Dim sSql As String
        Dim GRow As Integer
        Dim tmpRow As Short
        tmpRow = startRow
        For GRow = 0 To VSList.RowCount - 1
            ' Val gives 0 for blank or non-numeric Amount cells. Such rows are skipped and use no
            ' ItemRow number.
            If Val(VSList.GetRowCellValue(GRow, "Amount")) > 0 Then
                tmpRow = tmpRow + 1
                ' Each row starts again from the caller's FieldSet and FieldValue prefix. These
                ' must be a matching SQL column list and literal list, or both empty.
                TempStr1 = FieldSet
                TempStr2 = FieldValue
                For Rw = 0 To 24
                    If arrFlds(Rw) <> "" And Not IsDBNull(arrFlds(Rw)) Then

                        ' A cell whose display text is empty is left out of both lists, so that
                        ' column takes its default or NULL in the new row.
                        If VSList.GetRowCellDisplayText(GRow, VSList.Columns(arrFlds(Rw)).FieldName) = String.Empty Then
                            Continue For
                        End If
                        TempStr1 = TempStr1 + IIf(TempStr1 = "", "", " , ") + arrFlds(Rw)
                        ' String cells are quoted with embedded quotes doubled, so O'Neil becomes
                        ' 'O''Neil'.
                        If Type.GetTypeCode(VSList.Columns(arrFlds(Rw)).ColumnType) = TypeCode.String Then
                            TempStr2 = TempStr2 + Trim(IIf(TempStr2 = "", "'", " , '") + IIf(IsDBNull(VSList.GetRowCellDisplayText(GRow, VSList.Columns(arrFlds(Rw)))), " ", Convert.ToString(VSList.GetRowCellValue(GRow, VSList.Columns(arrFlds(Rw)))).Replace("'", "''")) + "' ")
                        ElseIf Type.GetTypeCode(VSList.Columns(arrFlds(Rw)).ColumnType) = TypeCode.DateTime Then
                            ' Date cells are quoted in the current culture's short-date pattern
                            ' ({0:d}), so the server must read that format.
                            TempStr2 = TempStr2 + Trim(IIf(TempStr2 = "", "'", " , '") & IIf(IsDBNull(VSList.GetRowCellDisplayText(GRow, VSList.Columns(arrFlds(Rw)))), " ", String.Format("{0:d}", VSList.GetRowCellValue(GRow, VSList.Columns(arrFlds(Rw)))) + "' "))
                        Else
                            ' All other types are written unquoted, and a zero value is written as
                            ' 0.
                            TempStr2 = TempStr2 & IIf(TempStr2 = "", "", " , ") & IIf(VSList.GetRowCellValue(GRow, VSList.Columns(arrFlds(Rw))) = 0, "0", VSList.GetRowCellValue(GRow, VSList.Columns(arrFlds(Rw))))
                        End If
                    End If
                Next Rw

                ' ItemRow is always added. For example, startRow 3 and two qualifying rows give
                ' ItemRow 4 and 5.
                TempStr1 = TempStr1 + ",ItemRow"
                TempStr2 = TempStr2 + ("," & tmpRow.ToString)
                sSql = "Insert Into " & TableName & " ( " & TempStr1 & " )  Values ( " & TempStr2 & " ) "

                ' A negative result returns False at once. Rows already inserted stay, unless the
                ' caller rolls back OwnTrans.
                result = SQLLib.ExecuteX(sSql, False, 200, False, False, ErrLevel + 1, OwnTrans)

                If result < 0 Then Exit Function

            End If
        Next GRow

        result = 0
        ' startRow is ByRef, so the caller gets back the last ItemRow used and a following call
        ' can continue the numbering.
        startRow = tmpRow
        Return True
Err_:
        ' Error number 3265 is reported as a missing field named by arrFlds(Rw). Other errors go
        ' through the ADO and VB checks at level i + 1, and i stays 0 in this function.
        If Err.Number = 3265 Then
            TempStr1 = " FieldItem ( " & arrFlds(Rw) & " ) Not Found "
            SQLLib.PushErr(TempStr1, ErrLevel)
        Else
            If Not SQLLib.CheckAdoErr(Err, i + 1, False) Then
                SQLLib.CheckVBErr(i + 1)
            End If
        End If
        Exit Function
    End Function

    ''' <summary>
    ''' Drains the SQLLib error stack into Errdlg's list. The first entry whose level exceeds UpTo
    ''' is pushed back, recorded in MoreErrors, and stops the drain. Once the stack is empty,
    ''' MoreErrors is set to 0.
    ''' </summary>
    Public Sub PopAllErrors(Optional ByRef UpTo As Short = 10000)
        Dim N As Short
        Dim ErrSql As String = ""
        Do
            N = SQLLib.PopErr()
            ' PopErr returns a negative index when no errors remain.
            If N < 0 Then
                Exit Do
            Else
                If ErrorList(N).Ernum > UpTo Then
                    ' Pushing the entry back keeps it for a later call, and the level-filtered
                    ' call order stays intact.
                    SQLLib.PushErr(ErrorList(N).ERmsg, ErrorList(N).Ernum)
                    MoreErrors = ErrorList(N).Ernum
                    Exit Sub
                End If
                Errdlg.lstErrors.Items.Add(ErrorList(N).ERmsg)
            End If
        Loop
        MoreErrors = 0
    End Sub

    Public Sub QueryErrors(Optional ByRef NoWait As Boolean = False)
        Dim ToForm As Errdlg = Errdlg
        If NoWait Then
            ' NoWait drains everything up to level 10000. Otherwise the drain stops at the first
            ' entry above level 1 and leaves it on the stack. The dialog is shown modally in both
            ' cases.
            PopAllErrors(UpTo:=10000)
        Else
            PopAllErrors(1)
        End If
        ToForm.ShowDialog()
    End Sub

    ''' <summary>
    ''' Turns the Up and Down arrow codes into Shift+Tab and Tab, so focus moves to the previous or
    ''' next control. Other keys are ignored. SendWait blocks until the keystrokes are processed.
    ''' </summary>
    Public Sub MoveHandleKey(ByRef KeyCode As Short)
        Select Case KeyCode
            Case Keys.Up
                SendKeys.SendWait("+{TAB}")
            Case Keys.Down
                SendKeys.SendWait("{TAB}")
        End Select
    End Sub
    ''' <summary>
    ''' Gathers the documents linked to one document as parents and children. Two stored procedures
    ''' write into the session temp table #RelatedObjects, whose rows are then returned sorted by
    ''' Status. DetailFlag_ selects a wider schema with item rows, amounts and header ids, plus the
    ''' _Detail procedures. The temp table exists only in the session that created it, so ExecuteX
    ''' and SelectX must share that connection.
    ''' </summary>
    Public Function TreeChildParrent(ByRef Mode_ As Short,
                                    ByRef FinancYear_ As String,
                                    ByRef TypeNo_ As Short,
                                    Optional ByRef id_ As Integer = Nothing,
                                    Optional ByRef Number_ As Integer = Nothing,
                                    Optional ByRef DetailFlag_ As Boolean = False) As DataTable

        On Error GoTo Err_

        Dim StrSql As String
        Dim StrSql2 As String
        Dim StrSql3 As String
        Dim ErrLevel As Short = 1
        Dim fq As New frmObjectRelation
        fq.cmdRetrive.Enabled = False
        Dim res As Integer

        If DetailFlag_ = False Then
            StrSql = " CREATE TABLE #RelatedObjects " &
                  "([ParrentMode] [Int] Not NULL ," &
                   "[ParrentFinancYear] [VarChar] (5) Not NULL ," &
                   "[ParrentTypeNo] [Int] Not NULL ," &
                   "[ParrentTypeDesc] [VarChar] (200) Not NULL , " &
                   "[ParrentNumber] [BigInt] Not NULL , " &
                   "[ParrentstrDate] [Varchar] (10)  NULL , " &
                   "[ParrentInvCode] [BigInt]  NULL , " &
                   "[ParrentTempDocNo] [BigInt]  NULL , " &
                   "[ChildMode] [Int]  NULL ," &
                   "[ChildFinancYear] [VarChar] (5)  NULL ," &
                   "[ChildTypeNo] [Int]  NULL ," &
                   "[ChildTypeDesc] [VarChar] (200)  NULL , " &
                   "[ChildNumber] [BigInt]  NULL , "
            StrSql += "[ChildUserCode] [BigInt]  NULL , " &
                   "[ChildstrDate] [Varchar] (10)  NULL , " &
                   "[ChildInvCode] [BigInt]  NULL , " &
                   "[ChildTempDocNo] [BigInt]  NULL , " &
                   "[Status] Int Null ," &
                   "[ChildGoodCode] [Varchar] (20) ," &
                   "[ChildBatchNo] [BigInt] Null," &
                   "[ChildBatchYear][VarChar](5) Null," &
                   "[ChildId] [BigInt] Null," &
                   "[ParrentGoodCode] [Varchar] (20) Null," &
                   "[ParrentBatchNo] [BigInt] Null," &
                   "[ParrentBatchYear] [VarChar](5) Null," &
                   "[ParrentId] [BigInt] Null , " &
                     " [ParrentUserCode] [BigInt]  NULL )"
            res = ExecuteX(StrSql, ErrLevel:=ErrLevel + 1)
            ' A result below -1 counts as failure and jumps to the cleanup at Err_1.
            If res < -1 Then GoTo Err_1

            ' Arguments are concatenated into the EXEC text, and only FinancYear_ is quoted, with
            ' its quotes doubled. Omitted id_ and Number_ are Nothing for Integer, so they arrive
            ' as 0.
            StrSql = "Exec Z_spGetChild " & Mode_ & ",'" & Replace(FinancYear_, "'", "''") & "'," & TypeNo_ & "," & Number_ & ",0," & id_
            StrSql2 = "Exec Z_spGetParrent " & Mode_ & ",'" & Replace(FinancYear_, "'", "''") & "'," & TypeNo_ & "," & Number_ & ",0," & id_
            res = ExecuteX(StrSql, ErrLevel:=ErrLevel + 1)
            If res < -1 Then GoTo Err_1
            ' The child procedure runs before the parent procedure, and both add rows to the same
            ' temp table.
            res = ExecuteX(StrSql2, ErrLevel:=ErrLevel + 1)
            If res < -1 Then GoTo Err_1

            ' Status decides the order of the returned rows.
            StrSql3 = "select * from #RelatedObjects Order By Status "

            TreeChildParrent = SelectX(StrSql3)
        Else
            StrSql = " CREATE TABLE #RelatedObjects " &
                  "([ParrentMode] [Int] Not NULL ," &
                   "[ParrentFinancYear] [VarChar] (5) Not NULL ," &
                   "[ParrentTypeNo] [Int] Not NULL ," &
                   "[ParrentTypeDesc] [VarChar] (200) Not NULL , " &
                   "[ParrentNumber] [BigInt] Not NULL , " &
                   "[ParrentstrDate] [Varchar] (10)  NULL , " &
                   "[ParrentInvCode] [BigInt]  NULL , " &
                   "[ParrentTempDocNo] [BigInt]  NULL , " &
                   "[ChildMode] [Int]  NULL ," &
                   "[ChildFinancYear] [VarChar] (5)  NULL ," &
                   "[ChildTypeNo] [Int]  NULL ," &
                   "[ChildTypeDesc] [VarChar] (200)  NULL , " &
                   "[ChildNumber] [BigInt]  NULL , "
            StrSql += "[ChildUserCode] [BigInt]  NULL , " &
                   "[ChildstrDate] [Varchar] (10)  NULL , " &
                   "[ChildInvCode] [BigInt]  NULL , " &
                   "[ChildTempDocNo] [BigInt]  NULL , " &
                   "[Status] Int Null ," &
                   "[ChildItemRow] [Int]  ," &
                   "[ChildGoodCode] [Varchar] (20) ," &
                   "[ChildBatchNo] [BigInt] Null," &
                   "[ChildBatchYear][VarChar](5) Null," &
                   "[ChildAmount] [Numeric](18 , 6 )  ," &
                   "[ChildId] [BigInt] Null," &
                   "[ChildIdH] [BigInt] Null," &
                   "[ParrentItemRow] [Int]  ," &
                   "[ParrentGoodCode] [Varchar] (20) Null," &
                   "[ParrentBatchNo] [BigInt] Null," &
                   "[ParrentBatchYear] [VarChar](5) Null," &
                   "[ParrentAmount] [Numeric](18 , 6 )  ," &
                   "[ParrentId] [BigInt] Null , " &
                    " [ParrentIdH] [BigInt] Null , " &
                     " [ParrentUserCode] [BigInt]  NULL )"
            res = ExecuteX(StrSql, ErrLevel:=ErrLevel + 1)
            If res < -1 Then GoTo Err_1
            StrSql = "Exec Z_spGetChild_Detail " & Mode_ & ",'" & Replace(FinancYear_, "'", "''") & "'," & TypeNo_ & "," & Number_ & ",0," & id_
            StrSql2 = "Exec Z_spGetParrent_Detail " & Mode_ & ",'" & Replace(FinancYear_, "'", "''") & "'," & TypeNo_ & "," & Number_ & ",0," & id_
            res = ExecuteX(StrSql, ErrLevel:=ErrLevel + 1)
            If res < -1 Then GoTo Err_1
            res = ExecuteX(StrSql2, ErrLevel:=ErrLevel + 1)
            If res < -1 Then GoTo Err_1
            ' The detail version also orders by parent and child item row inside each Status.
            StrSql3 = "select * from #RelatedObjects Order By Status , ParrentItemRow , ChildItemRow"

            TreeChildParrent = SelectX(StrSql3)
        End If

        ' The temp table is dropped only after SelectX has read it into a DataTable.
        StrSql2 = "drop table #RelatedObjects"

        res = ExecuteX(StrSql2, ErrLevel:=ErrLevel + 1)
        If res < -1 Then GoTo Err_1

        Exit Function

' After the error is recorded, control falls through into Err_1.
Err_:
        If Not SQLLib.CheckAdoErr(Err, ErrLevel, False) Then
            If Not SQLLib.CheckVBErr(ErrLevel) Then
                StrSql2 = "CmdSave: Unknown Error! "
                SQLLib.PushErr(StrSql2, ErrLevel)
            End If
        End If
Err_1:
        ' The conditional drop works whether or not the temp table was created. The pending errors
        ' are then shown, and the function returns Nothing on these paths.
        ExecuteX("If Object_Id('tempdb..#RelatedObjects') Is Not Null Drop Table #RelatedObjects", ErrLevel:=ErrLevel + 1)
        QueryErrors(False)
    End Function
#End Region

#Region "Status Function"

    ''' <summary>
    ''' Rebuilds the left pane of frmMain's stbMain status bar. Labels alternate with separators:
    ''' company when rsConfig has a row, then user, date, financial year and program version.
    ''' InsertLastDesc, when not blank, adds one more separator and label at the end.
    ''' </summary>
    Public Sub RearangeStatusRibbon(Optional ByVal InsertLastDesc As String = "")

        Dim curDate As String = ""
        curDate = JMPUB.Tools.DtoC(Pub1.curDate)

        Dim StatusBar As New C1.Win.C1Ribbon.C1StatusBar

        ' Does nothing when frmMain is not open. Controls.Find searches all child controls, and
        ' the (0) index throws if stbMain is absent.
        If System.Windows.Forms.Application.OpenForms.Item("frmMain") IsNot Nothing Then


            StatusBar = CType(Application.OpenForms.Item("frmMain").Controls.Find("stbMain", True)(0), C1.Win.C1Ribbon.C1StatusBar)

            With StatusBar
                ' Clearing first means repeated calls never stack up duplicate items.
                .LeftPaneItems.Clear()
                If rsConfig.Count > 0 Then

                    ' Company name and share type each turn into an empty string when NULL.
                    .LeftPaneItems.Insert(0, New C1.Win.C1Ribbon.RibbonLabel(IIf(IIf(IsDBNull(rsConfig(0)("CompanyName")), "", rsConfig(0)("CompanyName")) <> "", rsConfig(0)("CompanyName"), "") +
                                                                                 "  " + IIf(IIf(IsDBNull(rsConfig(0)("CompanyShareType")), "", rsConfig(0)("CompanyShareType")) <> "", rsConfig(0)("CompanyShareType"), "") +
                                                                                  "  " & " :شرکت"))

                    .LeftPaneItems.Insert(1, New C1.Win.C1Ribbon.RibbonSeparator())
                    .LeftPaneItems.Insert(2, New C1.Win.C1Ribbon.RibbonLabel(Trim(MyUserName) + " :نام کاربر"))
                    .LeftPaneItems.Insert(3, New C1.Win.C1Ribbon.RibbonSeparator())
                    ' The date label shows DtoC of Pub1.curDate, followed by the value of sdate().
                    .LeftPaneItems.Insert(4, New C1.Win.C1Ribbon.RibbonLabel(curDate + " - " + sdate() + " :تاریخ"))
                    .LeftPaneItems.Insert(5, New C1.Win.C1Ribbon.RibbonSeparator())
                    .LeftPaneItems.Insert(6, New C1.Win.C1Ribbon.RibbonLabel("سال مالی:" + objYear.Financyear))
                    .LeftPaneItems.Insert(7, New C1.Win.C1Ribbon.RibbonSeparator())
                    .LeftPaneItems.Insert(8, New C1.Win.C1Ribbon.RibbonLabel("نسخه برنامه:" + My.Application.Info.Version.ToString))
                    If Trim(InsertLastDesc) <> "" Then
                        ' With the company label there are 9 items (indexes 0 to 8) before the
                        ' optional message, so the message goes at 9 and 10.
                        If .LeftPaneItems.Count = 9 Then
                            .LeftPaneItems.Insert(9, New C1.Win.C1Ribbon.RibbonSeparator())
                            .LeftPaneItems.Insert(10, New C1.Win.C1Ribbon.RibbonLabel(InsertLastDesc))
                        Else
                            .LeftPaneItems.RemoveAt(10)
                            .LeftPaneItems.Insert(10, New C1.Win.C1Ribbon.RibbonLabel(InsertLastDesc))
                        End If
                    End If
                Else
                    .LeftPaneItems.Insert(0, New C1.Win.C1Ribbon.RibbonLabel(Trim(MyUserName) + " :نام کاربر"))
                    .LeftPaneItems.Insert(1, New C1.Win.C1Ribbon.RibbonSeparator())
                    .LeftPaneItems.Insert(2, New C1.Win.C1Ribbon.RibbonLabel(curDate + " - " + sdate() + " :تاریخ"))
                    .LeftPaneItems.Insert(3, New C1.Win.C1Ribbon.RibbonSeparator())
                    .LeftPaneItems.Insert(4, New C1.Win.C1Ribbon.RibbonLabel("سال مالی:" + objYear.Financyear))
                    .LeftPaneItems.Insert(5, New C1.Win.C1Ribbon.RibbonSeparator())
                    .LeftPaneItems.Insert(6, New C1.Win.C1Ribbon.RibbonLabel("نسخه برنامه:" + My.Application.Info.Version.ToString))
                    If Trim(InsertLastDesc) <> "" Then
                        ' Without company data there are 7 items, so the separator and message go
                        ' at indexes 7 and 8.
                        If .LeftPaneItems.Count = 7 Then
                            .LeftPaneItems.Insert(7, New C1.Win.C1Ribbon.RibbonSeparator())
                            .LeftPaneItems.Insert(8, New C1.Win.C1Ribbon.RibbonLabel(InsertLastDesc))
                        Else
                            .LeftPaneItems.RemoveAt(8)
                            .LeftPaneItems.Insert(8, New C1.Win.C1Ribbon.RibbonLabel(InsertLastDesc))
                        End If
                    End If
                End If
            End With
        End If
    End Sub

    ' Change status bar information
    Public Sub stbMsg(Optional ByRef StrMsg As String = "")
        ' An empty message is ignored. Otherwise the whole pane is rebuilt with the message as its
        ' last label.
        If StrMsg = "" Then
            Exit Sub
        End If
        RearangeStatusRibbon(StrMsg)
    End Sub

#End Region

    Enum LcnType
        LcnComp
        LcnZone
        LcnSection
        LcnCell
    End Enum

    Enum DataLoadType
        Common
        Special
    End Enum

#Region "Connection Functions"
    ''' <summary>
    ''' Reads the connection settings and stores them in Pub1 fields, then opens MyCn2 and MyCn with
    ''' the report login and creates the temporaries. Config.mdb is tried one folder above the
    ''' program first, then beside it. When the running assembly is Visitor, the bundled database
    ''' files are attached first. Returns False after a message on any failure.
    ''' </summary>
    Private Function SqlConnection() As Boolean
        Dim tmpstr As String
        Err.Clear()
        ' Resume Next covers the config read. A failing SQLConDB leaves the Reg values empty
        ' instead of stopping here.
        On Error Resume Next
        SqlConnection = False
        Pub1.MyCn = New SqlClient.SqlConnection
        Dim ConfigFile As String
        Dim strConnection As String
        Dim strConnection2 As String
        Dim ODBCName As String = ""
        Dim RegServerName As String = ""
        Dim RegDatabaseName As String = ""
        Dim RegReportPath As String = ""
        Dim RegSyncServerName As String = ""
        Dim RegSyncDatabaseName As String = ""
        Dim RegSmsCenter As String = ""
        Dim SystemID As String

        ConfigFile = System.IO.Path.Combine(Path.GetDirectoryName(System.Reflection.Assembly.GetEntryAssembly.Location), "..\Config.mdb")
        If File.Exists(ConfigFile) Then
            SQLConDB(ConfigFile, ODBCName, RegServerName, RegDatabaseName, RegReportPath, RegSyncServerName, RegSyncDatabaseName, RegSmsCenter, tmpstr)
        Else
            If File.Exists(System.IO.Path.Combine(Path.GetDirectoryName(System.Reflection.Assembly.GetEntryAssembly().Location), "Config.mdb")) Then
                SQLConDB(System.IO.Path.Combine(Path.GetDirectoryName(System.Reflection.Assembly.GetEntryAssembly().Location), "Config.mdb"), ODBCName, RegServerName, RegDatabaseName, RegReportPath, RegSyncServerName, RegSyncDatabaseName, RegSmsCenter, tmpstr)
            Else
                MsgBox("Config.mdb NOT FOUND")
                Err.Clear()
                SqlConnection = False
                Exit Function
            End If
        End If
        SystemID = ""

        On Error GoTo Err_

        ' SysDetect returns key=value text, and the part after the first '=' becomes the system
        ' code. An already set Pub1.SystemID is reused instead.
        If Pub1.SystemID <= 0 Then
            SystemID = objConnect.SysDetect(My.Application.Info.ProductName)
            Pub1.mvarSystemCode = Mid(SystemID, InStr(1, SystemID, "=", 0) + 1)
            Pub1.SystemID = Pub1.mvarSystemCode
        Else
            SystemID = Pub1.SystemID
            Pub1.mvarSystemCode = Pub1.SystemID
        End If

        ' Each config value arrives as key=value, and Mid from InStr + 1 keeps the part after the
        ' first '='. For example, "Server=SRV1" gives "SRV1". With no '=', InStr gives 0 and the
        ' whole text is kept.
        RegServerName = Mid(RegServerName, InStr(1, RegServerName, "=", 0) + 1)
        RegDatabaseName = Mid(RegDatabaseName, InStr(1, RegDatabaseName, "=", 0) + 1)
        ODBCName = Mid(ODBCName, InStr(1, ODBCName, "=", 0) + 1)
        RegReportPath = Trim(Mid(RegReportPath, InStr(1, RegReportPath, "=", 0) + 1))
        RegSyncServerName = Mid(RegSyncServerName, InStr(1, RegSyncServerName, "=", 0) + 1)
        RegSyncDatabaseName = Mid(RegSyncDatabaseName, InStr(1, RegSyncDatabaseName, "=", 0) + 1)
        objConnect.SetSmsCenter = Mid(RegSmsCenter, InStr(1, RegSmsCenter, "=", 0) + 1)
        mvarODBCName = Trim(ODBCName)
        mvarserverName = Trim(RegServerName)
        mvarDatabaseName = Trim(RegDatabaseName)
        mvarRepCon = "DSN=" & Trim(RegServerName) & ";DSQ=" & Trim(RegDatabaseName)
        mvarSyncServerName = Trim(RegSyncServerName)
        mvarSyncDatabaseName = Trim(RegSyncDatabaseName)
        mvarODBCRepConnect = "DSN=" & Trim(ODBCName) & ";DSQ=" & Trim(RegDatabaseName)

        Dim _sqlCon As New System.Data.SqlClient.SqlConnection
        Dim _sqlCmnd As New System.Data.SqlClient.SqlCommand
        Dim sBinFolder As String = ""
        Dim sDataFile As String = ""
        Dim sBinCombined As String = ""
        Dim sDataCombined As String = ""
        ' Only the Visitor assembly carries its own data files. They are looked for in ..\Data,
        ' then in Data beside the exe. The database is detached if it exists and reattached from
        ' the four files through master; with neither folder present, startup stops.
        If My.Application.Info.AssemblyName = "Visitor" Then

            sBinFolder = System.IO.Path.GetFullPath(IO.Path.Combine(Path.GetDirectoryName(System.Reflection.Assembly.GetEntryAssembly.Location), "..\Data"))
            sDataFile = IO.Path.Combine(sBinFolder, "misdbv.mdf")
            sBinCombined = Path.GetFullPath(System.IO.Path.Combine(Path.GetDirectoryName(System.Reflection.Assembly.GetEntryAssembly.Location), "Data"))
            sDataCombined = IO.Path.Combine(sBinCombined, "misdbv.mdf")
            If File.Exists(sDataFile) Then
                _sqlCon.ConnectionString = "Data Source=" & Trim(RegServerName) & "; INITIAL CATALOG=master; uid=sa ; pwd=<sa-password>"
                _sqlCon.Open()

                _sqlCmnd.Connection = _sqlCon

                _sqlCmnd.CommandText = "IF EXISTS (SELECT name FROM master.sys.databases sd  WHERE name ='" + Trim(RegDatabaseName) + "') EXEC sp_detach_db '" + Trim(RegDatabaseName) + "'"
                _sqlCmnd.ExecuteNonQuery()
                _sqlCmnd.CommandText = "sp_attach_db '" + Trim(RegDatabaseName) + "', '" & IO.Path.Combine(sBinFolder, "misdbv.mdf") & "' , '" & IO.Path.Combine(sBinFolder, "misdbvidx.ndf") & "' , '" & IO.Path.Combine(sBinFolder, "misdbvarc.ndf") & "' , '" & IO.Path.Combine(sBinFolder, "misdbv.ldf") & "'"
                _sqlCmnd.ExecuteNonQuery()
            ElseIf File.Exists(sDataCombined) Then
                _sqlCon.ConnectionString = "Data Source=" & Trim(RegServerName) & "; INITIAL CATALOG=master; uid=sa ; pwd=<sa-password>"
                _sqlCon.Open()

                _sqlCmnd.Connection = _sqlCon

                _sqlCmnd.CommandText = "IF EXISTS (SELECT name FROM master.sys.databases sd  WHERE name ='" + Trim(RegDatabaseName) + "') EXEC sp_detach_db '" + Trim(RegDatabaseName) + "'"
                _sqlCmnd.ExecuteNonQuery()
                _sqlCmnd.CommandText = "sp_attach_db '" + Trim(RegDatabaseName) + "', '" & IO.Path.Combine(sBinCombined, "misdbv.mdf") & "' , '" & IO.Path.Combine(sBinCombined, "misdbvidx.ndf") & "' , '" & IO.Path.Combine(sBinCombined, "misdbvarc.ndf") & "' , '" & IO.Path.Combine(sBinCombined, "misdbv.ldf") & "'"
                _sqlCmnd.ExecuteNonQuery()
            Else
                MsgBox("DataBase File Not Exist in " & My.Application.Info.DirectoryPath & "\Data")
                Err.Clear()
                SqlConnection = False
                Exit Function
            End If
        End If
        ' The helper connection is closed and disposed whether or not the Visitor branch used it.
        If _sqlCon.State <> ConnectionState.Closed Then
            _sqlCon.Close()
        End If
        _sqlCmnd.Dispose()
        _sqlCon.Dispose()

        ' This base string has no credentials. The report login is added below to make the MyCn
        ' string.
        mvarstrConnection = "Integrated Security=false;Connection Timeout=1000;Type System Version=Latest;" &
                          "Persist Security Info=true;MultipleActiveResultSets=true;" &
                           "Initial Catalog=" & Trim(RegDatabaseName) & ";" & "server=" & Trim(RegServerName)



        strConnection2 = "Driver={SQL Server};Server=" & Trim(RegServerName) & ";Database=" & Trim(RegDatabaseName)

        ' The user id and password given at login are stored here, and MakeConnection later
        ' compares the password with the stored one.
        MyUserID = objConnect.SetUserId
        MyPassWord = objConnect.SetPass

        ' add report user
        strConnection = mvarstrConnection + ";User ID=" + "jmreports" + ";Password=" + Trim(SisRepPassword)
        strConnection2 += ";Uid=" + "jmreports" + ";Pwd=" + Trim(SisRepPassword) & ";"
        mvarRepCon += ";UID=" + "jmreports" + ";PWD=" + Trim(SisRepPassword)
        mvarODBCRepConnect += ";UID=" + "jmreports" + " ;" + "PWD=" + Trim(SisRepPassword)

        Dim I, Cnt As Short
        I = 1
        Dim strDirectory As String = Path.GetDirectoryName(System.Reflection.Assembly.GetEntryAssembly().Location)
        Do While True


            Cnt = InStr(I + 1, strDirectory, "\", CompareMethod.Text)
            If Cnt > 0 Then
                I = InStr(I + 1, Path.GetDirectoryName(System.Reflection.Assembly.GetEntryAssembly().Location), "\", CompareMethod.Text)
            Else
                Exit Do
            End If
        Loop
        ' Report path is the configured path, or the program folder plus "Reports", followed by
        ' that last folder segment. For "C:\App\Bin" with no configured path this gives
        ' "C:\App\Bin\Reports\Bin".
        mvarrepPath = IIf(RegReportPath = "", Path.Combine(strDirectory, "Reports") & Mid(strDirectory, I), RegReportPath & Mid(strDirectory, I))
        If MyPassWord <> "" Then
        End If


        ' MyCn2 opens first, with a 20-second timeout and the Driver={SQL Server} string, and MyCn
        ' opens after it. Any failure goes to Err_, which closes both.
        MyCn2.ConnectionTimeout = 20
        MyCn2.ConnectionString = strConnection2
        MyCn2.Open()
        Application.DoEvents()
        ' DoEvents lets the splash screen repaint between the progress steps.
        GmSplash.ProgressBar1.Increment(25)
        With MyCn
            .ConnectionString = strConnection
            .Open()
        End With


        Application.DoEvents()
        GmSplash.ProgressBar1.Increment(35)

        Application.DoEvents()
        GmSplash.ProgressBar1.Increment(45)
        SqlConnection = True

        ' The temporaries are created only once both connections are open.
        CreateDoc.CreateTemporaries()

        Application.DoEvents()
        GmSplash.ProgressBar1.Increment(55)
        Exit Function
' Closes every connection that is still open, then builds a message. SqlException gives its
' description. OdbcException gives the first SQLState and its text from RetErrorDesc. Any other
' exception leaves tmpstr as it was.
Err_:
        If MyCn.State <> ConnectionState.Closed Then
            MyCn.Close()
        End If
        If MyCn2.State <> ConnectionState.Closed Then
            MyCn2.Close()
        End If
        If _sqlCon.State <> ConnectionState.Closed Then
            _sqlCon.Close()
        End If
        _sqlCmnd.Dispose()
        _sqlCon.Dispose()


        If TypeOf Err.GetException Is SqlClient.SqlException Then
            tmpstr = "خطا در SQL SERVER" & Chr(10) & Err.Description
        ElseIf TypeOf Err.GetException Is Odbc.OdbcException Then
            Dim tOdbcExcept As Odbc.OdbcException = CType(Err.GetException, Odbc.OdbcException)
            ' Val turns the SQLState into a number. "28000" gives 28000, and "08001" gives 8001. A
            ' state starting with letters gives 0, which falls to RetErrorDesc's general message.
            tmpstr = " خطا در برقراری " & "ارتباط با سرور" & "   !!!" & Chr(10) & tOdbcExcept.Errors.Item(0).SQLState & " - " & RetErrorDesc(CInt(Val(tOdbcExcept.Errors.Item(0).SQLState)))
        End If
        SqlConnection = False
        Err.Clear()
        MsgBox(tmpstr, MsgBoxStyle.Critical + MsgBoxStyle.MsgBoxRight, "توجه")
    End Function
    ''' <summary>
    ''' Startup sequence run behind the splash screen. It connects, verifies the user and their
    ''' access to this system, and loads the system type and name. It then loads the allowed
    ''' branches and the suggestion tables, and finally the user rights. Returns 1 on success and -1
    ''' after showing a message on any failed check.
    ''' </summary>
    Public Function MakeConnection() As Short
        Dim VarType As Boolean
        VarType = True


        On Error GoTo Err_

        MakeConnection = -1

        Application.DoEvents()
        GmSplash.ProgressBar1.Increment(20)
        '
        If IsNothing(CShort(3)) And VarType Then
            MsgBox("ThisSystem Is not defined")
            Exit Function
        End If

        ' Connect
        If Not SqlConnection() Then
            Exit Function
        End If

        Application.DoEvents()
        GmSplash.ProgressBar1.Increment(60)

        Application.DoEvents()
        GmSplash.ProgressBar1.Increment(65)

        ' Security Section
        Err.Number = 0

        Dim StrSql As String

        On Error Resume Next

        Application.DoEvents()
        GmSplash.ProgressBar1.Increment(70)
        On Error GoTo Err_

        curDate = SSDate()

        Dim rs As DataTable
        Dim PassOvf As DataTable
        Dim PassWord As String
        Dim sysArr() As DataRow

        ' Set Systemtype variable
        StrSql = " Select SysType From Z_Systems Where SysCode = " & Pub1.mvarSystemCode
        ' The system type is set only when Z_Systems has a row for the detected code.
        rs = SQLLib.SelectX(StrSql)
        If rs.Rows.Count > 0 Then
            Pub1.mvarsystemType = rs.Rows(0)("SysType")
        End If
        rs.Dispose()

        PassWord = ""
        ' The stored password is decoded on the server by dbo.EncodeDecode with mode 1 and
        ' compared in the client. The UserID is quoted with its quotes doubled.
        StrSql = "Select P.UserCode, P.UserName, P.UserID, P.DeveloperFlag, P.SysCode, P.UserTypeCode, P.SysDesc, dbo.EncodeDecode(P.Password,1) AS [Password] " & " from   dbo.Z_PassWord_V1 P Where  UserID =  '" & Replace(Pub1.MyUserID, "'", "''") & "' "
        PassOvf = SQLLib.SelectX(StrSql)
        ' The first row supplies the user's code, name and developer flag. A wrong password stops
        ' the startup here.
        If PassOvf.Rows.Count > 0 Then
            Pub1.MyUserCode = (PassOvf.Rows(0)("UserCode"))
            Pub1.MyUserName = (PassOvf.Rows(0)("UserName"))
            PassWord = (PassOvf.Rows(0)("PassWord"))
            Pub1.mvarDeveloperFlag = (PassOvf.Rows(0)("DeveloperFlag"))
            If PassWord <> Pub1.MyPassWord Then
                StrSql = "کلمه عبور اشتباه است."
                JMPUB.Message.Msg(StrSql, MsgBoxStyle.OkOnly)
                Exit Function
            End If
        Else
            ' An unknown user gets code 0 and the startup stops.
            Pub1.MyUserCode = 0
            StrSql = "اين نويسه براي سيستم جامع تعريف نشده است."
            JMPUB.Message.Msg(StrSql, MsgBoxStyle.OkOnly)
            Exit Function
        End If

        Application.DoEvents()
        GmSplash.ProgressBar1.Increment(80)

        ' PassOvf can hold one row per system the user is enrolled in, and this filter finds the
        ' current system. Developers and ReaderAllFlag_ users may go on without such a row.
        sysArr = PassOvf.Select("SysCode = " & Pub1.mvarSystemCode)
        If sysArr.Length = 0 And (Not Pub1.mvarDeveloperFlag) And Not ReaderAllFlag_ Then
            StrSql = Trim(MyUserName) + "  " + "به  اين سيستم دسترسي ندارد"
            JMPUB.Message.Msg(StrSql, MsgBoxStyle.OkOnly)
            Exit Function
        End If

        If Not Pub1.mvarDeveloperFlag And Not ReaderAllFlag_ Then
            ' This runs only for users who passed the check above, so sysArr has at least one row.
            ' A NULL user type becomes 0.
            Pub1.mvarUserTypeCode = IIf(IsDBNull(sysArr(0)("UserTypeCode")), 0, sysArr(0)("UserTypeCode"))
        End If

        ' A missing system row ends the startup silently with -1.
        rs = SQLLib.UseX("z_systems", "syscode = " & Pub1.mvarSystemCode)

        If rs.Rows.Count = 0 Then
            Exit Function
        End If

        mvarsystemName = rs.Rows(0)("sysDesc")

        rs.Dispose()

        ' get Access Branch

        If Not objConnect.DeveloperFlag Then
            ' Non-developers get only the branches allowed to their user type in this system,
            ' while developers get every Inventory row. CostCode is "DetailCode | InvName", with
            ' the name trimmed and two characters replaced by others given by code point.
            StrSql = " select distinct InvCode,InvName,[Address],InvType," & _
                     "DetailCode,invClass," & _
                     "concat(DetailCode,' | ', " & _
                     " REPLACE(REPLACE(LTRIM(RTRIM(InvName)) , NCHAR(1610), NCHAR(1740)), NCHAR(1705), NCHAR(1603))) As CostCode" & _
                     " from I_LimitInvUserType L where L.UserTypeCode = " & objConnect.UserTypeCode & " AND  L.SysCode  = " & objConnect.SystemCode _
                      & " AND L.AllowFlag = 1 "

            ABranch = SQLLib.SelectX(StrSql)
        Else
            StrSql = "select  InvCode,InvName,[Address],InvType,DetailCode," & _
                     "invClass," & _
                     "concat(DetailCode,' | ', " & _
                     " REPLACE(REPLACE(LTRIM(RTRIM(InvName)) , NCHAR(1610), NCHAR(1740)), NCHAR(1705), NCHAR(1603))) As CostCode" & _
                     " from Inventory   "

            ABranch = SQLLib.SelectX(StrSql)
        End If


        ' An empty branch list stops non-developers. Developers may continue with none.
        If ABranch.Rows.Count = 0 And (Not objConnect.DeveloperFlag) Then
            StrSql = Trim(MyUserName) + "  " + "به هیچ انبار یا شعبه ای در این سیستم دسترسی ندارد"
            JMPUB.Message.Msg(StrSql, MsgBoxStyle.OkOnly)
            Exit Function
        End If

        CostCenterSuggestTable = Pub1.ABranch

        ' Good Codes'
        StrSql = " SELECT concat(GoodCode,' | ', " & _
                 " REPLACE(REPLACE(LTRIM(RTRIM(GoodName)) , NCHAR(1610), NCHAR(1740)), NCHAR(1705), NCHAR(1603))) As GoodCode From Good Where BatchFlag = 1 ORDER by len(GoodCode)"

        ' Only goods with BatchFlag = 1 are loaded, ordered by code length so shorter codes come
        ' first.
        Dim GoodCodes As DataTable = SQLLib.SelectX(StrSql)

        GoodTextSuggestTable = GoodCodes

        StrSql = "  SELECT concat(DetailAccCode,' | ', " & _
                " REPLACE(REPLACE(LTRIM(RTRIM(DetailAccDesc)) , NCHAR(1610), NCHAR(1740)), NCHAR(1705), NCHAR(1603))) As DetailCode From A_DetailAccIdent "

        Dim DetailCodes As DataTable = SQLLib.SelectX(StrSql)
        DetailTextSuggestTable = DetailCodes

        ' Rights Section

        'Loading Users Rights
        Dim dire As String

        ' User rights come from Config.mdb beside the program. Errors from DefUser are ignored so
        ' startup can finish.
        On Error Resume Next
        dire = System.IO.Path.Combine(Path.GetDirectoryName(System.Reflection.Assembly.GetEntryAssembly.Location), "Config.mdb")


        DefUser(dire, MyUserID, True)

        On Error GoTo 0

        ' FileClose(1) closes VB file number 1.
        FileClose(1)

        ' The cache DataSet gets a fixed name and the en-US locale, and serialises its schema
        ' along with its data.
        JMCacheDSPSource.DataSetName = "DSPSource"
        JMCacheDSPSource.Locale = New System.Globalization.CultureInfo("en-US")
        JMCacheDSPSource.SchemaSerializationMode = SchemaSerializationMode.IncludeSchema

        MakeConnection = 1
        Exit Function

' Any untrapped error is shown, and the result stays -1.
Err_:
        MsgBox(Err.Description)
        Exit Function
    End Function

    Public Sub CloseConnection()
        ' Resume Next lets each later close run even if an earlier step throws.
        On Error Resume Next
        Pub1.JMCacheDSPSource.Dispose()
        Pub1.MyCn.Close()
        Pub1.MyCn2.Close()
    End Sub
#End Region

#Region "Form Position and Size Functions"

    ''' <summary>
    ''' Applies a form's saved position and size from Z_LoadFormByProfile. The row is keyed by the
    ''' form's Tag, used as an operation code, plus the current system and user. Any argument other
    ''' than -1 is applied instead of the saved value. With Auto_ True, the saved values are set
    ''' first and then overridden. With Auto_ False, each property takes either the argument or the
    ''' saved value.
    ''' </summary>
    Public Sub CFPS(ByRef FormName_ As System.Windows.Forms.Form,
            Optional ByRef Left_ As Integer = -1,
            Optional ByRef Top_ As Integer = -1,
            Optional ByRef Width_ As Integer = -1,
            Optional ByRef Height_ As Integer = -1,
            Optional ByRef Auto_ As Boolean = True)
        ' Resume Next means a failed query or missing column leaves the form as far as it had got.
        On Error Resume Next
        ' A form without a Tag is never looked up.
        If Trim(FormName_.Tag) = "" Then
            Exit Sub
        End If

        Dim StrSql As String
        ' Tag is inserted unquoted, so it must hold a number.
        StrSql = " Select * From Z_LoadFormByProfile" &
                 " Where OpCode=" & FormName_.Tag &
                 " And SysCode=" & objConnect.SystemCode &
                 " And UserCode=" & MyUserCode

        Dim rs As DataTable
        rs = SQLLib.SelectX(StrSql)

        With FormName_
            If Auto_ = True Then
                If rs.Rows.Count > 0 Then
                    .Left = rs.Rows(0)("xleft")
                    .Top = rs.Rows(0)("xtop")
                    .Width = rs.Rows(0)("xwidth")
                    .Height = rs.Rows(0)("xheight")
                End If

                If Left_ <> -1 Then
                    .Left = Left_
                End If

                If Top_ <> -1 Then
                    .Top = Top_
                End If

                If Height_ <> -1 Then
                    .Height = Height_
                End If

                If Width_ <> -1 Then
                    .Width = Width_
                End If
            Else
                If Left_ <> -1 Then
                    .Left = Left_
                Else
                    If rs.Rows.Count > 0 Then
                        .Left = rs.Rows(0)("xleft")
                    End If
                End If

                If Top_ <> -1 Then
                    .Top = Top_
                Else
                    If rs.Rows.Count > 0 Then
                        .Top = rs.Rows(0)("xtop")
                    End If
                End If

                If Width_ <> -1 Then
                    .Width = Width_
                Else
                    If rs.Rows.Count > 0 Then
                        .Width = rs.Rows(0)("xwidth")
                    End If
                End If

                If Height_ <> -1 Then
                    .Height = Height_
                Else
                    If rs.Rows.Count > 0 Then
                        .Height = rs.Rows(0)("xheight")
                    End If
                End If
            End If
        End With
        rs.Dispose()
    End Sub

#End Region


    ' A viewer grid with no layout of its own takes a column per field of the rows it shows (frmFact, frmGRDB).
    Public Sub ShowTableInFG(ByVal Rows As DataTable, ByVal VSList As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic)
        ' The grid gets one column per field. Both the column keys and the row-0 headers take the
        ' field names before Tools.ReportFGTable fills the rows.
        VSList.Cols = Rows.Columns.Count
        For C As Integer = 0 To Rows.Columns.Count - 1 : VSList.ColKey(C) = Rows.Columns(C).ColumnName : VSList.TextMatrix(0, C) = Rows.Columns(C).ColumnName : Next
        Tools.ReportFGTable(Rows, VSList, False, True, False, -1, 1)
    End Sub

    ''' <summary>
    ''' Copies the non-fixed part of a flex grid into a new DataTable. Each grid column becomes a
    ''' table column named by its Name, or "col{i}" when blank, and typed by its DataType or Object.
    ''' Cell (i, j) goes to table column j minus Cols.Fixed. With one fixed column, grid column 1
    ''' becomes table column 0, named "col1" if unnamed. Nothing cells stay DBNull.
    ''' </summary>
    Public Function FlxCreateDataTable(flex As C1.Win.C1FlexGrid.C1FlexGridBase) As DataTable

        Dim dt = New DataTable()
        For i = flex.Cols.Fixed To flex.Cols.Count - 1
            Dim col = flex.Cols(i)
            Dim c = New DataColumn(If(String.IsNullOrEmpty(col.Name), String.Format("col{0}", i), col.Name), If(col.DataType Is Nothing, GetType(Object), col.DataType))
            dt.Columns.Add(c)
        Next

        For i = flex.Rows.Fixed To flex.Rows.Count - 1
            Dim r = dt.NewRow()
            For j = flex.Cols.Fixed To flex.Cols.Count - 1
                Dim v = flex(i, j)
                If v IsNot Nothing Then
                    r(j - flex.Cols.Fixed) = v
                End If
            Next
            dt.Rows.Add(r)
        Next

        Return dt
    End Function
    Public Function BuildInsertSQLFromDatatable(table As DataTable) As String
        Dim sql = New StringBuilder("INSERT INTO " & table.TableName & " (")
        Dim values = New StringBuilder("VALUES (")
        Dim firstField = True
        Dim identity = False
        Dim identityType As String = Nothing

        For Each col As DataColumn In table.Columns
            'validate if is an identity field
            If col.AutoIncrement Then
                identity = True
                'get system field type
                Select Case col.DataType.Name
                    ' Only the listed .NET types map to a specific SQL type. Int32 and all others
                    ' fall to int, and the last AutoIncrement column decides.
                    Case "Int16"
                        identityType = "smallint"
                    Case "SByte"
                        identityType = "tinyint"
                    Case "Int64"
                        identityType = "bigint"
                    Case "Decimal"
                        identityType = "decimal"
                    Case Else
                        identityType = "int"

                End Select
            Else
                'in this point, we have a normal field
                If firstField Then
                    ' The first normal column gets no leading comma, and each later one gets ", "
                    ' in both lists.
                    firstField = False

                Else
                    sql.Append(", ")
                    values.Append(", ")
                End If
                sql.Append(col.ColumnName)
                values.Append("@")
                values.Append(col.ColumnName)
            End If
        Next
        sql.Append(") ")
        sql.Append(values.ToString())
        sql.Append(")")

        If identity Then
            'here we have an identity field, I suppose that is PK, and return it
            sql.Append("; SELECT CAST(scope_identity() AS ")
            sql.Append(identityType)
            sql.Append(")")
        End If

        Return sql.ToString()
    End Function

    ''' <summary>
    ''' Binds one value as an input parameter tied to sourceColumn and the current row version.
    ''' </summary>
    Private Sub InsertParameter(command As SqlCommand, parameterName As String, sourceColumn As String, value As Object)
        Dim parameter As SqlParameter
        parameter = New SqlParameter(parameterName, value)
        parameter.Direction = ParameterDirection.Input
        parameter.ParameterName = parameterName
        parameter.SourceColumn = sourceColumn
        parameter.SourceVersion = DataRowVersion.Current
        command.Parameters.Add(parameter)
    End Sub

    ''' <summary>
    ''' Same text as BuildInsertSQLFromDatatable, used by CreateInsertCommand.
    ''' </summary>
    Private Function BuildInsertSQL(table As DataTable) As String
        Dim sql = New StringBuilder("INSERT INTO " & table.TableName & " (")
        Dim values = New StringBuilder("VALUES (")
        Dim firstField = True

        Dim identity = False
        Dim identityType As String = Nothing

        For Each col As DataColumn In table.Columns
            'validate if is an identity field
            If col.AutoIncrement Then
                identity = True
                'get system field type
                Select Case col.DataType.Name
                    Case "Int16"
                        identityType = "smallint"
                    Case "SByte"
                        identityType = "tinyint"
                    Case "Int64"
                        identityType = "bigint"
                    Case "Decimal"
                        identityType = "decimal"
                    Case Else
                        identityType = "int"
                End Select
            Else
                'in this point, we have a normal field
                If firstField Then
                    firstField = False
                Else
                    sql.Append(", ")
                    values.Append(", ")
                End If
                sql.Append(col.ColumnName)
                values.Append("@")
                values.Append(col.ColumnName)
            End If
        Next
        sql.Append(") ")
        sql.Append(values.ToString())
        sql.Append(")")

        If identity Then
            'here we have an identity field, I suppose that is PK, and return it
            sql.Append("; SELECT CAST(scope_identity() AS ")
            sql.Append(identityType)
            sql.Append(")")
        End If

        Return sql.ToString()
    End Function

    Private Function CreateInsertCommand(row As DataRow) As SqlCommand
        Dim table As DataTable
        Dim sql As String
        Dim command As SqlCommand
        Dim name As String

        table = row.Table
        sql = BuildInsertSQL(table)
        command = New SqlCommand(sql)
        command.CommandType = CommandType.Text

        For Each col As DataColumn In table.Columns
            If Not col.AutoIncrement Then
                name = "@" & col.ColumnName
                InsertParameter(command, name, col.ColumnName, row(col.ColumnName))
            End If
        Next

        Return command
    End Function

    ''' <summary>
    ''' Runs the insert on Pub1.MyCn with no transaction, so MyCn must be open. ExecuteScalar
    ''' returns the new identity when the table has an AutoIncrement column. Otherwise it returns
    ''' Nothing, because the INSERT produces no result set.
    ''' </summary>
    Public Function InsertDataRow(row As DataRow) As Object
        Dim command As SqlCommand
        Dim identity As Object
        command = CreateInsertCommand(row)

        command.Connection = Pub1.MyCn

        command.CommandType = CommandType.Text

        identity = command.ExecuteScalar

        command.Dispose()

        Return identity
    End Function

    ''' <summary>
    ''' Finds the reports for the fixed type number 1801 in BaseTypeChap joined to Z_Report. If
    ''' there are several, the user chooses one through frmCHAP. The chosen report is then shown,
    ''' filtered by RDNo, txtFinancYear and dcmTypeNo.
    ''' </summary>
    Function PrintOrder(txtFinancYear As String, dcmTypeNo As String, RDNo As String)

        On Error GoTo Err_
        Dim TempStr As String = " Select BP.TypeNo , 0 as Selected , BP.Row , BP.ReportId , BP.ChapDesc ," &
              "BP.AddShowFlag , BP.RedShowFlag , Z.ReportName , Z.FileName , Z.Path , Z.ViewName , Z.ViewAlias " &
              " From BaseTypeChap BP Left Outer " &
              " Join Z_Report Z On BP.ReportId = Z.ReportId Where BP.TypeNo = 1801"

        Dim rs As DataTable = SQLLib.SelectX(TempStr)
        With rs
            If .Rows.Count = 0 Then
                MsgBox("گزارشي براي اين نوع مبنا " & "موجود نيست")
                Exit Function
            End If

            ' mduRS.ReportId_ carries the choice back from frmCHAP. It is set to -1 first. If it
            ' is still -1 afterwards, nothing is shown; 0 gives a no-report message.
            If .Rows.Count > 1 Then
                mduRS.ReportId_ = -1
                Dim f As New frmCHAP
                f.outcall(TempStr, .Rows(0)!typeNo)
                If mduRS.ReportId_ = -1 Then
                    Exit Function
                End If
                If mduRS.ReportId_ = 0 Then
                    MsgBox("گزارشي براي اين نوع مبنا موجود نيست")
                Else

                    ' Each argument is quoted with its quotes doubled. The text ends with ORDER
                    ' BY, which works because ShowReport puts it last after WHERE.
                    Dim WhereClause_ As String = " RDBaseNo = '" & Replace(RDNo, "'", "''") & "'" & _
                        " AND FinancYear = '" & Replace(txtFinancYear, "'", "''") & "'" & _
                        " AND TypeNo='" & Replace(dcmTypeNo, "'", "''") & "'" & _
                        " ORDER BY [ID] "

                    ShowReport(WhereClause_)
                End If
            Else
                ' A single matching report is used directly without asking.
                mduRS.ReportId_ = .Rows(0)("ReportID")
                Dim WhereClause_ As String = " RDBaseNo = '" & Replace(RDNo, "'", "''") & "'" & _
                        " AND FinancYear = '" & Replace(txtFinancYear, "'", "''") & "'" & _
                        " AND TypeNo='" & Replace(dcmTypeNo, "'", "''") & "'" & _
                        " ORDER BY [ID] "

                ShowReport(WhereClause_)
            End If
        End With

        Exit Function
Err_:
        MsgBox(Err.Description)
        Exit Function
    End Function


    ''' <summary>
    ''' Loads the Z_Report row for mduRS.ReportId_ and gives its file, connection and query to
    ''' frmMain.Report1. The file path is RepPath without its last two characters, followed by Path
    ''' and FileName. For example, "D:\Rep\ab" becomes "D:\Rep\" before Path is added.
    ''' </summary>
    Public Sub ShowReport(ByRef WhereClause_ As String)

        Dim TempStr As String = "Select * from Z_Report Where ReportId = " & mduRS.ReportId_
        Dim rs As DataTable = SQLLib.SelectX(TempStr)

        If rs.Rows.Count > 0 Then
            ' Both Path and FileName must be set. Otherwise a message is shown and nothing is
            ' started.
            If IsDBNull(rs.Rows(0)("Path")) Or IsDBNull(rs.Rows(0)("FileName")) Then
                MsgBox("مشخصات گزارش شماره:" & mduRS.ReportId_ & "به درستي تكميل نشده است ")
                Exit Sub
            End If
            With CType(Application.OpenForms.Item("frmMain"), frmMain)

                .Report1.ReportFileName = Left(Trim(objConnect.RepPath), Len(Trim(objConnect.RepPath)) - 2) & _
                                        Trim(rs.Rows(0)("Path")) & Trim(rs.Rows(0)("FileName"))
                .Report1.Connect = objConnect.RepCon

                ' The caller's clause follows WHERE as written and may end with ORDER BY.
                .Report1.SQLQuery = " SELECT * FROM " & Trim(rs.Rows(0)("viewName")) + " WHERE " & Trim(WhereClause_)

                .Report1.Action = 1

            End With
        End If
        rs.Dispose()
    End Sub

    ''' <summary>
    ''' Joins each row's cells with ", " and the rows with ",". Each new row is put in front, so the
    ''' last row comes first. Rows (1, a) and (2, b) give "2, b,1, a".
    ''' </summary>
    Public Function ConvertTblToSTr(table As DataTable) As String
        Dim RowStr, ResultStr As String
        Dim writer As StringWriter

        ResultStr = ""

        For Each row As DataRow In table.Rows

            writer = New StringWriter()
            For Each col As DataColumn In table.Columns
                writer.Write(row(col).ToString() & ", ")
            Next
            RowStr = writer.ToString()
            ' Removes the trailing ", " left after the last cell.
            If RowStr.Length > 2 Then
                RowStr = RowStr.Substring(0, RowStr.Length - 2)
            End If
            ResultStr = RowStr + "," + ResultStr
        Next
        ' Removes the trailing comma left after the first row.
        If ResultStr.Length > 2 Then
            ResultStr = ResultStr.Substring(0, ResultStr.Length - 1)
        End If
        Return ResultStr
    End Function

    ''' <summary>
    ''' Turns columns StratCol to EndCol of each row into tree pairs. Each cell becomes a Data value
    ''' whose ParrentData is the cell to its left, and the start column gets "-1" as its parent. Row
    ''' (A, B, C) with columns 0 to 2 gives (A, -1), (B, A) and (C, B).
    ''' </summary>
    Public Function ConvertRowToparrent(S As DataTable, StratCol As Integer, EndCol As Integer) As DataTable
        Dim A As New DataTable
        A.Columns.Add("Data")
        A.Columns.Add("ParrentData")
        Dim i As Integer
        For Each row As DataRow In S.Rows
            i = 0
            For Each col As DataColumn In S.Columns
                If col.Ordinal >= StratCol And col.Ordinal <= EndCol Then
                    Dim newRow As DataRow
                    newRow = A.NewRow()
                    If col.Ordinal = StratCol Then
                        newRow("Data") = row(col.Ordinal)
                        newRow("ParrentData") = "-1"
                    Else
                        newRow("Data") = row(col.Ordinal)
                        newRow("ParrentData") = row(col.Ordinal - 1)
                    End If
                    A.Rows.Add(newRow)
                End If
            Next col
        Next row

        ' ToTable with distinct True drops repeated pairs from rows that share ancestors. The sort
        ' compares the values as text, since both columns are strings.
        Dim dv As New DataView(A)
        dv.Sort = "ParrentData Desc,Data ASC"
        Dim NewTbl As DataTable
        NewTbl = dv.ToTable(True, "Data", "ParrentData")

        A.Dispose()
        dv.Dispose()
        Return NewTbl
    End Function

    ''' <summary>
    ''' Re-indents an XML string. Setting XmlResolver to Nothing means LoadXml fetches no external
    ''' resources. Invalid XML is caught and gives an empty string.
    ''' </summary>
    Public Function PrintXML(XML As String) As String
        PrintXML = ""
        Dim objMem As MemoryStream = New MemoryStream()
        Dim objTextWriter As Xml.XmlTextWriter = New Xml.XmlTextWriter(objMem, System.Text.Encoding.Unicode)

        Dim objXml As New Xml.XmlDocument
        objXml.XmlResolver = Nothing
        Dim d As String
        Try
            objXml.LoadXml(XML)
            objTextWriter.Formatting = System.Xml.Formatting.Indented
            objXml.WriteContentTo(objTextWriter)
            objTextWriter.Flush()
            objMem.Flush()
            objMem.Position = 0

            Dim objStreamReader As StreamReader = New StreamReader(objMem)


            d = objStreamReader.ReadToEnd()
            PrintXML = d
            objStreamReader.Close()
            objStreamReader.Dispose()
        Catch ex As Xml.XmlException
        End Try

        objMem.Close()
        objTextWriter.Close()
        objMem.Dispose()
        objTextWriter.Dispose()

    End Function

    Public Function CreateFDOXML(StrSql As String) As Boolean
        Dim FactorNos As String = ""
        Dim rs As DataTable
        Dim ErrLevel As Integer = 1
        CreateFDOXML = False
        On Error GoTo Err_
        ' StrSql must be a SELECT with a FactNo column that can stand as the derived table T.
        rs = SQLLib.SelectX("Select Distinct T.FactNo From (" & StrSql & ") T Order By T.FactNo", Nothing, "", True, 0, 0, False, False, 3600)
        If rs.Rows.Count > 0 Then
            For Each row As DataRow In rs.Rows
                ' Only positive factor numbers are kept, each with a leading comma. Numbers 12 and
                ' 15 give ",12,15".
                If Val(row("FactNo")) > 0 Then
                    If Val(row("FactNo")) > 0 Then
                        FactorNos = FactorNos + "," + row("FactNo").ToString
                    End If
                End If
            Next
            If FactorNos <> "" Then

                ' The whole list goes to dbo.GetFactorXML as one quoted string, and its single
                ' cell is the XML.
                rs = SQLLib.SelectX("select dbo.GetFactorXML('" + FactorNos + "')", Nothing, "", True, ErrLevel, 0, False, False, 3600)
                If rs.Rows.Count > 0 And ErrLevel > 0 Then
                    Dim XMLData As String = rs.Rows(0)(0).ToString
                    If Not String.IsNullOrEmpty(XMLData) Then
                        XMLData = PrintXML(XMLData)
                        Dim myStream As Stream
                        Dim saveFileDialog1 As New SaveFileDialog()

                        saveFileDialog1.Filter = "XML files (*.xml)|*.xml"
                        saveFileDialog1.FilterIndex = 2
                        saveFileDialog1.RestoreDirectory = True

                        If saveFileDialog1.ShowDialog() = DialogResult.OK Then
                            myStream = saveFileDialog1.OpenFile()
                            If (myStream IsNot Nothing) Then

                                ' UnicodeEncoding.GetBytes writes UTF-16 little-endian without a
                                ' byte-order mark.
                                Dim uni As New UnicodeEncoding()
                                Dim dataArray As Byte() = uni.GetBytes(XMLData)
                                myStream.Write(dataArray, 0, dataArray.Length)

                                myStream.Close()
                            End If
                        End If

                    End If
                    ' After the save dialog the function returns here with the result still False.
                    Exit Function
                End If
                ' When no XML row comes back, the result is set to True and the error-reporting
                ' block below runs.
                CreateFDOXML = True
                GoTo Err_
            End If
        End If
        Exit Function

Err_:
        If Not SQLLib.CheckAdoErr(Err, ErrLevel, False) Then
            If Not SQLLib.CheckVBErr(ErrLevel) Then
                StrSql = "CmdLoad: Unknown Error! "
                SQLLib.PushErr(StrSql, ErrLevel)
            End If
        End If
        QueryErrors()
    End Function

    ' Determine System Assembly to load
    Function SysAssemblyDetect(PRDCode As String) As String

        ' PRDCode is text compared with numeric cases, so VB converts it to a number. "3" gives
        ' "InvAcc", and non-numeric text raises a cast error. An unmatched code returns -1 as the
        ' string "-1".
        Select Case PRDCode
            Case 2
                Return "Buy"

            Case 21
                Return "Config"

            Case 5
                Return "Inv"


            Case 3

                Return "InvAcc"

            Case 20
                Return "Mali"

            Case 40
                Return "Managment"

            Case 12
                Return "Personel"

            Case 4
                Return "RP"

            Case 8
                Return "Salary"

            Case 1
                Return "Sale"

            Case 16
                Return "Visitor"

            Case 6
                Return "Product"

            Case 15
                Return "Asset"

            Case 31
                Return "Marketing"

            Case Else
                Return -1

        End Select

    End Function

    ''' <summary>
    ''' Uses the form's vertical DPI at 2.54 cm per inch. At 96 dpi, 2.54 cm gives 96 pixels and 1
    ''' cm gives 37.8, which rounds to 38.
    ''' </summary>
    Public Function CentimeterToPixel(F As Form, Centimeter As Double) As Integer

        Dim Pixels As Double = -1

        Using g As Graphics = F.CreateGraphics()
            ' 2.54 cm:1 inch
            Pixels = Centimeter * g.DpiY / 2.54
        End Using

        Return CInt(Pixels)
    End Function

    ''' <summary>
    ''' Maps a numeric SQLState, as produced by Val in SqlConnection, to a message wrapped in tabs.
    ''' Unknown codes get a general message with no tabs.
    ''' </summary>
    Public Function RetErrorDesc(ErrCode As Integer) As String
        Dim S As String = ""
        Select Case ErrCode
            Case 1000
                S = vbTab & "هشدار عمومی" & vbTab
            Case 1001
                S = vbTab & "برخورد کرسر" & vbTab
            Case 1002
                S = vbTab & "خطای قطع ارتباط" & vbTab
            Case 1003
                S = vbTab & "NULL مقدار در تابع" & vbTab
            Case 1004
                S = vbTab & "رشته از سمت راست کم است" & vbTab
            Case 1006
                S = vbTab & "مجوز لغو نشده است" & vbTab
            Case 1007
                S = vbTab & "مجوز اعطا نشده است" & vbTab
            Case 7001
                S = vbTab & "تعداد پارامترهای نامعتبر" & vbTab
            Case 7002
                S = vbTab & "COUNT فیلد نادرست است" & vbTab
            Case 7005
                S = vbTab & "Prepared statement not a cursor-specification" & vbTab
            Case 7006
                S = vbTab & "Restricted data type attribute violation" & vbTab
            Case 7009
                S = vbTab & "شاخص توصیفگر نامعتبر است" & vbTab
            Case 8001
                S = vbTab & "کامپیوتر قادر به برقراری ارتباط با سرور نیست " & vbTab
            Case 8002
                S = vbTab & "نام اتصال در استفاده" & vbTab
            Case 8003
                S = vbTab & "اتصال باز نیست" & vbTab
            Case 8004
                S = vbTab & "سرور اتصال را رد کرد" & vbTab
            Case 8007
                S = vbTab & "شکست اتصال در زمان اجرای ترنزکشن" & vbTab
            Case 22001
                S = vbTab & "داده های رشته، ریز کوتاه شده" & vbTab
            Case 22002
                S = vbTab & "متغیر شاخص مورد نیاز است اما عرضه نمی شود" & vbTab
            Case 22003
                S = vbTab & "مقدار عددی خارج از محدوده" & vbTab
            Case 22007
                S = vbTab & "قالب datetime نامعتبر است" & vbTab
            Case 22008
                S = vbTab & "سرریز فیلد Datetime" & vbTab
            Case 22012
                S = vbTab & "تقسیم بر صفر" & vbTab
            Case 22015
                S = vbTab & "سرریز فیلد فاصله" & vbTab
            Case 22018
                S = vbTab & "کاراکترها برای تبدیل نامعتبر است" & vbTab
            Case 22019
                S = vbTab & "کاراکتر نامعتبر escape" & vbTab
            Case 22025
                S = vbTab & vbTab & "کاراکتر نامعتبرتوالی escape" & vbTab
            Case 22026
                S = vbTab & "داده های رشته، عدم هماهنگی طول" & vbTab
            Case 23000
                S = vbTab & "نقض محدودیت یکپارچگی" & vbTab
            Case 24000
                S = vbTab & "وضعیت کرسر نامعتبر است" & vbTab
            Case 25000
                S = vbTab & "وضعیت ترنزکشن نامعتبر است" & vbTab
            Case 28000
                S = vbTab & "مشخصات کاربری نامعتبر می باشد در ورود نام کاربری و کلمه عبور دقت فرمایید" & vbTab
            Case 34000
                S = vbTab & "نام کرسر نا معتبر است" & vbTab
            Case 40001
                S = vbTab & "شکست سریال" & vbTab
            Case 40002
                S = vbTab & "نقض محدودیت یکپارچگی" & vbTab
            Case 40003
                S = vbTab & "تکمیل عبارت ناشناخته است" & vbTab
            Case 42000
                S = vbTab & "ارتباط با سرور برقرار گردید ولی ارتباط با بانک اطلاعاتی برقرار نگردید به تنظیمات مراجعه و نام بانک اطلاعاتی اصلاح شود" & vbTab
            Case 44000
                S = vbTab & "WITH CHECK OPTION نقض" & vbTab
            Case Else
                S = "  " & "خطای نامشخص در هنگام برقراری اتصال با مدیر سیستم تماس بگیرید "
        End Select
        Return S
    End Function

    ''' <summary>Runs Sql with Values bound as @p0, @p1, ...; a failure is shown and gives an empty table (ParamSelect) or -1 (ParamExec).</summary>
    Friend Function ParamSelect(ByVal Sql As String, ByVal Trans As IDbTransaction, ParamArray Values() As Object) As DataTable
        ' SqlDataAdapter.Fill opens MyCn itself if it is closed, and closes it again afterwards.
        ParamSelect = New DataTable
        Try
            Dim Da As New SqlDataAdapter(ParamCommand(Sql, Trans, Values))
            Da.Fill(ParamSelect)
        Catch ex As Exception
            SQLLib.PushErr(ex.Message, 1) : QueryErrors()
        End Try
    End Function

    ''' <summary>
    ''' Runs without a transaction. ExecuteNonQuery needs MyCn already open; otherwise it throws and
    ''' -1 is returned.
    ''' </summary>
    Friend Function ParamExec(ByVal Sql As String, ParamArray Values() As Object) As Integer
        Try
            Return ParamCommand(Sql, Nothing, Values).ExecuteNonQuery()
        Catch ex As Exception
            SQLLib.PushErr(ex.Message, 1) : QueryErrors()
            Return -1
        End Try
    End Function

    Friend Function ParamCommand(ByVal Sql As String, ByVal Trans As IDbTransaction, ByVal Values() As Object) As SqlCommand
        ParamCommand = New SqlCommand(Sql, Pub1.MyCn, CType(Trans, SqlTransaction))
        For i As Integer = 0 To Values.Length - 1
            ParamCommand.Parameters.AddWithValue("@p" & i, If(Values(i), DBNull.Value))
        Next
    End Function

    ''' <summary>
    ''' Creates the named type by reflection, calls its public method by name and casts the result
    ''' to String. The type needs a public parameterless constructor and must be a Form. Without an
    ''' assembly-qualified name, Type.GetType looks only in the calling assembly and mscorlib. The
    ''' created form is neither shown nor disposed here.
    ''' </summary>
    Public Function InvokeStringMethod(typeName As String, methodName As String, stringParam As Object()) As String
        Dim call_Type As Type = Type.[GetType](typeName)
        Dim obj As Form = DirectCast(Activator.CreateInstance(call_Type), Form)
        Dim mymethod__1 As System.Reflection.MethodInfo = call_Type.GetMethod(methodName)
        Dim x As String = DirectCast(mymethod__1.Invoke(obj, stringParam), String)
        Return x
    End Function

    Public Function GetMdiClientWindowSize(ByRef F As Form) As Size

        'Check whether form is MDI child
        If F.MdiParent IsNot Nothing Then
            'This workings area is not only of the MDI container but also it will exclude
            'width of the MDI container's scroll bars, title ,menu and toolbar as well.
            Dim mdiClientWindowSize As New Size(Screen.PrimaryScreen.WorkingArea.Width, Screen.PrimaryScreen.WorkingArea.Height - F.MdiParent.Controls.Find("C1Ribbon1", False)(0).Height - 50)
            ' For an MDI child, the height is the primary screen's working area less the parent's
            ' C1Ribbon1 height and 50 more pixels. An area 1040 high with a 150-pixel ribbon gives
            ' 840.
            Return mdiClientWindowSize 'Return the MDI client window size
        Else
            ' A form that is not an MDI child is resized to 600 by 400, and the returned Size is
            ' the default (0, 0).
            F.Height = 400
            F.Width = 600
        End If

    End Function

    ''' <summary>
    ''' Get modal window's size
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetModalWindowSize() As Size

        'This workings area is not only of the MDI container but also it will exclude
        'width of the MDI container's scrollbars, title, menu and toolbar as well.
        Dim modalWindowSize As New Size(Screen.PrimaryScreen.WorkingArea.Width, Screen.PrimaryScreen.WorkingArea.Height)

        ' Always the primary screen's working area, whichever screen the form is on.
        Return modalWindowSize 'Return the MDI client window size
    End Function


    ' A more useful function than the ExecuteReader() method  
    ''' Executes a SQL system function which returns a table and fills a DataTable with it. You can bama params.
    ''' <remarks></remarks>
    Public Function ReadSQLTableValue(sqlConnection As System.Data.SqlClient.SqlConnection,
        functionName As String, parameters As System.Data.SqlClient.SqlParameter(),
        CmdTyp As CommandType,
        ByRef resultTable As DataTable) As DataTable

        ' Fills resultTable, creating it if Nothing, and returns the same object. The connection
        ' is opened if closed and left open afterwards.
        If resultTable Is Nothing Then
            resultTable = New DataTable()
        End If
        'Open the connection if it is closed
        If sqlConnection.State = ConnectionState.Closed Then
            sqlConnection.Open()
        End If
        Try

            'Create the ADO.NET objects and execute the SQL
            Dim sqlQuery As String = String.Empty
            If CmdTyp = CommandType.Text Then
                ' Text mode builds "SELECT * FROM fn(@a, @b)" from the parameter names, so each
                ' name must include its "@". StoredProcedure mode uses functionName as the command
                ' text.
                sqlQuery = [String].Format("SELECT * FROM {0}(", functionName)
                If parameters IsNot Nothing Then
                    For i As Integer = 0 To parameters.Length - 1
                        sqlQuery += parameters(i).ParameterName
                        If i < parameters.Length - 1 Then
                            sqlQuery += ", "
                        End If
                    Next
                End If
                sqlQuery += ")"
            ElseIf CmdTyp = CommandType.StoredProcedure Then
                sqlQuery = functionName
            End If

            Using sqlCommand As New System.Data.SqlClient.SqlCommand(sqlQuery, sqlConnection)
                sqlCommand.CommandType = CmdTyp
                If parameters IsNot Nothing Then
                    For Each param As SqlClient.SqlParameter In parameters
                        If param.SqlDbType = SqlDbType.Structured Then
                            sqlCommand.Parameters.Add(param)
                        Else
                            sqlCommand.Parameters.Add(param)
                        End If
                    Next
                End If
                Using sqlDataAdapter As New System.Data.SqlClient.SqlDataAdapter(sqlCommand)

                    sqlDataAdapter.Fill(resultTable)
                End Using
            End Using
        Catch ex As Exception
            ' Any failure is rethrown with a prefix, and the original exception is kept as
            ' InnerException.
            Throw New Exception("Error while executing SQL: " & ex.Message, ex)
        End Try
        Return resultTable
    End Function
End Module
