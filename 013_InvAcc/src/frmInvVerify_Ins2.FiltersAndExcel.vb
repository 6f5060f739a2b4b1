' Rearranges, filters and collapses the fgList grid, and moves its data to and from Excel
' workbooks. Checking ChkGoodCode calls ArrangeForSum, and unchecking it calls ArrangeForSumClear,
' which restores the column positions held in the shared cl* index fields. The filter, export and
' import code all read those fields. CmdFilter builds per-column condition filters through
' FilterCreator and then applies them together. Export copies cell values into a temporary grid
' and saves it as xlsx; import reads the first sheet back and writes changed amounts into rows
' matched by tag number, re-running fgList_AfterEdit for each change.
Imports C1.Win.C1FlexGrid.Classic
Imports C1.Win.C1FlexGrid
Imports C1.Win.C1FlexGrid.Util
Imports System.Runtime.InteropServices
Imports JMPUB.SQLLib
Imports JMPUB.Pub1

Partial Class frmInvVerify_Ins2
    Inherits DevExpress.XtraEditors.XtraForm


    ''' <summary>
    ''' Returns the grid to its ungrouped layout: it shows every column, resets the cl* index fields
    ''' to positions 0–17, moves the named columns to those positions and removes subtotal rows.
    ''' Redraw stays off until the end, so the grid repaints once instead of after every move.
    ''' </summary>
    Sub ArrangeForSumClear()
        With Me.fgList
            .Redraw = RedrawSettings.flexRDNone
            ' Starts at 1, so column 0 keeps whatever visibility it had.
            For Lp As Integer = 1 To .ColumnCollection.Count - 1
                If .ColumnCollection.Item(Lp).IsVisible = False Then .ColumnCollection.Item(Lp).Visible = True
            Next Lp
            With Me.fgList
                ' Either value of DeveloperFlag leaves the three faulty columns and Stock visible.
                If objConnect.DeveloperFlag = False Then
                    .ColHidden(clFirstFaulty) = False
                    .ColHidden(clSecondFaulty) = False
                    .ColHidden(clThirdFaulty) = False
                    .ColHidden(clStock) = False
                Else
                    .ColHidden(clFirstFaulty) = False
                    .ColHidden(clSecondFaulty) = False
                    .ColHidden(clThirdFaulty) = False
                    .ColHidden(clStock) = False
                End If

                ' These calls use the cl* values left by the previous layout, because the fields
                ' are reassigned only below.
                .ColHidden(clOLDFirstAmount) = True
                .ColHidden(clOLDSecondAmount) = True
                .ColHidden(clOLDThirdAmount) = True
            End With
            ' Filters, export and import all index columns through these fields, so the values
            ' must match where the Move calls below put each column.
            clIdRow = 0
            clTagNo = 1
            clGoodCode = 2
            clGoodName = 3
            clBatchDesc = 4
            clBatchNo = 5
            clBatchYear = 6
            clStock = 7
            clFirstAmount = 8
            clSecondAmount = 9
            clThirdAmount = 10
            clFirstFaulty = 11
            clSecondFaulty = 12
            clThirdFaulty = 13
            clOLDFirstAmount = 14
            clOLDSecondAmount = 15
            clOLDThirdAmount = 16
            clSerialNoBatch = 17
            ' Moves run in ascending target order, so placing one column shifts only columns to
            ' its right and never displaces one already placed. GoodName, IdRow, the OLD amounts
            ' and SerialNoBatch are not moved; their indexes rely on the columns settling there.
            .ColumnCollection.Item("TagNo").Move(clTagNo)
            .ColumnCollection.Item("GoodCode").Move(clGoodCode)
            .ColumnCollection.Item("BatchDesc").Move(clBatchDesc)
            .ColumnCollection.Item("BatchNo").Move(clBatchNo)
            .ColumnCollection.Item("BatchYear").Move(clBatchYear)
            .ColumnCollection.Item("Stock").Move(clStock)
            .ColumnCollection.Item("FirstAmount").Move(clFirstAmount)
            .ColumnCollection.Item("SecondAmount").Move(clSecondAmount)
            .ColumnCollection.Item("ThirdAmount").Move(clThirdAmount)
            .ColumnCollection.Item("FirstFaulty").Move(clFirstFaulty)
            .ColumnCollection.Item("SecondFaulty").Move(clSecondFaulty)
            .ColumnCollection.Item("ThirdFaulty").Move(clThirdFaulty)
            ' Removes the subtotal rows that grouping added, leaving only data rows.
            .Subtotal(AggregateEnum.Clear)
            ' SafeIndex finds the GoodCode column's position after the moves, for autosizing.
            Me.fgList.AutoSize(fgList.ColumnCollection.Item("GoodCode").SafeIndex)

            .Redraw = RedrawSettings.flexRDDirect
        End With
    End Sub

    Private Sub ChkGoodCode_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkGoodCode.CheckStateChanged

        If ChkGoodCode.Checked = True Then
            ArrangeForSum()
        Else
            ArrangeForSumClear()
        End If
    End Sub


    ''' <summary>
    ''' Each case clears all filters first, so conditions from an earlier mode never combine with
    ''' the new ones. Case 0 only clears.
    ''' </summary>
    Private Sub CmdFilter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdFilter.Click

        Select Case RadLock.SelectedIndex
            Case 0
                fgList.ClearFilter()
            Case 1
                fgList.ClearFilter()
                ' Because AndOr defaults to False, the two conditions are OR-ed. With TxtA1Diff
                ' "5", a row passes when GoodFirstFaulty >= 5 or <= -5, meaning the difference is
                ' at least 5 either way.
                FilterCreator("GoodFirstFaulty", TxtA1Diff.Text, , True, , _
            (-1 * Val(TxtA1Diff.Text)), ConditionOperator.LessOrEqual)

            Case 2
                fgList.ClearFilter()
                FilterCreator("GoodSecondFaulty", TxtA2Diff.Text, ConditionOperator.GreaterOrEqual, True, , _
                 (-1 * Val(TxtA2Diff.Text)), ConditionOperator.LessOrEqual)

                ' Adds a filter on a second column, so a row must also have a nonzero
                ' GoodFirstFaulty.
                If RadAmount2.SelectedIndex = 1 Then
                    FilterCreator("GoodFirstFaulty", "0", ConditionOperator.NotEqual)

                End If
            Case 3
                fgList.ClearFilter()
                ' FilterCreator resets a column's filter before setting it. When two checked items
                ' target the same column, the later call replaces the earlier one; here they set
                ' identical conditions.
                If ChkAmount3.Items.Item(0).CheckState = CheckState.Checked Then


                    FilterCreator("GoodFirstFaulty", "0", ConditionOperator.NotEqual)
                    FilterCreator("GoodSecondFaulty", "0", ConditionOperator.NotEqual)
                End If
                If ChkAmount3.Items.Item(1).CheckState = CheckState.Checked Then


                    FilterCreator("GoodFirstFaulty", "0", ConditionOperator.NotEqual)
                    FilterCreator("Stock", TxtLimit.Text, ConditionOperator.GreaterOrEqual)
                End If
                If ChkAmount3.Items.Item(2).CheckState = CheckState.Checked Then


                    FilterCreator("GoodSecondFaulty", "0", ConditionOperator.NotEqual)
                    FilterCreator("Stock", TxtLimit.Text, ConditionOperator.GreaterOrEqual)
                End If

                ' The GoodThirdFaulty band is applied in case 3 whatever items are checked, using
                ' the same OR-ed ±limit logic as case 1.
                FilterCreator("GoodThirdFaulty", TxtA3Diff.Text, , True, , _
    (-1 * Val(TxtA3Diff.Text)), ConditionOperator.LessOrEqual)

        End Select
        ' Runs the column filters built above against the rows.
        fgList.ApplyFilters()
    End Sub


    ''' <summary>
    ''' Replaces the filter of the named column with a condition filter. Condition1 is always set.
    ''' Condition2 is set only when TwoP is True, and AndOr True means both must hold while False
    ''' means either is enough. Parameters are text; a numeric second bound such as -1 * Val("5")
    ''' arrives as "-5" through implicit conversion.
    ''' </summary>
    Sub FilterCreator(ByVal ColName As String, ByVal CP1 As String, _
    Optional ByVal Cp1Cond As ConditionOperator = ConditionOperator.GreaterOrEqual _
    , Optional ByVal TwoP As Boolean = False, Optional ByVal AndOr As Boolean = False, _
    Optional ByVal Cp2 As String = "", Optional ByVal Cp2Cond As ConditionOperator = ConditionOperator.LessOrEqual)
        With fgList.ColumnCollection.Item(ColName)
            With CType(.Filter, ColumnFilter)
                ' Clears any earlier filter on this column so conditions never accumulate.
                .Reset()
                Dim cf As ConditionFilter = .ConditionFilter
                cf.Condition1.Operator = Cp1Cond
                cf.Condition1.Parameter = CP1
                If TwoP Then
                    cf.AndConditions = AndOr
                    cf.Condition2.Operator = Cp2Cond
                    cf.Condition2.Parameter = Cp2
                End If
                .Apply(cf)
            End With
        End With
    End Sub


    Private Sub CmdFilterRem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdFilterRem.Click
        fgList.ClearFilter()
    End Sub


    Private Sub ChkStock_CheckStateChanged(ByVal sender As Object, ByVal e As EventArgs)

    End Sub

    Private Sub fgList_RowValidating(ByVal sender As Object, ByVal e As RowColEventArgs) Handles fgList.RowValidating

    End Sub
    ''' <summary>
    ''' Only subtotal rows are outline nodes, so after ArrangeForSumClear removes subtotals the loop
    ''' changes nothing. Row 0 is skipped as the header.
    ''' </summary>
    Private Sub _CollapseNodes(ByVal Collapse As Boolean, ByVal VsFlex As C1FlexGridClassic)
        'Collapse or expand all outline nodes
        With VsFlex
            For r As Integer = 1 To .Rows - 1
                If .IsSubtotal(r) Then
                    .IsCollapsed(r) = Collapse
                End If
            Next
        End With
    End Sub

    Private Sub ChkCollapseGood_CheckStateChanged1(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkCollapseGood.CheckStateChanged
        _CollapseNodes(ChkCollapseGood.Checked, Me.fgList)
    End Sub

    ''' <summary>
    ''' Exports through a copy, so hiding export-only columns leaves the on-screen grid unchanged.
    ''' Cancelling the dialog only disposes it; errors go to L0, which reports through the shared
    ''' error helpers and restores the cursor.
    ''' </summary>
    Private Sub ExpExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExpExcel.Click
        On Error GoTo L0
        Dim dlg As New SaveFileDialog
        Dim Filename As String
        Dim myC1FlexGrid As C1FlexGridClassic
        Filename = ""
        With dlg
            .Filter = "Excel files (*.xlsx)|*.xlsx"
            .Title = "ذخیره فایل اکسل"
            .DefaultExt = "xlsx"
            .OverwritePrompt = True
            .InitialDirectory = (Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments))
            .RestoreDirectory = True
        End With
        If dlg.ShowDialog() = DialogResult.OK Then
            Filename = dlg.FileName
            myC1FlexGrid = New C1FlexGridClassic
            CopyGridData(Me.fgList, myC1FlexGrid)
            myC1FlexGrid.Font = New Font("Tahoma", 8.25)

            With myC1FlexGrid
                ' The copy keeps fgList's column positions, so the current cl* indexes address the
                ' same columns here.
                .ColHidden(clOLDFirstAmount) = True
                .ColHidden(clOLDSecondAmount) = True
                .ColHidden(clOLDThirdAmount) = True
                .ColHidden(clGoodFirstFaulty) = True
                .ColHidden(clGoodSecondFaulty) = True
                .ColHidden(clGoodThirdFaulty) = True
            End With

            ' The cast exposes SaveExcel. IncludeFixedCells writes the header row, and OpenXml
            ' produces the xlsx format the dialog offers.
            CType(myC1FlexGrid, C1FlexGridBase).SaveExcel(Filename, FileFlags.IncludeFixedCells Or FileFlags.OpenXml)
            myC1FlexGrid.Dispose()
        End If
        dlg.Dispose()
        Exit Sub

