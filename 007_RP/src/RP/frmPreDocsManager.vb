' A window for managing draft accounting-document items that belong to the current user. Rows come
' from the view A_VwpreAccDocItemsMain into a grouped FlexGrid through LoadGridFilterData and
' ReportFGOLEFlex, and every action that changes data reloads the grid through that same path. The
' user can build drafts from posted documents with a stored procedure, turn drafts into temporary
' documents with another, delete checked rows, replace all draft rows from an Excel sheet, and
' export or print the grid. The grid is grouped by PTempDocNo. Column 1 holds each row's check
' flag, and a filled column 2 marks a data row as opposed to a group header row.
Imports System.ComponentModel
Imports C1.Win.C1FlexGrid
Imports JMPUB
Imports JMPUB.SQLLib
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraPivotGrid
Imports DevExpress.XtraCharts
Imports DevExpress.XtraCharts.Wizard
Imports DevExpress.XtraLayout
Imports DevExpress.XtraLayout.Utils
Imports DevExpress.XtraEditors.Filtering
Imports DevExpress.Data.Filtering
Imports DevExpress.XtraGrid.Filtering
Namespace RP
Public Class frmPreDocsManager

    ''' <summary>
    ''' Index of the last grid row, set after each load and after an Excel import.
    ''' </summary>
    Dim RowInit As Integer

    ''' <summary>
    ''' Fills VSList by column name from a table, view or raw SQL and returns True only when at
    ''' least one row was read. A column named RowId gets a running counter, and DBNull becomes an
    ''' empty string. GroupsCount reserves rows for group headers, so the first data row is Fixed +
    ''' GroupsCount. For example, with one fixed row and one group, writing starts at row 2. With
    ''' Append, writing starts at the current row count minus the fixed rows.
    ''' </summary>
    Public Function ReportFGOLEFlex(ByRef viewName As String, ByRef VSList As C1FlexGrid,
                                    Optional ByRef Cluase As String = "",
                                    Optional ByRef Append As Boolean = False,
                                    Optional ByRef TableNameFlag As Boolean = True,
                                    Optional ByRef UseSecondCnn As Boolean = False, Optional ByVal pTimeOut As Short = -1, Optional ByRef ErrLevel As Short = 1, Optional ByRef Owntrans As IDbTransaction = Nothing,
                          Optional ByRef OrderClause As String = "",
                                    Optional GroupsCount As Integer = 0) As Boolean
        On Error GoTo L0
        Dim Res As Boolean = False
        Dim Ds As DataTable
        Dim strSQL As String
        Dim RowsCount As Integer
        If Not Append Then
            RowsCount = viewGrid.Grid.Rows.Fixed + GroupsCount
        Else
            RowsCount = VSList.Rows.Count - viewGrid.Grid.Rows.Fixed
        End If
        ' When TableNameFlag is False, viewName is taken as the full SELECT text and Cluase is
        ' ignored, though OrderClause is still appended.
        If TableNameFlag Then
            strSQL = " Select * From " & viewName + IIf(Cluase = "", "", " Where " & Cluase)
        Else
            strSQL = viewName
        End If
        If OrderClause <> "" Then
            strSQL = strSQL & " ORDER BY  " & OrderClause
        End If
        If pTimeOut >= 0 Then
        End If
        ' The two calls differ only in the seventh argument, which follows UseSecondCnn.
        If UseSecondCnn Then
            Ds = SelectX(strSQL, Owntrans, "", True, 0, 200, True, False, 3600)
        Else
            Ds = SelectX(strSQL, Owntrans, "", True, 0, 200, False, False, 3600)

        End If

        ' With no rows, the grid is cut back to its fixed rows and the function returns False.
        If Ds.Rows.Count = 0 Then
            VSList.Rows.Count = viewGrid.Grid.Rows.Fixed
            Return Res
        End If
        VSList.Redraw = False
        ' Sizes the grid for every data row after the starting offset. Node rows met later add one
        ' row each below.
        VSList.Rows.Count = Ds.Rows.Count + RowsCount
        Dim i As Integer
        Dim j As Integer
        Dim Val As String
        Dim rw As Integer = RowsCount
        Dim rnloc As Integer = 1
        ' Each DataRow fills row rw. The inner loop then moves rw past that row, counted once in
        ' rnloc, and past any node rows after it. It adds a grid row per node so the data still
        ' fits, and stops at the next non-node row.
        For Each r As DataRow In Ds.Rows
            For i = 0 To VSList.Cols.Count - 1
                If Trim(VSList.Cols(i).Name) <> "" Then
                    If Trim(VSList.Cols(i).Name) = "RowId" Then
                        VSList(rw, i) = rnloc
                    Else
                        If Not IsDBNull(r(Trim(VSList.Cols(i).Name))) Then
                            Val = Trim(r(Trim(VSList.Cols(i).Name)))
                            VSList(rw, i) = Val
                        Else
                            VSList(rw, i) = ""
                        End If
                    End If
                End If
            Next
            Dim s As Boolean = True

            For j = rw To VSList.Rows.Count - 1
                If VSList.Rows(j).IsNode And VSList.Rows.Count > VSList.Rows.Fixed Then
                    rw += 1
                    VSList.Rows.Count += 1
                Else
                    If s Then
                        rw += 1
                        rnloc += 1
                        s = False
                    Else
                        Exit For
                    End If
                End If
            Next
        Next
        Ds.Dispose()
        ' If row 2's first cell is empty after filling, that row is removed.
        If VSList(2, 0) = Nothing Then
            VSList.RemoveItem(2)
        End If
        Res = True
        VSList.Redraw = True
        Return Res

