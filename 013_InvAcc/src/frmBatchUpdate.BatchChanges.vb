' Moves goods receipt and delivery rows in flxGoodList to another batch number and year, keeping
' the per-batch stock figures in flxBatchList in step, and then writes the changes to the
' database. FillFlxBatchList loads the batch list through ReportFGOLE. Filtering by an old batch
' number narrows which good rows are visible. SendBatch then rewrites every visible row, calling
' RowBatch and ChangeAmount to shift stock between batch rows and ProduceJob to flag the row. A
' yellow back colour on columns 8 and 9 marks an edited row: ChangeAmount skips rows already
' marked, and PostData saves only marked rows inside one transaction.
Option Strict Off
Option Explicit On
Imports DevExpress.XtraEditors
Imports System.ComponentModel
Imports System.Drawing
Imports JMPUB

Partial Friend Class frmBatchUpdate

    Inherits DevExpress.XtraEditors.XtraForm


    ''' <summary>
    ''' Fills a grid from a query by matching each grid column's Name to a field of the same name,
    ''' returning True on success and False after reporting an error. With Append, new records go
    ''' after the existing rows; otherwise they start at row 1. When TableNameFlag is False,
    ''' viewName is run as the whole query and Cluase is ignored. A column named StockLine gets a
    ''' running total instead of a field value.
    ''' </summary>
    Public Function ReportFGOLE(ByRef viewName As String, ByRef VSList As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic, Optional ByRef Cluase As String = "", Optional ByRef Append As Boolean = False, Optional ByRef TableNameFlag As Boolean = True, Optional ByRef UseSecondCnn As Boolean = False, Optional ByVal pTimeOut As Short = -1, Optional ByRef ErrLevel As Short = 1, Optional ByRef Owntrans As IDbTransaction = Nothing, Optional ByRef OrderClause As String = "") As Boolean
        Dim RetVal As Boolean
        Dim searchQ As String
        Dim SQLServer_ As String
        Dim ReturnQty As Short
        Dim i, r As Integer
        Dim TotalCnt As Double
        Dim RSet As DataTable


        On Error GoTo Err_Renamed
        RetVal = False

        If Not Append Then
            ReturnQty = 0
        Else
            ' Keeps the existing data rows: with 4 rows (the header plus 3 data rows), new records
            ' start at row 4.
            ReturnQty = VSList.Rows - 1
        End If
        If TableNameFlag Then
            searchQ = " Select * From " & viewName + IIf(Cluase = "", "", " Where " & Cluase)
        Else
            searchQ = viewName
        End If

        If OrderClause <> "" Then
            searchQ = searchQ & " ORDER BY  " & OrderClause
        End If

        ' The two calls differ only in the seventh argument, which UseSecondCnn chooses.
        If UseSecondCnn Then
            RSet = SQLLib.SelectX(searchQ, Owntrans, "", True, 0, 200, True, False, 3600)
        Else
            RSet = SQLLib.SelectX(searchQ, Owntrans, "", True, 0, 200, False, False, 3600)
        End If

        ' Drawing is suspended while cells are written, and it is restored on both the success
        ' path and the error path.
        VSList.Redraw = C1.Win.C1FlexGrid.Classic.RedrawSettings.flexRDNone
        ' Example: 5 records with Append off give 6 rows, header included; appended after 3
        ' existing data rows, they give 9.
        VSList.Rows = RSet.Rows.Count + ReturnQty + 1
        r = ReturnQty + 1

        ' Read every record and put it into the list
        For Each row As DataRow In RSet.Rows

            For i = 0 To VSList.Cols - 1
                If Trim(VSList.ColumnCollection(i).Name) <> "" Then
                    ' A RowId column gets the grid row number rather than a field value, so the
                    ' query need not return such a field.
                    If Trim(VSList.ColumnCollection(i).Name) = "RowId" Then
                        VSList(r, i) = r
                    ElseIf IsDBNull(row(Trim(VSList.ColumnCollection(i).Name))) = False Then
                        SQLServer_ = Trim(row(Trim(VSList.ColumnCollection(i).Name)))
                        VSList.Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpText, r, i, r, i) = SQLServer_
                    Else
                        VSList.Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpText, r, i, r, i) = ""
                    End If
                    ' Columns 0, 11 and 14 of this row must already be filled, so the StockLine
                    ' column has to come after them. The total changes only when column 14 differs
                    ' from the row above. Row 1 of a fresh load is compared with the header row.
                    ' It adds column 11 when column 0 contains the marker text, subtracts it
                    ' otherwise, and tints column 12. Example: 5 with the marker, then 2 without
                    ' it, give 5 and then 3.
                    If Trim(VSList.ColumnCollection(i).Name) = "StockLine" Then
                        If VSList.TextMatrix(r, 14) <> VSList.TextMatrix(r - 1, 14) Then
                            TotalCnt = TotalCnt + (IIf((VSList.TextMatrix(r, 0)).Contains("رسيد"), 1, -1) * VSList.ValueMatrix(r, 11))
                            VSList.Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpBackColor, r, 12) = Color.Aqua
                        End If
                        ' A row whose column 14 repeats the row above shows the same total as that
                        ' row.
                        VSList(r, i) = TotalCnt
                    End If
                End If
            Next

            r = r + 1
        Next row

        RSet.Dispose()

        ' Save the total number of records
        VSList.Rows = r

        RetVal = True

        VSList.Redraw = C1.Win.C1FlexGrid.Classic.RedrawSettings.flexRDDirect

        ReportFGOLE = RetVal
        Exit Function
' When ErrLevel is above zero, the error goes onto the SQLLib error stack; when it is zero or
' less, a message box shows it instead.
Err_Renamed:
        VSList.Redraw = C1.Win.C1FlexGrid.Classic.RedrawSettings.flexRDDirect
        If ErrLevel > 0 Then
            If SQLLib.CheckAdoErr(Err, ErrLevel, False) Then
            ElseIf SQLLib.CheckVBErr(ErrLevel) Then
            Else
                SQLLib.PushErr("CmdSave: Unknown Error! ", ErrLevel)
            End If
            SQLLib.PushErr("Field ( " & Trim(VSList.ColKey(i)) & " ) not Found ", ErrLevel)
        Else
            MsgBox(Err.Description)
        End If
        ReportFGOLE = RetVal


    End Function
    ''' <summary>
    ''' Reloads flxBatchList with the distinct batches of one good in a financial year, then reruns
    ''' the stock checkbox handler and autosizes the columns. InnerLayer_ skips both setting the
    ''' wait cursor and resetting it on success.
    ''' </summary>
    Public Sub FillFlxBatchList(ByRef FinancYear_ As String, ByRef GoodCode_ As String, Optional ByRef InnerLayer_ As Boolean = False)
        Dim CopyInSQL As String
        Dim ErrLevel_ As Short = 1
        On Error GoTo Err_Renamed
        If Not InnerLayer_ Then
            Me.Cursor = Cursors.WaitCursor
        End If
        ' Only the header row is kept, so the grid stays empty if the load fails.
        flxBatchList.Rows = 1
        ' Single quotes in both arguments are doubled so they stay inside the SQL string literals.
        CopyInSQL = "inv_fnRDGoodBatch('" & Trim(FinancYear_).Replace("'", "''") & "',-1,-1,-1,'" & Trim(GoodCode_).Replace("'", "''") & "')"
        ' The text becomes a derived table named T with its own ORDER BY. ReportFGOLE wraps it as
        ' Select * From, because TableNameFlag keeps its default.
        CopyInSQL = " (Select   Distinct   InvCode , SBatchYear , SBatchNo ,Stock From " & CopyInSQL & "  ) T"
        CopyInSQL = CopyInSQL & " Order By InvCode , SBatchYear , SBatchNo "
        ' Passing ErrLevel_ + 1 puts the load's errors one level below this method's own messages.
        If ReportFGOLE(CopyInSQL, flxBatchList, , , , , , ErrLevel_ + 1) Then
            If Not InnerLayer_ Then
                Me.Cursor = Cursors.Default
            End If
            ' Calls the handler directly with chkStock as sender, so its check-state handling runs
            ' again on the new rows.
            chkStock_CheckStateChanged(chkStock, New System.EventArgs())
            flxBatchList.AutoSize(0, flxBatchList.Cols - 1)
            Exit Sub
        Else
            GoTo ReportFailed
        End If

