' Fills the inventory verification grid fgList for one financial year, month and inventory code,
' optionally limited to a range of tag numbers. LoadData builds a filter from the form's inputs
' and queries the table-valued function dbo.Inv_fnAmountMode. It binds the result to
' adcInvVerifySource and steps through it, copying each record into a grid row and coloring the
' chosen amount cell and the faulty cells. A second pass over the grid writes per-good sums of the
' faulty values. Errors jump to a handler that reports them and restores grid redraw and the
' cursor.
Imports C1.Win.C1FlexGrid
Imports C1.Win.C1FlexGrid.Classic
Imports JMPUB
Imports DevExpress.XtraGrid.Columns
Imports JMPUB.Tools
Imports System.Data.SqlClient

Partial Friend Class frmInvVerify_Ins2
    Inherits DevExpress.XtraEditors.XtraForm


    Public Sub LoadData()

        ' Any runtime error goes to Err_Renamed, which also restores redraw; otherwise a failure
        ' would leave the grid stuck at flexRDNone and the wait cursor showing.
        On Error GoTo Err_Renamed

        Dim inX As Boolean
        Dim iEC As Short
        iEC = 1

        Dim Sql As String
        Cursor = Cursors.WaitCursor

        ' Quotes in the year are doubled so they cannot end the SQL literal. The month is
        ' SelectedIndex + 1, so the first list entry means month 1. InvCode is inserted unquoted.
        Sql = "FinancYear='" & Replace(txtFinancYear.Text, "'", "''") & "' and [Month]=" & Month_Renamed.SelectedIndex + 1 & " and InvCode=" & Trim(CStr(cmbInvCode.SelectedValue))
        ' Each tag bound is added only when its box is nonblank. Val reads the leading number, so
        ' "100" in the From box with a blank To box adds only " and TagNo>=100".
        Sql = Sql & IIf(Trim(txtFTag.Text) = "", "", " and TagNo>=" & Val(Trim(txtFTag.Text)))
        Sql = Sql & IIf(Trim(txtETag.Text) = "", "", " and TagNo<=" & Val(Trim(txtETag.Text)))

        Dim i As Integer
        With fgList
            .Redraw = RedrawSettings.flexRDNone
            ' Setting Rows to 1 and then 2 clears old rows and leaves one empty row under the
            ' header. That row stays when the query returns nothing and is removed at the end.
            .Rows = 1
            .Rows = 2

            adcInvVerifySource.DataSource = Nothing

            Dim ds As DataTable

            ' The filter built above is applied to the function's output, aliased S. Ordering by
            ' GoodCode keeps rows of one good adjacent, which the per-good totals and the column
            ' merging rely on.
            Sql = "Select * From  dbo.Inv_fnAmountMode('" & Replace(Trim(txtFinancYear.Text), "'", "''") & "'," & Month_Renamed.SelectedIndex + 1 & "," & Trim(cmbInvCode.SelectedValue) & ") S Where  " & Sql & "  Order By GoodCode, TagNo , BatchYear , BatchNo "

            ds = SQLLib.SelectX(Sql, Nothing, "", True, iEC + 1, 200, False, False, 3600)
            If ds.Rows.Count > 0 Then
                adcInvVerifySource.DataSource = ds

                If adcInvVerifySource.Count > 0 Then
                    i = 0
                    ' Row 0 is the header, so record n lands in grid row n. Position starts at 0
                    ' and advances once per loop, moving Current through the records in query
                    ' order.
                    .Rows = adcInvVerifySource.Count + 1
                    adcInvVerifySource.Position = 0
                    Application.DoEvents()
                    Dim iX As Integer
                    For iX = 0 To adcInvVerifySource.Count - 1
                        i = i + 1
                        .Item(i, clIdRow) = i.ToString
                        .Item(i, clTagNo) = NullCheck(adcInvVerifySource.Current("TagNo"), "")
                        .Item(i, clGoodCode) = NullCheck(adcInvVerifySource.Current("GoodCode"), "")
                        .Item(i, clGoodName) = NullCheck(adcInvVerifySource.Current("GoodName"), "")
                        .Item(i, clStock) = NullCheck(adcInvVerifySource.Current("stock"), 0)

                        .Item(i, clFirstAmount) = NullCheck(adcInvVerifySource.Current("firstAmount"), "")
                        .Item(i, clSecondAmount) = NullCheck(adcInvVerifySource.Current("secondamount"), "")
                        .Item(i, clThirdAmount) = NullCheck(adcInvVerifySource.Current("ThirdAmount"), "")

                        .Item(i, clFirstFaulty) = NullCheck(adcInvVerifySource.Current("FirstFaulty"), 0)
                        .Item(i, clSecondFaulty) = NullCheck(adcInvVerifySource.Current("SecondFaulty"), 0)
                        .Item(i, clThirdFaulty) = NullCheck(adcInvVerifySource.Current("ThirdFaulty"), 0)

                        ' The same three amounts are written again into the OLD columns, giving a
                        ' second copy of the loaded values.
                        .Item(i, clOLDFirstAmount) = NullCheck(adcInvVerifySource.Current("firstAmount"), "")
                        .Item(i, clOLDSecondAmount) = NullCheck(adcInvVerifySource.Current("secondamount"), "")
                        .Item(i, clOLDThirdAmount) = NullCheck(adcInvVerifySource.Current("ThirdAmount"), "")

                        .Item(i, clBatchNo) = NullCheck(adcInvVerifySource.Current("BatchNo"), "")
                        .Item(i, clBatchYear) = NullCheck(adcInvVerifySource.Current("batchyear"), "")
                        .Item(i, clSerialNoBatch) = NullCheck(adcInvVerifySource.Current("SerialNoBatch"), "")
                        .Item(i, clBatchDesc) = NullCheck(adcInvVerifySource.Current("BatchDesc"), "")
                        ' RowData keeps each row's AmountMode, with 0 when it is null.
                        .RowData(i) = NullCheck(adcInvVerifySource.Current("AmountMode"), 0)

                        ' A positive AmountMode picks a column by offset from clFirstAmount: mode
                        ' 2 colors clFirstAmount + 1. This assumes the amount columns are
                        ' contiguous. Zero or null colors the third amount instead.
                        If NullCheck(adcInvVerifySource.Current("AmountMode"), 0) > 0 Then
                            .Cell(CellPropertySettings.flexcpBackColor, i, clFirstAmount + adcInvVerifySource.Current("AmountMode") - 1, i, clFirstAmount + adcInvVerifySource.Current("AmountMode") - 1) = Color.PaleGreen
                        Else
                            .Cell(CellPropertySettings.flexcpBackColor, i, clThirdAmount, i, clThirdAmount) = Color.PaleGreen
                        End If

                        ' Each faulty cell is colored by sign: red when negative, AliceBlue when
                        ' positive, white when zero.
                        If .ValueMatrix(i, clFirstFaulty) < 0 Then
                            fgList.Cell(CellPropertySettings.flexcpBackColor, i, clFirstFaulty) = Color.Red
                        ElseIf .ValueMatrix(i, clFirstFaulty) > 0 Then
                            fgList.Cell(CellPropertySettings.flexcpBackColor, i, clFirstFaulty) = Color.AliceBlue
                        Else
                            fgList.Cell(CellPropertySettings.flexcpBackColor, i, clFirstFaulty) = Color.White
                        End If
                        If .ValueMatrix(i, clSecondFaulty) < 0 Then
                            fgList.Cell(CellPropertySettings.flexcpBackColor, i, clSecondFaulty) = Color.Red
                        ElseIf .ValueMatrix(i, clSecondFaulty) > 0 Then
                            fgList.Cell(CellPropertySettings.flexcpBackColor, i, clSecondFaulty) = Color.AliceBlue
                        Else
                            fgList.Cell(CellPropertySettings.flexcpBackColor, i, clSecondFaulty) = Color.White
                        End If

                        If .ValueMatrix(i, clThirdFaulty) < 0 Then
                            fgList.Cell(CellPropertySettings.flexcpBackColor, i, clThirdFaulty) = Color.Red
                        ElseIf .ValueMatrix(i, clThirdFaulty) > 0 Then
                            fgList.Cell(CellPropertySettings.flexcpBackColor, i, clThirdFaulty) = Color.AliceBlue
                        Else
                            fgList.Cell(CellPropertySettings.flexcpBackColor, i, clThirdFaulty) = Color.White
                        End If
                        adcInvVerifySource.Position += 1

                        If .Rows > 1 Then
                            ' This runs once per row, so the last row decides whether the batch
                            ' columns end up hidden: they are hidden when its BatchYear reads
                            ' "-1".
                            If Trim(.TextMatrix(i, clBatchYear)) = "-1" Then
                                .ColHidden(clBatchNo) = True
                                .ColHidden(clBatchYear) = True
                            Else
                                .ColHidden(clBatchNo) = False
                                .ColHidden(clBatchYear) = False
                            End If
                        End If
                    Next iX
                    Dim lCount, iTemp As Integer
                    lCount = fgList.Rows - 1
                    For i = 1 To lCount
                        ' From each row with a nonblank faulty value, the scan moves forward while
                        ' GoodCode matches and sums absolute values. The sum is written from row i
                        ' to the row where the scan stopped. Later rows of the same good overwrite
                        ' this with their own sums. For example, FirstFaulty values -2, 1, 0 in
                        ' rows 3 to 5 leave 3, 1, 0 in the good column.
                        If fgList.TextMatrix(i, clFirstFaulty).Trim <> "" Then
                            iTemp = i
                            Dim dblRemainder As Double = 0
                            Do While fgList.TextMatrix(i, clGoodCode) = fgList.TextMatrix(iTemp, clGoodCode) And iTemp <= fgList.Rows - 1
                                dblRemainder += System.Math.Abs(fgList.ValueMatrix(iTemp, clFirstFaulty))
                                ' Stopping at the last row keeps iTemp inside the grid. Both sides
                                ' of the And are evaluated, so iTemp must never pass Rows - 1.
                                If iTemp = fgList.Rows - 1 Then Exit Do
                                iTemp += 1
                            Loop
                            fgList.Cell(CellPropertySettings.flexcpText, i, clGoodFirstFaulty, iTemp, clGoodFirstFaulty) = dblRemainder
                        End If
                        If fgList.TextMatrix(i, clSecondFaulty).Trim <> "" Then
                            iTemp = i
                            Dim dblRemainder As Double = 0
                            Do While fgList.TextMatrix(i, clGoodCode) = fgList.TextMatrix(iTemp, clGoodCode) And iTemp <= fgList.Rows - 1
                                dblRemainder += System.Math.Abs(fgList.ValueMatrix(iTemp, clSecondFaulty))
                                If iTemp = fgList.Rows - 1 Then Exit Do
                                iTemp += 1
                            Loop
                            fgList.Cell(CellPropertySettings.flexcpText, i, clGoodSecondFaulty, iTemp, clGoodSecondFaulty) = dblRemainder
                        End If
                        If fgList.TextMatrix(i, clThirdFaulty).Trim <> "" Then
                            iTemp = i
                            Dim dblRemainder As Double = 0
                            Do While fgList.TextMatrix(i, clGoodCode) = fgList.TextMatrix(iTemp, clGoodCode) And iTemp <= fgList.Rows - 1
                                dblRemainder += System.Math.Abs(fgList.ValueMatrix(iTemp, clThirdFaulty))
                                If iTemp = fgList.Rows - 1 Then Exit Do
                                iTemp += 1
                            Loop
                            fgList.Cell(CellPropertySettings.flexcpText, i, clGoodThirdFaulty, iTemp, clGoodThirdFaulty) = dblRemainder
                        End If
                    Next

                End If

                ' With free merging on these two columns, adjacent rows of the same good show as
                ' one GoodCode and one GoodName cell.
                .AllowMerging = AllowMergingEnum.Free
                .ColumnCollection(clGoodCode).AllowMerging = True
                .ColumnCollection(clGoodName).AllowMerging = True

            End If

            ' This removes the last row when it has no GoodCode.
            If fgList.TextMatrix(fgList.Rows - 1, clGoodCode) = "" Then
                ' Only the placeholder row left by Rows = 2 has a blank GoodCode here, so an empty
                ' result leaves just the header.
                fgList.RemoveItem(fgList.Rows - 1)
            End If

            ' Repainting is turned back on only once, after every cell has been written.
            .Redraw = RedrawSettings.flexRDDirect
        End With
        Cursor = Cursors.Default
        Exit Sub