L0:
        VSList.Redraw = False
        If ErrLevel > 0 Then
            If Not CheckAdoErr(Err(), ErrLevel, False) Then
                If Not CheckVBErr(ErrLevel) Then
                    PushErr("CmdSave: Unknown Error! ", ErrLevel)
                End If
            End If
            ' Whenever ErrLevel is above zero, a field-not-found message naming column i follows
            ' the other error report.
            PushErr("Field ( " & Trim(VSList.Cols(i).ToString) & " ) not Found ", ErrLevel)
        Else
            MsgBox(Err.Description)
        End If
        Return Res
    End Function

    Private Sub mergeCheck_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles mergeCheck.CheckStateChanged
        ' A case-insensitive comparer is installed only on checking; unchecking leaves the
        ' comparer as it is.
        If mergeCheck.CheckState = CheckState.Checked Then
            viewGrid.Grid.CustomComparer = New System.Collections.CaseInsensitiveComparer()
            viewGrid.Refresh()
        End If
    End Sub
    Private Sub ExpExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExpExcel.Click

        Dim Res As Boolean = False
        Dim CurDb As Boolean = True
        Dim strSQL As String = ""
        Dim saveFileDiag As New SaveFileDialog

        Dim FileName As String = ""
        ' Errors are deferred so the dialog is always disposed and the grid redraw is restored.
        On Error Resume Next
        saveFileDiag.Filter = "Excel files (*.xlsx)|*.xlsx"
        saveFileDiag.Title = "ذخیره فایل اکسل"
        saveFileDiag.DefaultExt = "xlsx"
        saveFileDiag.OverwritePrompt = True
        saveFileDiag.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
        saveFileDiag.RestoreDirectory = True
        If saveFileDiag.ShowDialog() = DialogResult.OK Then
            FileName = saveFileDiag.FileName
            Me.Cursor = Cursors.WaitCursor
            viewGrid.Grid.Redraw = False
            ' Clearing Err right before SaveExcel makes the check below reflect only the export.
            Err.Clear()
            ' AsDisplayed writes formatted cell text rather than raw values, and NoFreezing keeps
            ' frozen panes out of the sheet.
            viewGrid.Grid.SaveExcel(FileName, FileFlags.AsDisplayed Or FileFlags.NoFreezing)
            viewGrid.Grid.Redraw = True
            Me.Cursor = Cursors.Default
            If Err.Number <> 0 Then MsgBox(Err.Description) Else MsgBox("انتقال انجام شد")

        End If
        saveFileDiag.Dispose()

    End Sub

    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        On Error Resume Next
        ' Prints the grid scaled to page width; any print error is swallowed.
        viewGrid.Grid.PrintGrid("چاپ پیش  نویس اسناد", PrintGridFlags.FitToPageWidth)
    End Sub

    Private Sub ExpXML_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ExpXML.Click
        Me.Cursor = Cursors.WaitCursor
        On Error Resume Next
        Dim saveFileDiag As New SaveFileDialog
        Dim FileName As String = ""
        saveFileDiag.Filter = "XML files (*.XML)|*.XML"
        saveFileDiag.Title = "ذخیره فایل XML"
        saveFileDiag.DefaultExt = "XML"
        saveFileDiag.OverwritePrompt = True
        saveFileDiag.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
        saveFileDiag.RestoreDirectory = True
        If saveFileDiag.ShowDialog() = DialogResult.OK Then
            FileName = saveFileDiag.FileName
            Me.Cursor = Cursors.WaitCursor
            viewGrid.Grid.Redraw = False
            ' Writes the grid's contents to the chosen XML file while drawing is suspended.
            viewGrid.Grid.WriteXml(FileName)
            viewGrid.Grid.Redraw = True
            Me.Cursor = Cursors.Default
            MsgBox("انتقال انجام شد")
        End If
        saveFileDiag.Dispose()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Hides column 1, the per-row check column.
    ''' </summary>
    Public Sub hideCols()
        viewGrid.Grid.Cols(1).Visible = False

    End Sub

    Private Sub frmPreDocsManager_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub frmPreDocsManager_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim ErrLevel As Short
        ' Positions the window relative to its owner, so the form must be shown with an owner;
        ' this runs before error trapping is set.
        Me.Top = Me.Owner.Top + 40
        Me.Left = Me.Owner.Left + 20
        On Error GoTo L0


        With viewGrid
            .Grid.DragMode = DragModeEnum.Manual
            .Grid.DropMode = DropModeEnum.None
            .Grid.AllowDragging = AllowDraggingEnum.Rows
            .Grid.Cols(1).AllowDragging = False
            .Grid.Cols(0).AllowDragging = False

        End With

        ' Only columns 0 and 1 stay editable and fixed in place; the rest are read-only and can be
        ' dragged.
        For Each col As Column In viewGrid.Grid.Cols
            If col.Index > 1 Then
                col.AllowEditing = False
                col.AllowDragging = True
            Else
                col.AllowEditing = True
                col.AllowDragging = False
            End If
        Next

        If Not LoadGridFilterData() Then
            GoTo L0
        Else
            ' Grouping, dates and year are set only after a load reports success. Checking
            ' ChkShowAllCols runs its handler, which limits the visible columns to 0 through 17.
            viewGrid.Groups = "PTempDocNo"
            viewGrid.Grid.RowSel = 1

            ChkShowAllCols.CheckState = CheckState.Checked
            ' The default date range runs from the start of the current financial year to today.
            MskDateFrom.Text = DateConvert.NtoD(Pub1.objYear.StartDate)
            MskDateTo.Text = Pub1.curDate
            txtFinancYear.Text = Pub1.objYear.Financyear
        End If
        Exit Sub
L0:
        If Not CheckAdoErr(Err(), ErrLevel, False) Then
            If Not CheckVBErr(ErrLevel) Then
                PushErr("Load: Load Form Error! ", ErrLevel)
            End If
        End If

        QueryErrors(False)
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Reloads the grid with StrFilter plus a mandatory filter on the current user's code. For
    ''' example, an empty filter yields just "preUserCode =" plus the code, while "X=1" yields "X=1
    ''' And preUserCode =" plus the code. The current group count is passed so header rows keep
    ''' their space. Grouping is cleared during the reload and set again to PTempDocNo at the end.
    ''' The function returns True whether or not any rows were found.
    ''' </summary>
    Public Function LoadGridFilterData(Optional ByVal StrFilter As String = "") As Boolean
        Dim Res As Boolean = False
        Me.Cursor = Cursors.WaitCursor

        Dim groups As String = ""

        viewGrid.Grid.Redraw = False
        ReportFGOLEFlex("A_VwpreAccDocItemsMain", viewGrid.Grid, StrFilter + IIf(Trim(StrFilter) <> "", " And preUserCode =" + Pub1.MyUserCode, " preUserCode =" + Pub1.MyUserCode), False, True, False, 0, 1, Nothing, "idRow", IIf(Trim(viewGrid.Groups) = "", 0, viewGrid.Groups.Split(","c).Count))
        viewGrid.Groups = groups
        RowInit = viewGrid.Grid.Rows.Count - 1
        viewGrid.Grid.Redraw = True
        Res = True
        ' Rows with a positive number in column 0 get False in column 2, so column 2 is no longer
        ' empty for them.
        For intRow As Integer = viewGrid.Grid.Rows.Fixed To viewGrid.Grid.Rows.Count - 1
            If Val(viewGrid.Grid(intRow, 0)) > 0 Then
                viewGrid.Grid(intRow, 2) = False
            End If

        Next
        ' Sorting by column 0 before regrouping keeps the rows in their numbered order inside each
        ' group.
        viewGrid.Grid.Sort(SortFlags.Ascending, 0)
        viewGrid.Groups = "PTempDocNo"
        Me.Cursor = Cursors.Default
        Return Res
    End Function


    Private Sub CheckBox1_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ChkRowsFilter.CheckedChanged
        ' Shows or hides the grid's filter row to match the check box state.
        viewGrid.FilterRow = ChkRowsFilter.CheckState
    End Sub

    Private Sub ChkShowAllCols_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ChkShowAllCols.CheckedChanged

        ' Checked shows only columns 0 to 17. Unchecked shows every column except column 0. Either
        ' way the groups are rebuilt afterwards.
        If ChkShowAllCols.CheckState = CheckState.Checked Then
            With viewGrid.Grid
                For Each dc As Column In .Cols
                    Select Case dc.Index
                        Case 0 To 17
                            dc.Visible = True
                        Case Else
                            dc.Visible = False
                    End Select
                Next
            End With
        Else
            For Each clnt As Column In viewGrid.Grid.Cols
                If clnt.Index <> 0 Then
                    clnt.Visible = True
                End If
            Next
        End If
        viewGrid.UpdateGroups()

    End Sub

    Private Sub CmdDelCheck_Click(eventSender As Object, e As EventArgs) Handles CmdDelCheck.Click
        If MsgBox("آیا حذف انجام شود؟", vbYesNo) = vbYes Then
            delrowsdrag(viewGrid.Grid)
        End If
    End Sub
    ''' <summary>
    ''' Deletes from A_preAccDocItems every row whose column-1 flag is a Boolean True, keyed by
    ''' idRow, and then reloads and regroups the grid. First it sorts on the idRow column using each
    ''' column's own sort setting. Errors are reported through the shared error routines, and redraw
    ''' is always restored.
    ''' </summary>
    Public Function delrowsdrag(ByRef g As C1FlexGrid) As Boolean
        Dim Res As Boolean
        Dim ErrLevel As Integer
        Me.Cursor = Cursors.WaitCursor
        Dim strSQL As String
        viewGrid.Grid.Redraw = False
        On Error GoTo L1
        g.Col = g.Cols("idRow").Index
        g.Sort(SortFlags.UseColSort, g.Cols.Fixed, g.Cols.Count - 1)
        For rowNode As Integer = 0 To viewGrid.Grid.Rows.Count - 1

            ' Group header rows have empty or non-Boolean text in column 1, so the two checks
            ' below skip them.
            If viewGrid.Grid.GetDataDisplay(rowNode, 1) <> "" Then
                If CType(viewGrid.Grid(rowNode, 1), Object).GetType Is GetType(Boolean) Then
                    If CType(viewGrid.Grid(rowNode, 1), Boolean) Then
                        ' idRow is formatted with the invariant culture so the SQL gets plain
                        ' digits whatever the locale.
                        strSQL = "DELETE FROM dbo.A_preAccDocItems  WHERE idRow =" & CLng(viewGrid.Grid(rowNode, g.Cols("idRow").Index)).ToString(Globalization.CultureInfo.InvariantCulture)
                        If ExecuteX(strSQL, False, 200, False, True, 0, Nothing) < 0 Then
                            GoTo L1
                        Else
                            ' A row is unchecked only after its delete succeeds. A failed delete
                            ' jumps to error handling and leaves later rows untouched.
                            viewGrid.Grid(rowNode, 1) = False
                        End If
                    End If
                End If
            End If
        Next
        If LoadGridFilterData() Then
            viewGrid.Groups = "PTempDocNo"
            viewGrid.UpdateGroups()
            Me.Cursor = Cursors.Default
            viewGrid.Grid.Redraw = True
        Else
            GoTo L1
        End If
        Exit Function