Err_Renamed:
        If SQLLib.CheckAdoErr(Err, ErrLevel_, False) Then
        ElseIf SQLLib.CheckVBErr(ErrLevel_) Then
        Else
            SQLLib.PushErr("CmdSave: Unknown Error! ", ErrLevel_)
        End If
' Reached after a failed load and also by falling through after an error is recorded; the error
' stack is then shown and the cursor reset.
ReportFailed:
        SQLLib.PushErr("CmdSave: Can't Complete The Operations!", ErrLevel_)
        DevTools.QueryErrors(False)
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Assigns the batch number and year from txtBatchNoNew and txtBatchYearNew to every visible
    ''' row of flxGoodList, so the current filter decides which rows change. For each row whose
    ''' batch actually changes, it moves the row's amount between the old and new batch rows of
    ''' flxBatchList, then flags the row through ProduceJob. Both branches run the same loop.
    ''' </summary>
    Public Sub SendBatch()
        Dim RowStart, __GOODROW__ As Short
        Dim GBatchNo, GBatchYear As String
        Dim GoodYear As String

        Dim NEWBaddid, newBadd As String

        Dim GLayer As Double


        GBatchNo = txtBatchNoNew.Text.Trim()
        GBatchYear = txtBatchYearNew.Text.Trim()

        ' The loop moves the grid's current row, so it is saved here and put back at the end.
        RowStart = flxGoodList.Row
        If RowStart > flxGoodList.RowSel Then
            With flxGoodList

                For __GOODROW__ = 1 To flxGoodList.Rows - 1
                    If Not flxGoodList.RowHidden(__GOODROW__) Then
                        ' ChangeAmount, CellChanged and MarkSelectRow all work on the grid's
                        ' current row, so it must be set first.
                        .Row = __GOODROW__

                        ' The previous values are stored in form fields so that ChangeAmount can
                        ' restore them when the new batch is missing.
                        OLDBN = Trim(.TextMatrix(.Row, 8))
                        OLDBY = Trim(.TextMatrix(.Row, 9))
                        .TextMatrix(.Row, 8) = GBatchNo
                        .TextMatrix(.Row, 9) = GBatchYear

                        NEWBaddid = Trim(.TextMatrix(.Row, 8))
                        newBadd = Trim(.TextMatrix(.Row, 9))
                        ' RowBatch matches this column 3 value against column 0 of flxBatchList.
                        GoodYear = Trim(.TextMatrix(.Row, 3))
                        If OLDBN <> NEWBaddid Or OLDBY <> newBadd Then
                            Dim rw0, rw1 As Short
                            rw0 = RowBatch(OLDBN, OLDBY, GoodYear)
                            rw1 = RowBatch(NEWBaddid, newBadd, GoodYear)
                            GLayer = Trim(.TextMatrix(.Row, 11))
                            Dim GoodCop As Short
                            ' Type 1 when column 0 equals the marker text, otherwise 2; the type
                            ' decides which way ChangeAmount moves the amount.
                            GoodCop = IIf(Trim(.TextMatrix(.Row, 0)) = "رسيد", 1, 2)
                            ChangeAmount(rw0, rw1, GLayer, GoodCop)
                        End If
                        ' ProduceJob runs even when the batch did not change, so every visible row
                        ' ends up flagged yellow.
                        GLayer = flxGoodList.Row
                        ProduceJob(GLayer)
                   End If
                Next


            End With
        Else
            With flxGoodList

                For __GOODROW__ = 1 To flxGoodList.Rows - 1
                    If Not flxGoodList.RowHidden(__GOODROW__) Then
                        .Row = __GOODROW__

                        OLDBN = Trim(.TextMatrix(.Row, 8))
                        OLDBY = Trim(.TextMatrix(.Row, 9))
                        .TextMatrix(.Row, 8) = GBatchNo
                        .TextMatrix(.Row, 9) = GBatchYear

                        NEWBaddid = Trim(.TextMatrix(.Row, 8))
                        newBadd = Trim(.TextMatrix(.Row, 9))
                        GoodYear = Trim(.TextMatrix(.Row, 3))

                        If OLDBN <> NEWBaddid Or OLDBY <> newBadd Then
                            Dim rw0, rw1 As Short
                            rw0 = RowBatch(OLDBN, OLDBY, GoodYear)
                            rw1 = RowBatch(NEWBaddid, newBadd, GoodYear)
                            GLayer = Trim(.TextMatrix(.Row, 11))
                            Dim GoodCop As Short
                            GoodCop = IIf(Trim(.TextMatrix(.Row, 0)) = "رسيد", 1, 2)
                            ChangeAmount(rw0, rw1, GLayer, GoodCop)
                        End If
                        GLayer = flxGoodList.Row
                        ProduceJob(GLayer)
                    End If
                Next


            End With
        End If
        flxGoodList.Row = RowStart
    End Sub
    ''' <summary>
    ''' ChangeAmount and PostData read yellow on columns 8 and 9 as an edited row; LavenderBlush
    ''' marks the row as unedited.
    ''' </summary>
    Public Sub MarkSelectRow(ByRef Row_ As Short, Optional ByRef Selected_ As Boolean = True)
        With flxGoodList
            .Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpBackColor, Row_, 8, Row_, 9) = IIf(Selected_, Color.Yellow, Color.LavenderBlush)
        End With
    End Sub
    ''' <summary>
    ''' Keeps RowChanged_ as a count of distinct edited rows, using RowData 1 as the per-row flag,
    ''' and always returns True. Example: a row's first edit takes the count from 0 to 1; editing it
    ''' again takes it to 0 and back to 1.
    ''' </summary>
    Public Function CellChanged(ByRef Row_ As Short) As Boolean
        CellChanged = False
        With flxGoodList
            If .RowData(Row_) = 1 Then
                RowChanged_ = RowChanged_ - 1
            End If
            .RowData(Row_) = 0
            .RowData(Row_) = 1
            RowChanged_ = RowChanged_ + 1
            CellChanged = True
        End With
    End Function
    ''' <summary>
    ''' Works on the grid's current row, flagging it as edited and updating the count display;
    ''' action button 1 is enabled only while the count is above zero.
    ''' </summary>
    Public Sub ProduceJob(ByRef Row_ As Double)
        Dim GRow As Short
        Dim ProduceStatus As Boolean
        GRow = flxGoodList.Row
        ProduceStatus = CellChanged(GRow)
        GRow = flxGoodList.Row

        MarkSelectRow(GRow, IIf(ProduceStatus, True, False))

        If RowChanged_ > 0 Then
            cmdAction(1).Enabled = True
            shpChecked.Visible = True
            lblChecked.Text = RowChanged_
        Else
            cmdAction(1).Enabled = False
            shpChecked.Visible = False
            lblChecked.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Writes the new batch of every yellow-marked row of flxGoodList to GoodRecDlv and runs the
    ''' document procedure, all in one transaction on Pub1.MyCn. It returns True only after the
    ''' commit.
    ''' </summary>
    Public Function PostData() As Boolean
        Dim ErrLevel As Short
        Dim _FRow_ As Integer
        Dim CmnCmd As String
        Dim stError As Boolean
        On Error GoTo SaveError
        ErrLevel = 1
        ' stError stays True until every statement succeeds, and the rollback below runs only
        ' while it is set.
        stError = True

        Dim Trn As IDbTransaction
        Trn = Pub1.MyCn.BeginTransaction
        With flxGoodList
            For _FRow_ = 1 To .Rows - 1
                If flxGoodList.GetCellStyleDisplay(_FRow_, 9).BackColor = Color.Yellow Then
                    CmnCmd = " Update GoodRecDlv Set BatchNo = '" & Trim(.TextMatrix(_FRow_, 8)).Replace("'", "''") & "', BatchYear ='" & Trim(.TextMatrix(_FRow_, 9)).Replace("'", "''") & "'"
                    ' Column 14 holds the record key and is inserted without quotes, so it must be
                    ' numeric text.
                    CmnCmd = CmnCmd & " Where RD_UID =" & Trim(.TextMatrix(_FRow_, 14))

                    If SQLLib.ExecuteX(CmnCmd, False, 200, False, True, ErrLevel, Trn) < 0 Then GoTo SaveFailed

                    ' The document procedure runs once for each run of edited rows with equal
                    ' column-15 values, so rows of one document need to be next to each other. Row
                    ' 1 is compared with the header row.
                    If .ValueMatrix(_FRow_, 15) <> .ValueMatrix(_FRow_ - 1, 15) OrElse flxGoodList.GetCellStyleDisplay(_FRow_ - 1, 9).BackColor <> Color.Yellow Then

                        CmnCmd = "dbo.INA_RenewInvDocuments @idRD = " & .TextMatrix(_FRow_, 15)

                        If SQLLib.ExecuteX(CmnCmd, False, 200, False, True, ErrLevel + 1, Trn) < 0 Then GoTo SaveFailed

                    End If
                End If
            Next
        End With
        stError = False
        ' Filters are cleared before the commit, so all rows are visible again after a successful
        ' save.
        flxGoodList.ClearFilter()
        Trn.Commit()

        PostData = True
        Exit Function