L0:
        Dim i As Integer
        If CheckAdoErr(Err, i, False) Then
        ElseIf CheckVBErr(i) Then
        Else
            PushErr("CmdSave: Unknown Error! ", i)
        End If
        DevTools.QueryErrors(False)
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Copies the grid dimensions and raw cell values, not styles or column names. Rows and Cols
    ''' are sized before the loop so every Item write is in range, and the loop starts at 0 so
    ''' header cells are copied too. No value is returned; the destination is filled in place.
    ''' </summary>
    Public Function CopyGridData(ByVal FlexGridSource As C1FlexGridClassic, ByRef FlexGridDest As C1FlexGridClassic)
        'Copy Grid
        'copy column structure 

        FlexGridDest.Cols = FlexGridSource.Cols
        FlexGridDest.Rows = FlexGridSource.Rows
        FlexGridDest.FixedCols = FlexGridSource.FixedCols
        FlexGridDest.FixedRows = FlexGridSource.FixedRows

        'copy data row by row
        Dim irow, icol As Integer
        For irow = 0 To FlexGridSource.Rows - 1
            For icol = 0 To FlexGridSource.Cols - 1
                FlexGridDest.Item(irow, icol) = FlexGridSource.Item(irow, icol)
            Next
        Next
        FlexGridDest.ColumnCollection.Item(clStock).Visible = False
    End Function


    ''' <summary>
    ''' Imports the first sheet of a workbook and matches its rows to fgList by tag number. For each
    ''' of the three amounts, the value is written only when the target cell is PaleGreen and
    ''' differs, then fgList_AfterEdit runs as if the user had edited it. Workbook columns are read
    ''' at the current cl* positions, so the file must have the layout the export produces.
    ''' </summary>
    Private Sub ImpExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImpExcel.Click
        Dim SheetCount, r As Integer
        Dim Filename As String = ""
        Dim OK As String = ""
        Dim PID As String = ""



        Err.Clear()

        On Error GoTo L0

        If MsgBox("از شیت اول طبق فرمت ساخته شده توسط سیستم اطلاعات استخراج می گردد  آیا انتقال شروع شود ؟", MsgBoxStyle.YesNo, "توجه") = MsgBoxResult.No Then
            Exit Sub
        End If
        If OpenFileDialogExcel.ShowDialog() <> DialogResult.OK Then
            Exit Sub
        End If
        Filename = OpenFileDialogExcel.FileName

        Dim myC1Grid As New C1FlexGridClassic
        Dim sheets() As String = CType(myC1Grid, C1FlexGridBase).LoadExcelSheetNames(Filename)
        ' Sheets are counted, but only the first is loaded.
        For Each sheetName As String In sheets
            SheetCount += 1
            ' Set to zero before loading, so row 0 holds the header and data starts at row 1.
            myC1Grid.FixedCols = 0
            myC1Grid.FixedRows = 0
            If SheetCount = 1 Then
                CType(myC1Grid, C1FlexGridBase).LoadExcel(Filename, sheetName)
            End If
        Next sheetName
        CType(myC1Grid, C1FlexGridBase).AllowFiltering = True
        Dim FoundRow As Integer
        Dim tempAmount As Double
        ' Redraw stays off during the bulk updates and is restored on both the normal and error
        ' paths.
        Me.fgList.Redraw = RedrawSettings.flexRDNone
        For r = 1 To myC1Grid.Rows - 1
            tempAmount = 0
            ' Searches the tag column from row 0. A result above 0 excludes the header row and the
            ' -1 returned when no match exists.
            FoundRow = Me.fgList.FindRow(myC1Grid.TextMatrix(r, clTagNo), 0, clTagNo)

            If FoundRow > 0 Then

                ' The plain And evaluates both comparisons. Cells that are not PaleGreen are never
                ' overwritten, whatever the workbook holds.
                If CType(Me.fgList.Cell(CellPropertySettings.flexcpBackColor, FoundRow, clFirstAmount), Color) = Color.PaleGreen And Me.fgList.Item(FoundRow, clFirstAmount) <> myC1Grid.Item(r, clFirstAmount) Then
                    Me.fgList.Item(FoundRow, clFirstAmount) = myC1Grid.Item(r, clFirstAmount)
                    ' Calling the AfterEdit handler directly runs the same follow-up as a manual
                    ' edit of this cell.
                    Me.fgList_AfterEdit(Me.fgList, New RowColEventArgs(FoundRow, clFirstAmount))
                End If
                If CType(Me.fgList.Cell(CellPropertySettings.flexcpBackColor, FoundRow, clSecondAmount), Color) = Color.PaleGreen And Me.fgList.Item(FoundRow, clSecondAmount) <> myC1Grid.Item(r, clSecondAmount) Then
                    Me.fgList.Item(FoundRow, clSecondAmount) = myC1Grid.Item(r, clSecondAmount)
                    Me.fgList_AfterEdit(Me.fgList, New RowColEventArgs(FoundRow, clSecondAmount))
                End If

                If CType(Me.fgList.Cell(CellPropertySettings.flexcpBackColor, FoundRow, clThirdAmount), Color) = Color.PaleGreen And Me.fgList.Item(FoundRow, clThirdAmount) <> myC1Grid.Item(r, clThirdAmount) Then
                    Me.fgList.Item(FoundRow, clThirdAmount) = myC1Grid.Item(r, clThirdAmount)
                    Me.fgList_AfterEdit(Me.fgList, New RowColEventArgs(FoundRow, clThirdAmount))
                End If

            End If
        Next
        Me.fgList.Redraw = RedrawSettings.flexRDDirect
        myC1Grid.Dispose()
        Exit Sub

' Restores drawing and frees the temporary grid before reporting, so the form is not left frozen.
L0:
        Dim i As Integer
        Me.fgList.Redraw = RedrawSettings.flexRDDirect
        If myC1Grid IsNot Nothing Then myC1Grid.Dispose()
        If CheckAdoErr(Err, i, False) Then
        ElseIf CheckVBErr(i) Then
        Else
            If Trim(PID) <> "" Then
                PushErr("Load Excell: ! ", _
                                 PID & " کد پرسنلی دارای مقادیر نا صحیح می باشد   ")


            Else
                If Trim(OK) <> "" Then
                    PushErr("Load Excell: ! ", _
                                     OK & " کد پرسنلی موجود نیست   ")
                Else
                    PushErr("Load Excell: ! ", _
                                     " خطا نا مشخص فایل اکسل چک شود")

                End If

            End If

        End If
        ' Stores any queued error text through MyCn and empties it, so the next operation starts
        ' with no pending errors.
        If PossibleErrors <> "" Then 'If there is at least one error
            StoreArray(MyCn, PossibleErrors) 'make an error record(s)
            PossibleErrors = "" 'Clear it for next Transaction
        End If
        ' Pushed on every error path, after the more specific message above.
        PushErr("Load Excell: !: " _
                         & "Can't Complete The Operations!", i)
    End Sub

End Class