L1:
        If Not CheckAdoErr(Err(), ErrLevel, False) Then
            If Not CheckVBErr(ErrLevel) Then
                strSQL = "Load: Save Form Closing Error! "
                PushErr(strSQL, ErrLevel)
            End If
        End If

        Me.Cursor = Cursors.Default
        viewGrid.Grid.Redraw = True
        QueryErrors(False)

    End Function


    Private Sub ChkSelAll_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ChkSelAll.CheckedChanged
        ' Sets the check column to the check box state, but only on rows whose column 2 shows
        ' something, which leaves group header rows unchanged.
        For i = 1 To viewGrid.Grid.Rows.Count - 1
            If viewGrid.Grid.GetDataDisplay(i, 2) <> "" Then
                viewGrid.Grid(i, 1) = ChkSelAll.CheckState

            End If
        Next
    End Sub

    ''' <summary>
    ''' Replaces every row in A_preAccDocItems, not only the current user's, with the first sheet of
    ''' a chosen Excel file. The sheet must have the same layout as an exported draft. After
    ''' confirmation, the sheet is loaded into the grid with no fixed rows or columns, converted to
    ''' a DataTable and inserted row by row. The grid is then reloaded and renumbered.
    ''' </summary>
    Private Sub ImpExcel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ImpExcel.Click
        Dim ErrLevel, rw As Integer
        Dim strSQL As String = ""
        Dim FileName As String = ""
        Dim SheetName As String = ""
        Err.Clear()
        On Error GoTo L1
        If MsgBox("از شیت اول فقط استخراج می گردد فرمت اطلاعات باید عینا پیش نویس ذخیره شده باشد ؟", vbYesNo, "توجه") = vbNo Then
            Exit Sub
        End If
        If Not OpenFileDialogExcel.ShowDialog() = DialogResult.OK Then
            Exit Sub
        End If
        FileName = OpenFileDialogExcel.FileName
        Me.Cursor = Cursors.WaitCursor
        Dim strFlxTmp As String = viewGrid.Groups
        viewGrid.Grid.Redraw = False
        Dim Sheets() = viewGrid.Grid.LoadExcelSheetNames(FileName)
        For Each sheet As String In Sheets
            rw += 1
            ' Zero fixed rows and columns let the sheet's header cells load as ordinary cells.
            ' Only the first sheet name (rw = 1) is loaded.
            viewGrid.Grid.Cols.Fixed = 0
            viewGrid.Grid.Rows.Fixed = 0
            If rw = 1 Then
                Call viewGrid.Grid.LoadExcel(FileName, sheet, C1.Win.C1FlexGrid.FileFlags.IncludeFixedCells)
            End If
        Next
        ' Copies each non-empty column name onto the next position from the left. For example,
        ' names "", "a", "b" give columns 0 and 1 the names "a" and "b".
        Dim intCol2Row As Integer = 0
        For intCol = viewGrid.Grid.Cols.Fixed To viewGrid.Grid.Cols.Count - 1
            If viewGrid.Grid.Cols(intCol).Name <> "" Then
                viewGrid.Grid.Cols(intCol2Row).Name = viewGrid.Grid.Cols(intCol).Name

                intCol2Row += 1
            End If

        Next
        viewGrid.Grid.AllowSorting = AllowSortingEnum.MultiColumn
        ' Sets the sort order of columns 41 and 42; no sort is run here.
        viewGrid.Grid.Cols(41).Sort = SortFlags.Ascending
        viewGrid.Grid.Cols(42).Sort = SortFlags.Ascending
        ' The whole table is emptied before the insert, with no transaction around the two steps.
        strSQL = "Delete From A_preAccDocItems"
        If ExecuteX(strSQL, False, 200, False, True, 0, Nothing) < 0 Then
            GoTo L1
        End If
        Dim dt As DataTable = FlxCreateDataTablePre(viewGrid.Grid)

        dt.TableName = "A_preAccDocItems"
        ' Descriptive and key columns are dropped so the rows passed to InsertDataRow carry no
        ' idRow or description fields.
        dt.Columns.Remove("CAstAccDesc")
        dt.Columns.Remove("CDetailAccDesc2")
        dt.Columns.Remove("CDetailAccDesc")
        dt.Columns.Remove("CDetailAccDesc3")
        dt.Columns.Remove("SysDesc")
        dt.Columns.Remove("BDocDesc")
        dt.Columns.Remove("preUserName")
        dt.Columns.Remove("CAccCondition")
        dt.Columns.Remove("CAccCondition2")
        dt.Columns.Remove("CAccCondition3")
        dt.Columns.Remove("idRow")
        'Insert Datatable Rows one by one 
        For Each dr As DataRow In dt.Rows
            DevTools.InsertDataRow(dr)
        Next
        viewGrid.Grid.Redraw = True
        If Not LoadGridFilterData() Then
            GoTo L1
        Else
            viewGrid.Groups = "PTempDocNo"
            viewGrid.UpdateGroups()
            RowInit = viewGrid.Grid.Rows.Count - 1
            Me.Cursor = Cursors.Default
            insertRowNumberOLEFlex(viewGrid.Grid)
            MsgBox("بارگذاری انجام شد")
        End If
        Exit Sub
