' Handles an inventory count grid in which each row can take up to three successive counts,
' entered against the recorded stock. Cells painted PaleGreen mark where a count may be typed.
' BeforeEdit refuses other cells, and refuses earlier counts once a later count exists. AfterEdit
' derives each count's difference from stock, colours that difference, flags changed rows and
' totals the differences per good; Enter and row changes move the cursor on to the next PaleGreen
' cell. RadLock decides which count columns may be edited, and ArrangeForSum reorders the columns
' and then rewrites the shared column-index fields (clStock, clFirstAmount and the rest) that
' every other handler reads.
Imports JMPUB
Imports AcountExplorer
Partial Friend Class frmInvVerify_Ins2
    Inherits DevExpress.XtraEditors.XtraForm


    ''' <summary>
    ''' The key is turned into its character code, passed to PrgKeyPress with 2 and written back; if
    ''' the code is 0 afterwards, the key is marked handled so the box never receives it. The other
    ''' KeyPress handlers below follow the same pattern.
    ''' </summary>
    Private Sub txtETag_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtETag.KeyPress
        Dim KeyAscii As Short
        KeyAscii = CShort(AscW(eventArgs.KeyChar))
        PrgKeyPress(KeyAscii, 2)
        eventArgs.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    Private Sub txtFTag_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtFTag.KeyPress
        Dim KeyAscii As Short
        KeyAscii = CShort(AscW(eventArgs.KeyChar))
        PrgKeyPress(KeyAscii, 2)
        eventArgs.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' All three counts are recalculated on every edit, not only the edited column, so every
    ''' difference column in the row stays in step with the stock value.
    ''' </summary>
    Private Sub fgList_AfterEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles fgList.AfterEdit
        With fgList
            ' Only a PaleGreen count cell is recalculated. The difference is count minus stock, so
            ' stock 10 with count 8 gives -2. The difference is taken from ValueMatrix before
            ' PriceFormat rewrites the text, so the formatting does not change the result. A blank
            ' count sets its difference to 0 instead of leaving the previous value.
            If fgList.Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpBackColor, e.Row, clFirstAmount) = Color.PaleGreen Then
                If Not Trim(.TextMatrix(e.Row, clFirstAmount)) = "" Then
                    .TextMatrix(e.Row, clFirstFaulty) = .ValueMatrix(e.Row, clFirstAmount) - .ValueMatrix(e.Row, clStock)
                    .TextMatrix(e.Row, clFirstAmount) = Tools.PriceFormat(.TextMatrix(e.Row, clFirstAmount))
                Else
                    .TextMatrix(e.Row, clFirstFaulty) = 0
                End If
            End If
            If fgList.Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpBackColor, e.Row, clSecondAmount) = Color.PaleGreen Then
                If Not Trim(.TextMatrix(e.Row, clSecondAmount)) = "" Then
                    .TextMatrix(e.Row, clSecondFaulty) = .ValueMatrix(e.Row, clSecondAmount) - .ValueMatrix(e.Row, clStock)
                    .TextMatrix(e.Row, clSecondAmount) = Tools.PriceFormat(.TextMatrix(e.Row, clSecondAmount))
                Else
                    .TextMatrix(e.Row, clSecondFaulty) = 0
                End If
            End If
            If fgList.Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpBackColor, e.Row, clThirdAmount) = Color.PaleGreen Then
                If Not Trim(.TextMatrix(e.Row, clThirdAmount)) = "" Then
                    .TextMatrix(e.Row, clThirdFaulty) = .ValueMatrix(e.Row, clThirdAmount) - .ValueMatrix(e.Row, clStock)
                    .TextMatrix(e.Row, clThirdAmount) = Tools.PriceFormat(.TextMatrix(e.Row, clThirdAmount))
                Else
                    .TextMatrix(e.Row, clThirdFaulty) = 0
                End If
            End If

            ' Each difference is coloured by its sign: a shortage such as -2 turns red, a surplus
            ' such as +3 turns AliceBlue, and 0 turns white.
            If .ValueMatrix(e.Row, clFirstFaulty) < 0 Then
                fgList.Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpBackColor, e.Row, clFirstFaulty) = Color.Red
            ElseIf .ValueMatrix(e.Row, clFirstFaulty) > 0 Then
                fgList.Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpBackColor, e.Row, clFirstFaulty) = Color.AliceBlue
            Else
                fgList.Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpBackColor, e.Row, clFirstFaulty) = Color.White
            End If

            If .ValueMatrix(e.Row, clSecondFaulty) < 0 Then
                fgList.Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpBackColor, e.Row, clSecondFaulty) = Color.Red
            ElseIf .ValueMatrix(e.Row, clSecondFaulty) > 0 Then
                fgList.Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpBackColor, e.Row, clSecondFaulty) = Color.AliceBlue
            Else
                fgList.Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpBackColor, e.Row, clSecondFaulty) = Color.White
            End If

            If .ValueMatrix(e.Row, clThirdFaulty) < 0 Then
                fgList.Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpBackColor, e.Row, clThirdFaulty) = Color.Red
            ElseIf .ValueMatrix(e.Row, clThirdFaulty) > 0 Then
                fgList.Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpBackColor, e.Row, clThirdFaulty) = Color.AliceBlue
            Else
                fgList.Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpBackColor, e.Row, clThirdFaulty) = Color.White
            End If


            ' Only the edited column is compared with its saved Old copy, and the comparison is on
            ' trimmed text after PriceFormat has run. A differing value paints the row's id cell
            ' yellow, and an equal value restores the Control colour. Subtotal rows are never
            ' flagged.
            Select Case e.Col
                Case .ColumnCollection("FirstAmount").SafeIndex
                    If Trim(.TextMatrix(e.Row, e.Col)) <> Trim(.TextMatrix(e.Row, .ColumnCollection("OldfirstAmount").SafeIndex)) And Not fgList.IsSubtotal(e.Row) Then
                        .Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpBackColor, e.Row, clIdRow) = Color.Yellow
                    Else
                        .Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpBackColor, e.Row, clIdRow) = SystemColors.Control
                    End If
                Case .ColumnCollection("SecondAmount").SafeIndex
                    If Trim(.TextMatrix(e.Row, e.Col)) <> Trim(.TextMatrix(e.Row, .ColumnCollection("OldSecondAmount").SafeIndex)) And Not fgList.IsSubtotal(e.Row) Then
                        .Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpBackColor, e.Row, clIdRow) = Color.Yellow
                    Else
                        .Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpBackColor, e.Row, clIdRow) = SystemColors.Control
                    End If
                Case .ColumnCollection("ThirdAmount").SafeIndex
                    If Trim(.TextMatrix(e.Row, e.Col)) <> Trim(.TextMatrix(e.Row, .ColumnCollection("OldThirdAmount").SafeIndex)) And Not fgList.IsSubtotal(e.Row) Then
                        .Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpBackColor, e.Row, clIdRow) = Color.Yellow
                    Else
                        .Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpBackColor, e.Row, clIdRow) = SystemColors.Control
                    End If
            End Select


            ' FindRow, searching from row 0 for a full match, gives the first row holding this
            ' good code. The loop then adds differences downward while the code stays the same and
            ' writes the sum into the good-level column on every row of that block. For example,
            ' rows 4 to 6 with -2, 0 and 1 all receive -1. This relies on the rows of one good
            ' being adjacent, and j < .Rows stops the loop at the grid's end.
            If .TextMatrix(e.Row, clFirstFaulty).Trim <> "" Then
                Dim i As Integer = fgList.FindRow(.TextMatrix(e.Row, clGoodCode), 0, clGoodCode, False, True)
                Dim j As Integer = i
                Dim Sum As Double = 0
                Do While j < .Rows AndAlso .TextMatrix(i, clGoodCode) = .TextMatrix(j, clGoodCode)
                    Sum = Sum + .ValueMatrix(j, clFirstFaulty)
                    j = j + 1
                Loop
                .Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpText, i, clGoodFirstFaulty, j - 1, clGoodFirstFaulty) = Sum
            End If

            If .TextMatrix(e.Row, clSecondFaulty).Trim <> "" Then
                Dim i As Integer = fgList.FindRow(.TextMatrix(e.Row, clGoodCode), 0, clGoodCode, False, True)
                Dim j As Integer = i
                Dim Sum As Double = 0
                Do While j < .Rows AndAlso .TextMatrix(i, clGoodCode) = .TextMatrix(j, clGoodCode)
                    Sum = Sum + .ValueMatrix(j, clSecondFaulty)
                    j = j + 1
                Loop
                .Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpText, i, clGoodSecondFaulty, j - 1, clGoodSecondFaulty) = Sum
            End If

            If .TextMatrix(e.Row, clThirdFaulty).Trim <> "" Then
                Dim i As Integer = fgList.FindRow(.TextMatrix(e.Row, clGoodCode), 0, clGoodCode, False, True)
                Dim j As Integer = i
                Dim Sum As Double = 0
                Do While j < .Rows AndAlso .TextMatrix(i, clGoodCode) = .TextMatrix(j, clGoodCode)
                    Sum = Sum + .ValueMatrix(j, clThirdFaulty)
                    j = j + 1
                Loop
                .Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpText, i, clGoodThirdFaulty, j - 1, clGoodThirdFaulty) = Sum
            End If
            ' With grouping by good code switched on, the per-good sum rows are rebuilt for stock,
            ' the three counts and the three differences, so they show the values just computed.
            If ChkGoodCode.Checked Then
                fgList.Subtotal(C1.Win.C1FlexGrid.AggregateEnum.Sum, 0, "GoodCode", "FirstAmount", "جمع کالای  {0}")
                fgList.Subtotal(C1.Win.C1FlexGrid.AggregateEnum.Sum, 0, "GoodCode", "Stock", "جمع کالای  {0}")
                fgList.Subtotal(C1.Win.C1FlexGrid.AggregateEnum.Sum, 0, "GoodCode", "SecondAmount", "جمع کالای  {0}")
                fgList.Subtotal(C1.Win.C1FlexGrid.AggregateEnum.Sum, 0, "GoodCode", "ThirdAmount", "جمع کالای  {0}")
                fgList.Subtotal(C1.Win.C1FlexGrid.AggregateEnum.Sum, 0, "GoodCode", "FirstFaulty", "جمع کالای  {0}")
                fgList.Subtotal(C1.Win.C1FlexGrid.AggregateEnum.Sum, 0, "GoodCode", "SecondFaulty", "جمع کالای  {0}")
                fgList.Subtotal(C1.Win.C1FlexGrid.AggregateEnum.Sum, 0, "GoodCode", "ThirdFaulty", "جمع کالای  {0}")
            End If
        End With

    End Sub


    ''' <summary>
    ''' Moves the cursor off a cell that cannot be edited by pressing Down for the user.
    ''' </summary>
    Private Sub fgList_AfterRowColChange(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RangeEventArgs) Handles fgList.AfterRowColChange
        If e.NewRange.IsValid And e.OldRange.IsValid Then
            ' Acts only when the new cell is not PaleGreen, the cursor is not on the last row, and
            ' the column allows editing. If a PaleGreen cell exists at or below the new row, one
            ' Down key is sent. That move raises this event again, so the cursor steps down row by
            ' row until it lands on PaleGreen; with a grey row 3 and a green row 5 it steps twice.
            ' If nothing green lies below, the cursor stays where it is.
            If fgList.Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpBackColor, e.NewRange.r1, e.NewRange.c1) <> Color.PaleGreen And fgList.Row <> fgList.Rows - 1 Then
                If fgList.ColumnCollection(e.NewRange.c1).AllowEditing Then
                    For i As Integer = e.NewRange.r1 To fgList.Rows - 1
                        If fgList.Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpBackColor, i, e.NewRange.c1) = Color.PaleGreen Then
                            System.Windows.Forms.SendKeys.Send("{DOWN}")
                            Exit For
                        End If
                    Next

                End If
            End If
        End If
    End Sub

    Private Sub fgList_BeforeEdit(ByVal sender As Object, ByVal EventArgs As C1.Win.C1FlexGrid.RowColEventArgs) Handles fgList.BeforeEdit
        With fgList
            ' Counts are taken in order. Once the second count has text, the first is locked; once
            ' the third has text, the first and second are locked. FinishEditing(True) closes any
            ' open editor without keeping its text, and then the edit is cancelled.
            If Trim(.TextMatrix(EventArgs.Row, clSecondAmount)) <> "" And EventArgs.Col = clFirstAmount Then
                .FinishEditing(True)
                EventArgs.Cancel = True
            End If
            If Trim(.TextMatrix(EventArgs.Row, clThirdAmount)) <> "" And (EventArgs.Col = clFirstAmount Or EventArgs.Col = clSecondAmount) Then
                .FinishEditing(True)
                EventArgs.Cancel = True
            End If
            ' Only PaleGreen cells accept editing. The starting value is kept in OldValue only
            ' when the edit is allowed.
            ' An open count not yet taken is empty and is kept as 0.
            If .Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpBackColor, EventArgs.Row, EventArgs.Col, EventArgs.Row, EventArgs.Col) <> Color.PaleGreen Then
                .FinishEditing(True)
                EventArgs.Cancel = True
            Else
                OldValue = .ValueMatrix(EventArgs.Row, EventArgs.Col)

            End If
        End With
    End Sub

    Private Sub cmbInvCode_KeyPress(ByVal sender As Object, ByVal EventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cmbInvCode.KeyPress
        Dim KeyAscii As Short
        KeyAscii = CShort(AscW(EventArgs.KeyChar))
        PrgKeyPress(KeyAscii, 2)
        EventArgs.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then
            EventArgs.Handled = True
        End If

    End Sub
    Private Sub GoodCategory_KeyPress(ByVal sender As Object, ByVal EventArgs As System.Windows.Forms.KeyPressEventArgs) Handles GoodCategory.KeyPress
        Dim KeyAscii As Short
        KeyAscii = CShort(AscW(EventArgs.KeyChar))
        PrgKeyPress(KeyAscii, 2)
        EventArgs.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then
            EventArgs.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Enter passes the current cell to nextCol. F2 in the good code column opens a goods search
    ''' instead.
    ''' </summary>
    Private Sub fgList_KeyDownEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.KeyEditEventArgs) Handles fgList.KeyDownEdit
        Dim irow, icol As Integer
        If e.KeyCode = Keys.Enter Then
            irow = fgList.Row : icol = fgList.Col

            nextCol(irow, icol)
        End If

        If e.KeyCode = Keys.F2 Then
            If fgList.Col = clGoodCode Then
                ' DscSrch receives the edited row's good code and good name cells together with
                ' the goods search code; the editor is then closed.
                DscSrch(enmSearchCode.SearchGoods, fgList(e.Row, clGoodCode), fgList(e.Row, clGoodName), 5, "", 0, 0, 0, DevTools.DataLoadType.Common)
                fgList.FinishEditing(True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Scans the row to the right of tCol for the next PaleGreen cell and moves the cursor there.
    ''' For example, from column 7 with only column 9 green, column 8 is skipped and Col becomes 9.
    ''' </summary>
    Private Sub nextCol(ByRef tRow As Integer, ByRef tCol As Integer)
        Dim niCol As Short = tCol + 1
        Dim EnCol As Boolean = False
        Do While EnCol = False
            If fgList.Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpBackColor, tRow, niCol) = Color.PaleGreen Then
                fgList.Col = niCol
                EnCol = True
            Else
                niCol = niCol + 1
            End If
            ' Once the scan passes the last column, the cursor stays put on the last row. On any
            ' other row, one Down key is sent whether or not the next row is a subtotal row, and
            ' AfterRowColChange then carries the cursor on to an editable cell.
            If niCol = fgList.Cols Then
                niCol = 1
                If tRow = fgList.Rows - 1 Then
                    Exit Sub
                Else
                    If fgList.IsSubtotal(tRow + 1) Then

                        System.Windows.Forms.SendKeys.Send("{DOWN}")
                        Exit Sub
                    Else
                        System.Windows.Forms.SendKeys.Send("{DOWN}")

                        Exit Sub
                    End If
                End If
            End If
        Loop
    End Sub

    ''' <summary>
    ''' Any change to the inventory code text clears the chosen category.
    ''' </summary>
    Private Sub cmbInvCode_TextChanged(sender As Object, e As EventArgs) Handles cmbInvCode.TextChanged
        GoodCategory.SelectedIndex = -1
    End Sub

    ''' <summary>
    ''' Panel 2 is shown only while the switch is on.
    ''' </summary>
    Private Sub ToggleSwitch1_Toggled(sender As Object, e As EventArgs) Handles ToggleSwitch1.Toggled
        If ToggleSwitch1.IsOn Then SplitContainer1.Panel2Collapsed = False Else SplitContainer1.Panel2Collapsed = True
    End Sub

    ''' <summary>
    ''' The filter is cleared first. Index 0 unlocks all three count columns and their group boxes,
    ''' while indexes 1 to 3 unlock only the first, second or third count. Any other index leaves
    ''' the settings as they were. AfterRowColChange reads AllowEditing, so a locked column also
    ''' stops the automatic stepping down.
    ''' </summary>
    Private Sub RadLock_EditValueChanged(sender As Object, e As EventArgs) Handles RadLock.EditValueChanged
        With Me.fgList
            .ClearFilter()
            Select Case RadLock.SelectedIndex
                Case 0
                    .ColumnCollection("FirstAmount").AllowEditing = True
                    .ColumnCollection("SecondAmount").AllowEditing = True
                    .ColumnCollection("ThirdAmount").AllowEditing = True
                    GrpAmount1.Enabled = True
                    GrpAmount2.Enabled = True
                    GrpAmount3.Enabled = True

                Case 1
                    .ColumnCollection("FirstAmount").AllowEditing = True
                    .ColumnCollection("SecondAmount").AllowEditing = False
                    .ColumnCollection("ThirdAmount").AllowEditing = False
                    GrpAmount1.Enabled = True
                    GrpAmount2.Enabled = False
                    GrpAmount3.Enabled = False

                Case 2
                    .ColumnCollection("FirstAmount").AllowEditing = False
                    .ColumnCollection("SecondAmount").AllowEditing = True
                    .ColumnCollection("ThirdAmount").AllowEditing = False
                    GrpAmount1.Enabled = False
                    GrpAmount2.Enabled = True
                    GrpAmount3.Enabled = False

                Case 3
                    .ColumnCollection("FirstAmount").AllowEditing = False
                    .ColumnCollection("SecondAmount").AllowEditing = False
                    .ColumnCollection("ThirdAmount").AllowEditing = True
                    GrpAmount1.Enabled = False
                    GrpAmount2.Enabled = False
                    GrpAmount3.Enabled = True

            End Select

        End With
    End Sub


    ''' <summary>
    ''' Lays the grid out for per-good totals: it hides unneeded columns, moves the counts and
    ''' differences next to stock, resets the index fields and builds the subtotal rows.
    ''' </summary>
    Public Sub ArrangeForSum()
        With fgList
            ' Drawing is suspended while columns are hidden and moved, then restored at the end.
            .Redraw = False
            ' Columns to the right of the good name are hidden unless they hold a count, a
            ' difference, a batch field or stock. Columns up to clGoodName keep their visibility.
            For iCol As Integer = 1 To fgList.ColumnCollection.Count - 1
                If iCol > clGoodName Then
                    If Not (iCol = clFirstAmount Or iCol = clSecondAmount Or iCol = clThirdAmount Or iCol = clFirstFaulty Or iCol = clSecondFaulty Or iCol = clThirdFaulty Or iCol = clBatchNo Or iCol = clBatchYear Or iCol = clBatchDesc) Then
                        If Not iCol = clStock Then .ColumnCollection(iCol).Visible = False
                    End If
                End If
            Next

            With fgList
                ' Both branches show the three difference columns and stock. The saved old counts
                ' are hidden but remain in the grid, because AfterEdit compares against them.
                If Not Pub1.objConnect.DeveloperFlag Then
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
                .ColHidden(clOLDFirstAmount) = True
                .ColHidden(clOLDSecondAmount) = True
                .ColHidden(clOLDThirdAmount) = True
            End With

            ' These moves use the index fields as they stand before they are overwritten below,
            ' placing the counts, the differences and the tag number directly after stock.
            .ColumnCollection("FirstAmount").Move(clStock + 1)
            .ColumnCollection("SecondAmount").Move(clStock + 2)
            .ColumnCollection("ThirdAmount").Move(clStock + 3)
            .ColumnCollection("FirstFaulty").Move(clStock + 4)
            .ColumnCollection("SecondFaulty").Move(clStock + 5)
            .ColumnCollection("ThirdFaulty").Move(clStock + 6)
            .ColumnCollection(clTagNo).Move(clStock + 7)
            ' The fixed indices describe the layout after the moves. Every handler in this form
            ' reads these fields, so changing the move order means changing these values too.
            clGoodCode = 1
            clGoodName = 2
            clBatchDesc = 3
            clBatchNo = 4
            clBatchYear = 5
            clStock = 6
            clFirstAmount = 7
            clSecondAmount = 8
            clThirdAmount = 9
            clFirstFaulty = 10
            clSecondFaulty = 11
            clThirdFaulty = 12
            clOLDFirstAmount = 13
            clTagNo = 14
            clOLDSecondAmount = 15
            clOLDThirdAmount = 16
            clSerialNoBatch = 17

            ' GoodCode becomes the outline column, and one sum row per good is added for stock,
            ' the three counts and the three differences.
            .OutlineCol = .ColumnCollection("GoodCode").SafeIndex
            .Subtotal(C1.Win.C1FlexGrid.AggregateEnum.Sum, 0, "GoodCode", "Stock", "جمع کالای  {0}")
            .Subtotal(C1.Win.C1FlexGrid.AggregateEnum.Sum, 0, "GoodCode", "FirstAmount", "جمع کالای  {0}")
            .Subtotal(C1.Win.C1FlexGrid.AggregateEnum.Sum, 0, "GoodCode", "SecondAmount", "جمع کالای  {0}")
            .Subtotal(C1.Win.C1FlexGrid.AggregateEnum.Sum, 0, "GoodCode", "ThirdAmount", "جمع کالای  {0}")
            .Subtotal(C1.Win.C1FlexGrid.AggregateEnum.Sum, 0, "GoodCode", "FirstFaulty", "جمع کالای  {0}")
            .Subtotal(C1.Win.C1FlexGrid.AggregateEnum.Sum, 0, "GoodCode", "SecondFaulty", "جمع کالای  {0}")
            .Subtotal(C1.Win.C1FlexGrid.AggregateEnum.Sum, 0, "GoodCode", "ThirdFaulty", "جمع کالای  {0}")

            ' The good code column is sized to its contents before drawing resumes.
            .AutoSizeCol(.ColumnCollection("GoodCode").SafeIndex)
            .Redraw = C1.Win.C1FlexGrid.Classic.RedrawSettings.flexRDDirect

        End With

    End Sub

End Class