Err_Renamed:
        ' The ADO check runs first and the VB check second; a generic message is pushed only when
        ' neither recognizes the error.
        If Not CheckAdoErr(Err, iEC, False) Then
            If Not CheckVBErr(iEC) Then
                PushErr("CmdSave: Unknown Error! ", iEC)
            End If
        End If
        If inX = True Then 'Is Connection Successful?
            inX = False
        End If
        ' This message is pushed for every error, before QueryErrors. Redraw and the cursor are
        ' restored here because the normal exit was skipped.
        PushErr("CmdSave: Can't Complete The Operations!", iEC)
        DevTools.QueryErrors(False)
        fgList.Redraw = RedrawSettings.flexRDDirect
        Cursor = Cursors.Default
    End Sub


    ''' <summary>
    ''' Converts the typed character to a code and passes it to PrgKeyPress in SelectOnly mode. The
    ''' code left after that call is written back into the event, and a result of 0 marks the key as
    ''' handled so the keystroke is dropped.
    ''' </summary>
    Private Sub Month_Renamed_KeyPress(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Month_Renamed.KeyPress
        Dim KeyAscii As Short = AscW(eventArgs.KeyChar)
        PrgKeyPress(KeyAscii, mduRS.KeyMode.SelectOnly)
        eventArgs.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

End Class