L1:
        If Not CheckAdoErr(Err(), ErrLevel, False) Then
            If Not CheckVBErr(ErrLevel) Then
                strSQL = "CmdSave: Unknown Error! "
                PushErr(strSQL, ErrLevel)
            End If
        End If
        QueryErrors(False)
        EnaDis(1)
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Numbers the visible rows that are not group nodes in column 0, counting from 1. For example,
    ''' a group node in row 1 and data in rows 2 and 3 give 1 and 2.
    ''' </summary>
    Public Sub insertRowNumberOLEFlex(ByRef VSFlex As C1FlexGrid)
        Dim i, rw As Integer
        rw = 1
        VSFlex.Redraw = False

        For i = 1 To VSFlex.Rows.Count - 1
            If VSFlex.Rows(i).IsVisible And Not VSFlex.Rows(i).IsNode Then
                VSFlex(i, 0) = rw
                rw += 1
            End If
        Next
        VSFlex.Redraw = True
    End Sub

    ''' <summary>
    ''' Builds a DataTable from the grid and skips its last column. Each table column takes the grid
    ''' column's name, or "col" plus its index when the name is empty. Its type comes from the grid
    ''' column's DataType, or Object when none is set.
    ''' </summary>
    Private Function FlxCreateDataTablePre(flex As C1FlexGrid) As DataTable
        Dim tbl As New DataTable()

        For col As Integer = flex.Cols.Fixed To flex.Cols.Count - 2
            Dim flxCol As Column = flex.Cols(col)

            ' Create the DataTable column name from the Column.Name.
            ' If the result is empty, create a name from the Column index instead.
            Dim colName As String = If(String.IsNullOrEmpty(flxCol.Name), String.Format("col{0}", col), flxCol.Name)


            ' Infer the column DataType from flxCol.DataType (the underlying value type for the Column).
            Dim colType As Type = If(flxCol.DataType Is Nothing, GetType(Object), flxCol.DataType)

            tbl.Columns.Add(colName, colType)
        Next

        Dim tblRow As DataRow
        Dim flexRow As Long
        Dim vartmp As String
        For row As Integer = flex.Rows.Fixed To flex.Rows.Count - 1
            ' A row with an empty column 2 is taken as a group header, and its column-1 number
            ' becomes the value for the data rows after it.
            If flex(row, 2) IsNot Nothing Then
                tblRow = tbl.NewRow()

                For col As Integer = flex.Cols.Fixed To flex.Cols.Count - 2

                    Dim value As Object = flex(row, col)
                    If value IsNot Nothing Then
                        ' Values shift left by the fixed column count. Column index Fixed of the
                        ' table, column 0 after an Excel load, is overwritten with the current
                        ' header number.
                        tblRow(col - flex.Cols.Fixed) = value
                        tblRow(flex.Cols.Fixed) = flexRow
                    End If
                Next

                tbl.Rows.Add(tblRow)
            Else
                ' A fixed label is stripped from the header text and the rest is read as an
                ' integer. A header with any other text raises an error.
                flexRow = CInt(Replace(CStr(flex(row, 1)), "شماره:", ""))
            End If
        Next

        Return tbl
    End Function

    Private Sub CmdDocAll_Click(sender As Object, e As EventArgs) Handles CmdDocAll.Click
        Dim LastTrSer As Integer
        Dim ErrLevel As Short = 1

        ' A DtoN result below zero means the text is not a valid date. Both the date range and the
        ' number range are checked whichever option is selected.
        If DateConvert.DtoN(MskDateFrom.Text) < 0 Then
            MsgBox("تاریخ شروع صحیح وارد گردد")
            MskDateFrom.Focus()
            Exit Sub
        End If
        If DateConvert.DtoN(MskDateTo.Text) < 0 Then
            MsgBox("تاریخ پایان صحیح وارد گردد")
            MskDateTo.Focus()
            Exit Sub
        End If
        If Trim(txtDocFrom.Text) = "" OrElse Trim(txtDocTo.Text) = "" OrElse CInt(txtDocFrom.Text) > CInt(txtDocTo.Text) Then
            MsgBox("شماره اسناد چک گردد")
            txtDocFrom.Focus()
            Exit Sub
        End If
        On Error GoTo L1
        ' The stored procedure runs in its own transaction, which is committed only when ExecuteX
        ' returns zero or more.
        Dim MyTr As SqlTransaction = Pub1.MyCn.BeginTransaction
        Dim Res As Integer
        Me.Cursor = Cursors.WaitCursor
        EnaDis(0)

        ' Arguments in order: start date, end date, first and last document number, quoted
        ' financial year with apostrophes doubled, mode 0 for dates or 1 for numbers, user code,
        ' keep-number flag and merge flag.
        Dim strSQL As String = " A_SpImportDocToPredoc " & DateConvert.DtoN(MskDateFrom.Text) &
            "," &
            DateConvert.DtoN(MskDateTo.Text) & "," & CInt(txtDocFrom.Text) & "," & CInt(txtDocTo.Text) & ",'" & Replace(txtFinancYear.Text, "'", "''") & "'," & IIf(optDocDate.Checked, 0, 1) & "," & Pub1.MyUserCode & "," &
            IIf(ChkDocNo.Checked, 1, 0) & "," &
            IIf(ChkDocMerge.Checked, 1, 0)
        Res = ExecuteX(strSQL, False, 0, False, True, ErrLevel, MyTr)
        If Res < 0 Then
            GoTo L1
        Else
            MyTr.Commit()
            Me.Cursor = Cursors.Default
            EnaDis(1)
            MsgBox("پیش نویس اسناد مالی در بازه مورد نظر انجام پذیرفت")
            If Not LoadGridFilterData() Then
                GoTo L1
            Else
                viewGrid.Groups = "PTempDocNo"
                viewGrid.UpdateGroups()
                viewGrid.Grid.Sort(SortFlags.Ascending, 0)
            End If
            Exit Sub
        End If
L1:
        If Not CheckAdoErr(Err(), ErrLevel, False) Then
            If Not CheckVBErr(ErrLevel) Then
                strSQL = "CmdSave: Unknown Error! "
                PushErr(strSQL, ErrLevel)
            End If
        End If

        ' Rolls back the open transaction before errors are shown and the controls are enabled
        ' again.
        If Not IsNothing(MyTr) Then
            MyTr.Rollback()
        End If
        QueryErrors(False)
        EnaDis(1)
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' This handler and optDocNo's do the reverse of each other: dates show for date mode, while
    ''' document numbers and the year show for number mode.
    ''' </summary>
    Private Sub optDocDate_CheckedChanged(sender As Object, e As EventArgs) Handles optDocDate.CheckedChanged
        MskDateFrom.Visible = optDocDate.Checked
        MskDateTo.Visible = optDocDate.Checked
        LblDocDateFrom.Visible = optDocDate.Checked
        LblDocDateTo.Visible = optDocDate.Checked
        txtDocFrom.Visible = Not optDocDate.Checked
        txtDocTo.Visible = Not optDocDate.Checked
        LblDocNoFrom.Visible = Not optDocDate.Checked
        LblDocNoTo.Visible = Not optDocDate.Checked
        txtFinancYear.Visible = Not optDocDate.Checked
        lblfinancyear.Visible = Not optDocDate.Checked
    End Sub

    Private Sub optDocNo_CheckedChanged(sender As Object, e As EventArgs) Handles optDocNo.CheckedChanged
        MskDateFrom.Visible = Not optDocNo.Checked
        MskDateTo.Visible = Not optDocNo.Checked
        LblDocDateFrom.Visible = Not optDocNo.Checked
        LblDocDateTo.Visible = Not optDocNo.Checked
        txtDocFrom.Visible = optDocNo.Checked
        txtDocTo.Visible = optDocNo.Checked
        LblDocNoFrom.Visible = optDocNo.Checked
        LblDocNoTo.Visible = optDocNo.Checked
        txtFinancYear.Visible = optDocNo.Checked
        lblfinancyear.Visible = optDocNo.Checked
    End Sub
    ''' <summary>
    ''' Cmod 0 disables all six command groups; any other value enables them.
    ''' </summary>
    Public Sub EnaDis(ByVal Cmod As Short)
        If Cmod = 0 Then
            GrpDel.Enabled = False
            GrpDocGen.Enabled = False
            GrpExport.Enabled = False
            GrpImport.Enabled = False
            GrpOptions.Enabled = False
            GrpOther.Enabled = False
        Else
            GrpDel.Enabled = True
            GrpDocGen.Enabled = True
            GrpExport.Enabled = True
            GrpImport.Enabled = True
            GrpOptions.Enabled = True
            GrpOther.Enabled = True
        End If
    End Sub

    Private Sub CmdDocIns_Click(sender As Object, e As EventArgs) Handles CmdDocIns.Click
        Dim Res As Integer
        Dim ErrLevel As Short = 1
        On Error GoTo L0

        ' Turns the current user's drafts into temporary documents in one transaction. The
        ' non-negative result of ExecuteX appears in the message as the count.
        Dim MyTr As SqlTransaction = Pub1.MyCn.BeginTransaction
        Me.Cursor = Cursors.WaitCursor
        EnaDis(0)
        Dim strSQL As String = " A_SpExportPredocToDoc " & Pub1.MyUserCode
        Res = ExecuteX(strSQL, False, 0, False, True, ErrLevel, MyTr)
        If Res < 0 Then
            GoTo L0
        Else
            MyTr.Commit()
            Me.Cursor = Cursors.Default
            EnaDis(1)
            MsgBox("تبدیل اسناد پیش نویس به اسناد موقت انجام شد " & Res.ToString & " به تعداد ")
        End If

        Exit Sub
L0:
        If Not CheckAdoErr(Err(), ErrLevel, False) Then
            If Not CheckVBErr(ErrLevel) Then
                strSQL = "CmdSave: Unknown Error! "
                PushErr(strSQL, ErrLevel)
            End If
        End If
        ' On failure the transaction is rolled back and the command groups are enabled again.
        If Not IsNothing(MyTr) Then
            MyTr.Rollback()
        End If
        QueryErrors(False)
        EnaDis(1)
        Me.Cursor = Cursors.Default
    End Sub
End Class
End Namespace