' After recording the error, control falls through into SaveFailed, so the transaction is also
' rolled back.
SaveError:
        PostData = False
        If SQLLib.CheckAdoErr(Err, ErrLevel, False) Then
        ElseIf SQLLib.CheckVBErr(ErrLevel) Then
        Else
            SQLLib.PushErr("CmdSave: Unknown Error! ", ErrLevel)
        End If
SaveFailed:
        PostData = False
        If stError AndAlso Trn IsNot Nothing Then
            stError = True
            Trn.Rollback()
        End If

        SQLLib.PushErr("CmdSave: Can't Complete The Operations!", ErrLevel)
        DevTools.QueryErrors(False)
        Me.Cursor = Cursors.Default

        Exit Function
    End Function
    ''' <summary>
    ''' Finds in flxBatchList the value that pairs with an edited batch column: for column 8, the
    ''' year that goes with BatchNo_; for column 9, the number that goes with BatchYear_. An exact
    ''' pair wins, otherwise the first match is used, and "-99999" means no match. Example with rows
    ''' (year 7, B1) and (year 8, B1): B1 with 8 returns "8", and B1 with 5 returns "7".
    ''' </summary>
    Public Function BatchDepend_(ByRef BatchNo_ As String, ByRef BatchYear_ As String, ByRef ModifyCol_ As Short) As String
        Dim Row_ As Short
        With flxBatchList
            BatchDepend_ = "-99999"
            For Row_ = 1 To .Rows - 1
                Select Case ModifyCol_
                    Case 8
                        If Trim(.TextMatrix(Row_, 2)) = BatchNo_ Then
                            If BatchDepend_ = "-99999" Then
                                BatchDepend_ = Trim(.TextMatrix(Row_, 1))
                            End If
                            If Trim(.TextMatrix(Row_, 1)) = BatchYear_ Then
                                BatchDepend_ = BatchYear_
                            End If
                        End If
                    Case 9
                        ' Here column 1 is compared without trimming, unlike in the column 8 case.
                        If .TextMatrix(Row_, 1) = BatchYear_ Then
                            If BatchDepend_ = "-99999" Then
                                BatchDepend_ = Trim(.TextMatrix(Row_, 2))
                            End If
                            If Trim(.TextMatrix(Row_, 2)) = BatchNo_ Then
                                BatchDepend_ = BatchNo_
                            End If
                        End If
                End Select
            Next
        End With
    End Function
    ''' <summary>
    ''' Enables action button 2 once txtInvCode and txtRDNo both have text; it never disables the
    ''' button or cancels validation.
    ''' </summary>
    Private Sub txtRDNo_Validating(ByVal eventSender As Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles txtRDNo.Validating
        Dim Cancel As Boolean = eventArgs.Cancel
        If txtInvCode.Text <> "" And txtRDNo.Text <> "" Then
            cmdAction(2).Enabled = True
        End If
        eventArgs.Cancel = Cancel
    End Sub
    ''' <summary>
    ''' Returns the first flxBatchList row whose trimmed columns 2, 1 and 0 equal the given batch
    ''' number, year and code, or -1 if there is none. The arguments are not trimmed here, so
    ''' callers pass trimmed values.
    ''' </summary>
    Public Function RowBatch(ByRef GoodBatch_ As String, ByRef GoodYear_ As String, ByRef InvCode_ As String) As Integer
        Dim Row_ As Integer
        With flxBatchList
            RowBatch = -1

            For Row_ = 1 To .Rows - 1
                If (Trim(.TextMatrix(Row_, 2))) = GoodBatch_ And Trim(.TextMatrix(Row_, 1)) = GoodYear_ And Trim(.TextMatrix(Row_, 0)) = InvCode_ Then
                    RowBatch = Row_
                    Exit For
                End If
            Next
        End With
    End Function
    ''' <summary>
    ''' Moves Amount_ in column 6 of flxBatchList from the old batch row to the new one for type 1,
    ''' and the reverse way for type 2, rounding to six decimals. Example: old 10, new 3 and amount
    ''' 2 give 8 and 5 for type 1, and 12 and 1 for type 2. Nothing moves when the current good row
    ''' is already yellow.
    ''' </summary>
    Public Sub ChangeAmount(ByRef OLDRow_ As Short, ByRef NEWRow_ As Short, ByRef Amount_ As Double, ByRef RDType_ As Short)
        ' A failing statement is skipped and the next one runs, so an old row of -1 does not stop
        ' the method.
        On Error Resume Next
        With flxGoodList
            ' When the new batch does not exist for this good, the row's old batch values are
            ' restored and a message shows the requested batch and the column 4 value.
            If NEWRow_ = -1 Then
                .TextMatrix(.Row, 9) = OLDBY
                .TextMatrix(.Row, 8) = OLDBN
                MsgBox("سری  ساخت و سال سری " & txtBatchNoNew.Text & " - " & txtBatchYearNew.Text & " در انبار " & .TextMatrix(.Row, 4) & " موجود نیست")
                Exit Sub
            End If
        End With
        With flxBatchList
            Select Case RDType_
                Case 1
                    If flxGoodList.GetCellStyleDisplay(flxGoodList.Row, 9).BackColor <> Color.Yellow Then
                        .TextMatrix(OLDRow_, 6) = Math.Round(.ValueMatrix(OLDRow_, 6) - Amount_, 6)
                        .TextMatrix(NEWRow_, 6) = Math.Round(.ValueMatrix(NEWRow_, 6) + Amount_, 6)
                    End If
                Case 2
                    If flxGoodList.GetCellStyleDisplay(flxGoodList.Row, 9).BackColor <> Color.Yellow Then
                        .TextMatrix(OLDRow_, 6) = Math.Round(.ValueMatrix(OLDRow_, 6) + Amount_, 6)
                        .TextMatrix(NEWRow_, 6) = Math.Round(.ValueMatrix(NEWRow_, 6) - Amount_, 6)
                    End If
            End Select
        End With
    End Sub
    ''' <summary>
    ''' Shows the sum of column 11 over the selected row range, both ends included. Example: Row 5
    ''' with RowSel 3 adds rows 3, 4 and 5. A single-row selection sums nothing, so the label is
    ''' hidden.
    ''' </summary>
    Public Sub SubAmountBuilder()
        'Takes Care Of Tab Held Records and Accumulates amount
        Dim AmountHeld As Double
        Dim SRow As Short
        AmountHeld = 0
        With flxGoodList
            If .Row < .RowSel Then
                For SRow = .Row To .RowSel
                    AmountHeld = AmountHeld + .ValueMatrix(SRow, 11)
                Next SRow
            ElseIf .Row > .RowSel Then
                For SRow = .RowSel To .Row
                    AmountHeld = AmountHeld + .ValueMatrix(SRow, 11)
                Next SRow
            End If
            If AmountHeld > 0 Then
                shpAmount.Visible = True
                lblAmount.Text = AmountHeld
            Else
                shpAmount.Visible = False
                lblAmount.Text = ""
            End If
        End With
    End Sub
    ''' <summary>
    ''' Resets the filter of the named column and sets one condition, or two when TwoP is True. With
    ''' two conditions, AndOr True requires both and False accepts either. Callers run ApplyFilters
    ''' afterwards.
    ''' </summary>
    Public Sub FilterCreator(ByVal ColName As String, ByVal CP1 As String, Optional ByVal Cp1Cond As C1.Win.C1FlexGrid.ConditionOperator = C1.Win.C1FlexGrid.ConditionOperator.LessThan, Optional ByVal TwoP As Boolean = False _
            , Optional ByVal AndOr As Boolean = False, Optional ByVal Cp2 As String = "", Optional ByVal Cp2Cond As C1.Win.C1FlexGrid.ConditionOperator = C1.Win.C1FlexGrid.ConditionOperator.LessThanOrEqualTo)

        Dim colx As C1.Win.C1FlexGrid.Column = flxGoodList.ColumnCollection(ColName)
        Dim filter As C1.Win.C1FlexGrid.ColumnFilter = colx.Filter
        filter.Reset()
        Dim cf As C1.Win.C1FlexGrid.ConditionFilter = filter.ConditionFilter
        cf.Condition1.Operator = Cp1Cond
        cf.Condition1.Parameter = CP1
        If TwoP Then
            cf.AndConditions = AndOr
            cf.Condition2.Operator = Cp2Cond
            cf.Condition2.Parameter = Cp2
        End If

        filter.Apply(cf)

    End Sub
    ''' <summary>
    ''' Emptying the old batch box removes every filter, so all rows show again.
    ''' </summary>
    Private Sub txtBatchNoOld_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBatchNoOld.TextChanged
        If txtBatchNoOld.Text.Trim = "" Then
            flxGoodList.ClearFilter()
            flxGoodList.ApplyFilters()
        End If
    End Sub
    ''' <summary>
    ''' Checks that the typed old batch number appears in column 8 of flxGoodList. If it does, the
    ''' old year is filled from the first matching row and the list is filtered to that batch, which
    ''' limits SendBatch to those rows. Otherwise both boxes are cleared, the filters are removed,
    ''' and cancelling validation keeps the focus in the box. An empty box passes unchanged.
    ''' </summary>
    Private Sub txtBatchNoOld_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtBatchNoOld.Validating
        If txtBatchNoOld.Text.Trim() <> "" Then
            Dim GRow As Integer
            ' The search starts at row 0, so a result of 0 would be the header row and counts as
            ' not found.
            GRow = flxGoodList.FindRow(txtBatchNoOld.Text, 0, 8)
            If GRow > 0 Then
                txtBatchYearOld.Text = flxGoodList.TextMatrix(GRow, 9)
                flxGoodList.ClearFilter()
                FilterCreator("BatchNo", txtBatchNoOld.Text, C1.Win.C1FlexGrid.ConditionOperator.Equals)
                flxGoodList.ApplyFilters()
                e.Cancel = False
            Else
                txtBatchNoOld.Text = ""
                txtBatchYearOld.Text = ""
                flxGoodList.ClearFilter()
                flxGoodList.ApplyFilters()
                e.Cancel = True
                MsgBox("این سری در لیست رسید و تحویل ها موجود نیست لطفا سری دیگری انتخاب گردد")
            End If
        End If

    End Sub


End Class
