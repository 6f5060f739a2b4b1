' Lets the user reassign storage locations for the receipt and delivery rows in flxGoodList and
' then save them. A location picked in the LcnLocationSel drop-down tree is written into columns 9
' and 10 of the grid's current row. PostData later sends column 10 of each yellow-marked row to
' GoodRecDlv, keyed by column 20. Typing a location ID filters the grid to that location,
' SubAmountBuilder keeps the checked-row and running totals, and flxLocationList supplies lookups
' and per-location amounts in column 13. The drill-down menu, the drop-down and barcode printing
' all act on flxGoodList.Row, so they depend on which row is current.
Imports Microsoft.VisualBasic.Compatibility
Imports C1.Win.C1FlexGrid
Imports JMPUB
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraPivotGrid
Imports C1.Win.C1Input
Imports DevExpress.XtraEditors
Imports DevExpress.Data.PivotGrid
Imports DevExpress.XtraCharts
Imports DevExpress.Utils
Imports System.Drawing.Printing



Partial Friend Class frmLocationUpdate
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Returns True once every row whose column 9 cell has a yellow back colour has been written.
    ''' It returns False as soon as one update fails or an error is raised. Rows without that colour
    ''' are skipped, so a grid with no marked rows returns True without touching the database.
    ''' </summary>
    Public Function PostData() As Boolean
        ' Any runtime error jumps to CmdSave_SaveERR, which classifies it and then continues to
        ' the common error exit.
        On Error GoTo CmdSave_SaveERR

        Dim ErrCode As Short 'Error Number

        Dim MsgErr As String 'Error Message

        Dim RowInd As Integer

        Dim BegTrans As Boolean

        Dim SqlStr As String

        ' ErrCode starts at 1 and is the code handed to ExecuteX and to the error helpers.
        ErrCode = 1

        BegTrans = True

        With flxGoodList
            For RowInd = 1 To .Rows - 1
                ' The colour marks a row for saving: only rows whose column 9 cell is painted
                ' yellow are written. Column 10 holds the location ID and column 20 the row key,
                ' and both are concatenated unquoted into the SQL, so they must hold numeric text.
                If CType(Me.flxGoodList.Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpBackColor, RowInd, 9), System.Drawing.Color) = Color.Yellow Then
                    SqlStr = " Update GoodRecDlv Set LcnID = " & Trim(.TextMatrix(RowInd, 10))
                    SqlStr = SqlStr & " Where RD_UID =" & Trim(.TextMatrix(RowInd, 20))
                    ' A negative result from ExecuteX counts as a failed update and goes straight
                    ' to the final error exit, skipping the remaining rows.
                    If SQLLib.ExecuteX(SqlStr, False, 200, False, True, ErrCode, Nothing) < 0 Then GoTo CmdSave_SaveErr2
                End If
            Next
        End With
        ' Filters are cleared only after a successful save, so every row shows again.
        flxGoodList.ClearFilter()
        PostData = True
        Exit Function

CmdSave_SaveERR:
        PostData = False

        ' An ADO or VB error recognised by these helpers skips the generic message; otherwise an
        ' unknown-error entry is pushed first.
        If SQLLib.CheckAdoErr(Err, ErrCode, False) Then GoTo CmdSave_SaveErr2

        If SQLLib.CheckVBErr(ErrCode) Then GoTo CmdSave_SaveErr2

        MsgErr = "CmdSave: Unknown Error! "

        SQLLib.PushErr(MsgErr, ErrCode)

        GoTo CmdSave_SaveErr2


' Every failure path ends here: a second message is pushed, the queued errors go to
' DevTools.QueryErrors and the cursor is reset.
CmdSave_SaveErr2:
        PostData = False

        MsgErr = "CmdSave: خطا در ذخیره اطلاعات!"

        SQLLib.PushErr(MsgErr, ErrCode)
        'LOG THE ERROR
        DevTools.QueryErrors(False)
        Me.Cursor = Cursors.Default 'Restore cursor to an arrow

        Exit Function
    End Function

    ''' <summary>
    ''' Cross-checks a location ID and code against flxLocationList (column 5 is the ID, column 6
    ''' the code) and returns the partner value. With ModifyCol_ 6 the code is the key: the first
    ''' row with that code gives its ID, but a row whose ID equals LcnID_ wins. For example, rows
    ''' (10,A) and (12,A) with code A give "12" when LcnID_ is 12 and "10" when it is 7. With
    ''' ModifyCol_ 5 the roles swap. No match, or any other ModifyCol_, returns "-99999".
    ''' </summary>
    Public Function LocationDepend_(ByRef LcnID_ As String, ByRef LcnCode_ As String, ByRef ModifyCol_ As Short) As String

        Dim tRow As Short
        ' -99999 is the not-found result, and the loop also uses it to tell whether a first match
        ' has been taken yet.
        LocationDepend_ = "-99999"
        Dim ModifyProc As Boolean = False
        With flxLocationList


            For tRow = 1 To .Rows - 1
                Select Case ModifyCol_
                    Case 6
                        If .TextMatrix(tRow, 6) = LcnCode_ Then
                            If LocationDepend_ = "-99999" Then LocationDepend_ = Trim(.TextMatrix(tRow, 5))
                            If Trim(.TextMatrix(tRow, 5)) = LcnID_ Then LocationDepend_ = LcnID_
                        End If
                    Case 5
                        ' The ID is compared as a number here, so "007" matches a row holding 7,
                        ' while case 6 compares the code as exact text.
                        If .ValueMatrix(tRow, 5) = Val(LcnID_) Then
                            If LocationDepend_ = "-99999" Then LocationDepend_ = Trim(.TextMatrix(tRow, 6))
                            If Trim(.TextMatrix(tRow, 6)) = LcnCode_ Then LocationDepend_ = LcnCode_
                        End If
                End Select



            Next


        End With
    End Function

    Private Sub txtRDNo_Validating(ByVal eventSender As Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles txtRDNo.Validating
        Dim Cancel As Boolean = eventArgs.Cancel
        ' Only enables the command when both fields have text. It never disables it and leaves the
        ' validation result unchanged.
        If txtInvCode.Text <> "" And txtRDNo.Text <> "" Then cmdAction(2).Enabled = True
        eventArgs.Cancel = Cancel
    End Sub

    ''' <summary>
    ''' Returns the first row of flxLocationList whose trimmed ID (column 5), code (column 6) and
    ''' inventory code (column 0) all match, or -1 if none does. The loop starts at row 1, so the
    ''' header row is never matched.
    ''' </summary>
    Public Function RowLcn(ByRef GoodLcnCode_ As String, ByRef GoodLcnID_ As String, ByRef InvCode_ As String) As Integer
        Dim RowInd As Integer
        RowLcn = -1
        With flxLocationList
            For RowInd = 1 To .Rows - 1
                If Trim(.TextMatrix(RowInd, 5)) = GoodLcnID_ And Trim(.TextMatrix(RowInd, 6)) = GoodLcnCode_ And Trim(.TextMatrix(RowInd, 0)) = InvCode_ Then
                    RowLcn = RowInd
                    Exit Function
                End If
            Next
        End With
    End Function

    ''' <summary>
    ''' Moves an amount between two rows of flxLocationList's column 13, rounded to six decimals.
    ''' For RDType_ 1 the amount leaves OLDRow_ and is added to NEWRow_: old 50, new 20 and amount 5
    ''' give 45 and 25. RDType_ 2 moves it the other way, and any other type changes nothing. A
    ''' NEWRow_ of -1 instead clears the selection box and columns 9 and 10 of flxGoodList's current
    ''' row.
    ''' </summary>
    Public Sub ChangeAmountLcn(ByRef OLDRow_ As Short, ByRef NEWRow_ As Short, ByRef Amount_ As Double, ByRef RDType_ As Short)
        ' A statement that raises an error is skipped and the next one still runs.
        On Error Resume Next

        With flxGoodList
            If NEWRow_ = -1 Then
                LcnLocationSel.Value = ""
                LcnLocationSel.Tag = ""
                .TextMatrix(.Row, 10) = ""
                .TextMatrix(.Row, 9) = ""
            Else
                With flxLocationList
                    Select Case RDType_
                        Case 1
                            .TextMatrix(OLDRow_, 13) = Math.Round(.ValueMatrix(OLDRow_, 13) - Amount_, 6)

                            .TextMatrix(NEWRow_, 13) = Math.Round(.ValueMatrix(NEWRow_, 13) + Amount_, 6)
                        Case 2
                            .TextMatrix(OLDRow_, 13) = Math.Round(.ValueMatrix(OLDRow_, 13) + Amount_, 6)
                            .TextMatrix(NEWRow_, 13) = Math.Round(.ValueMatrix(NEWRow_, 13) - Amount_, 6)
                    End Select

                End With
            End If
        End With

    End Sub

    ''' <summary>
    ''' Toggles the check box in column 0 for every row of a multi-row selection, then recomputes
    ''' two totals. One is the sum of column 16 over checked rows, shown in lblAmount; the other is
    ''' a running balance in column 17 over visible rows. When Row equals RowSel nothing is toggled,
    ''' so the call only recalculates.
    ''' </summary>
    Public Sub SubAmountBuilder()

        Dim RowIndex As Short
        Dim AmountSub As Double
        With flxGoodList
            ' Redraw is off while cells change and is turned back on at the end, so the grid
            ' repaints once.
            .Redraw = C1.Win.C1FlexGrid.Classic.RedrawSettings.flexRDNone
            AmountSub = 0
            ' The loop runs from the smaller index to the larger, both ends included, whichever
            ' way the selection was dragged.
            If .Row < .RowSel Then
                For RowIndex = .Row To .RowSel
                    If .Item(RowIndex, 0) = True Then
                        .Item(RowIndex, 0) = False
                    Else
                        .Item(RowIndex, 0) = True

                    End If
                Next

            ElseIf .Row > .RowSel Then

                For RowIndex = .RowSel To .Row
                    If .Item(RowIndex, 0) = True Then
                        .Item(RowIndex, 0) = False
                    Else
                        .Item(RowIndex, 0) = True

                    End If

                Next
            End If

            Dim RowSum As Double
            For RowIndex = 1 To .Rows - 1
                If .Item(RowIndex, 0) = True Then
                    AmountSub = AmountSub + .ValueMatrix(RowIndex, 16)
                End If

                ' Hidden rows neither add to the balance nor get column 17 rewritten, so a filter
                ' changes the running totals of the rows still shown.
                If .RowHidden(RowIndex) = False Then
                    ' Rows whose column 2 contains the word that MnuGoodRecdlv maps to RDType 1
                    ' add column 16, and all other rows subtract it. For example, visible amounts
                    ' 10 (that word), 4 (other) and 3 (that word) give 10, 6 and 9.
                    RowSum = RowSum + (IIf(.TextMatrix(RowIndex, 2).Contains("رسيد"), 1, -1) * .ValueMatrix(RowIndex, 16))
                    .Item(RowIndex, 17) = RowSum

                End If

            Next
            ' A total of zero or below hides the amount panel and clears the label.
            If AmountSub > 0 Then
                shpAmount.Visible = True
                lblAmount.Text = AmountSub
            Else
                shpAmount.Visible = False
                lblAmount.Text = ""
            End If

            .Redraw = C1.Win.C1FlexGrid.Classic.RedrawSettings.flexRDDirect


        End With
    End Sub


    ''' <summary>
    ''' Replaces the filter on the flxGoodList column named ColName with one or two conditions.
    ''' Condition 2 is set only when TwoP is True, and AndOr then chooses And (True) or Or (False)
    ''' between the two. txtLcnIDOld_Validating follows the call with ApplyFilters.
    ''' </summary>
    Public Sub FilterCreator(ByVal ColName As String, ByVal CP1 As String, Optional ByVal Cp1Cond As C1.Win.C1FlexGrid.ConditionOperator = C1.Win.C1FlexGrid.ConditionOperator.LessThan, Optional ByVal TwoP As Boolean = False, Optional ByVal AndOr As Boolean = False, Optional ByVal Cp2 As String = "", Optional ByVal Cp2Cond As C1.Win.C1FlexGrid.ConditionOperator = C1.Win.C1FlexGrid.ConditionOperator.LessThanOrEqualTo)
        Dim col As C1.Win.C1FlexGrid.Column = flxGoodList.ColumnCollection(ColName)
        Dim Filter As C1.Win.C1FlexGrid.ColumnFilter = col.Filter
        ' Reset drops conditions left from a previous call, so an earlier Condition2 does not
        ' carry over.
        Filter.Reset()
        Dim filt As C1.Win.C1FlexGrid.ConditionFilter = Filter.ConditionFilter
        filt.Condition1.Operator = Cp1Cond
        filt.Condition1.Parameter = CP1
        If TwoP Then
            filt.AndConditions = AndOr
            filt.Condition2.Operator = Cp2Cond
            filt.Condition2.Parameter = Cp2

        End If
        Filter.Apply(filt)
    End Sub

    Private Sub txtLcnIDOld_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtLcnIDSel.Validating
        Dim RowIndex As Integer
        If txtLcnIDSel.Text.Trim <> "" Then
            ' Searches column 10, the location ID column, starting from row 0. Only a result above
            ' 0 is a data row holding this ID.
            RowIndex = flxGoodList.FindRow(txtLcnIDSel.Text, 0, 10)

            If RowIndex > 0 Then
                LcnLocationSel.Text = flxGoodList.TextMatrix(RowIndex, 9)
                txtLcnCodeDescSel.Text = flxGoodList.TextMatrix(RowIndex, 9)
                flxGoodList.ClearFilter()
                ' Only rows with exactly this location ID stay visible.
                FilterCreator("LcnID", txtLcnIDSel.Text, C1.Win.C1FlexGrid.ConditionOperator.Equals, False, False, "", C1.Win.C1FlexGrid.ConditionOperator.LessThanOrEqualTo)
                flxGoodList.ApplyFilters()
                e.Cancel = False
            Else
                txtLcnIDSel.Text = ""
                LcnLocationSel.Text = ""
                txtLcnCodeDescSel.Text = ""
                flxGoodList.ClearFilter()
                flxGoodList.ApplyFilters()

                ' Validation is cancelled after the fields are cleared, so focus stays on the box.
                ' Because the box is now empty, the next attempt to leave passes.
                e.Cancel = True
                MsgBox("این مکان در لیست رسید و تحویل ها موجود نیست و برای اولین بار مقدار دهی می گردد")

            End If
        End If
    End Sub

    Private Sub txtBatchNoNew_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)

    End Sub

    ''' <summary>
    ''' Commits a drop-down choice to the grid: the location text goes to column 9 and its ID (the
    ''' Tag) to column 10 of the current row, which are the columns PostData reads. The cursor then
    ''' moves one row down unless it is already on the bottom visible row.
    ''' </summary>
    Private Sub LcnLocationSel_DropDownClosed(ByVal sender As Object, ByVal e As C1.Win.C1Input.DropDownClosedEventArgs) Handles LcnLocationSel.DropDownClosed
        If LcnLocationSel.Text.Trim <> "" Then

            Me.flxGoodList.FinishEditing(True)

            txtLcnIDSel.Text = LcnLocationSel.Tag.ToString
            txtLcnCodeDescSel.Text = LcnLocationSel.Text

            flxGoodList.Item(flxGoodList.Row, 9) = LcnLocationSel.Value
            flxGoodList.Item(flxGoodList.Row, 10) = LcnLocationSel.Tag

            LcnLocationSel.CloseDropDown()
            flxGoodList.FinishEditing(True)
            With Me.flxGoodList
                MarkSelectRow(.Row, True)

                If .Row < .BottomRow Then .Row = .Row + 1

            End With

        End If

    End Sub
    ''' <summary>
    ''' F1, F2 and F3 open the location tree as this box's drop-down, with only its first panel
    ''' shown. F2 and F3 make the same checks and differ only in the second argument passed to
    ''' outcall (3 or 5). When txtGoodCode is visible the tree is narrowed by good code; otherwise
    ''' it is narrowed by receipt/delivery number, with type 1 or 2 taken from opnRDType. An empty
    ''' required field shows a message and the drop-down is not opened.
    ''' </summary>
    Private Sub LcnLocationSel_KeyDown(ByVal sender As Object, ByVal EventArgs As System.Windows.Forms.KeyEventArgs) Handles LcnLocationSel.KeyDown
        If EventArgs.KeyCode = Keys.F2 Or EventArgs.KeyCode = Keys.F3 Or EventArgs.KeyCode = Keys.F1 Then
            ' The class name is set before DropDownForm is read, so the cast returns a
            ' frmLocationTree.
            LcnLocationSel.DropDownFormClassName = GetType(frmLocationTree).FullName
            Dim DropDownFormGG As frmLocationTree = CType(LcnLocationSel.DropDownForm, frmLocationTree)
            DropDownFormGG.SplitContainerControl1.PanelVisibility = SplitPanelVisibility.Panel1

            If EventArgs.KeyCode = Keys.F2 Then
                If txtGoodCode.Visible Then
                    If txtGoodCode.Text.Trim = "" Then
                        MsgBox("کد کالا مشخص گردد")
                        txtGoodCode.Focus()
                        Exit Sub
                    End If
                    DropDownFormGG.outcall(DevTools.LcnType.LcnZone, 3, True, Nothing, CType(dcmInvCode.SelectedValue, Short), txtGoodCode.Text.Trim, DateConvert.DtoN(mseTDate.Text), -1, -1)
                Else
                    If txtRDNo.Text.Trim = "" Then
                        MsgBox("شماره رسید تحویل مشخص گردد")
                        txtRDNo.Focus()
                        Exit Sub
                    End If
                    DropDownFormGG.outcall(DevTools.LcnType.LcnZone, 3, True, Nothing, CType(dcmInvCode.SelectedValue, Short), "%", DateConvert.DtoN(mseTDate.Text), IIf(opnRDType(0).Checked, "1", "2"), txtRDNo.Text)
                End If
            ElseIf EventArgs.KeyCode = Keys.F3 Then
                If txtGoodCode.Visible Then
                    If txtGoodCode.Text.Trim = "" Then
                        MsgBox("کد کالا مشخص گردد")
                        txtGoodCode.Focus()
                        Exit Sub
                    End If

                    DropDownFormGG.outcall(DevTools.LcnType.LcnZone, 5, True, Nothing, CType(dcmInvCode.SelectedValue, Short), txtGoodCode.Text.Trim, DateConvert.DtoN(mseTDate.Text), -1, -1)

                Else
                    If txtRDNo.Text.Trim = "" Then
                        MsgBox("شماره رسید تحویل مشخص گردد")
                        txtRDNo.Focus()
                        Exit Sub
                    End If
                    DropDownFormGG.outcall(DevTools.LcnType.LcnZone, 5, True, Nothing, CType(dcmInvCode.SelectedValue, Short), "%", DateConvert.DtoN(mseTDate.Text), IIf(opnRDType(0).Checked, "1", "2"), txtRDNo.Text)

                End If

            End If

            If EventArgs.KeyCode = Keys.F1 Then
                ' F1 passes -1, "%" and 0 where F2 and F3 pass the inventory, good and date, and
                ' -1 for both receipt arguments.
                DropDownFormGG.outcall(DevTools.LcnType.LcnZone, 0, True, Nothing, -1, "%", 0, -1, -1)

            End If

            LcnLocationSel.OpenDropDown()

        End If

    End Sub

    ''' <summary>
    ''' Clearing the box also clears the ID and description fields and removes all grid filters,
    ''' undoing the filter set by txtLcnIDOld_Validating.
    ''' </summary>
    Private Sub LcnLocationSel_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LcnLocationSel.TextChanged
        If LcnLocationSel.Text.Trim = "" Then
            txtLcnIDSel.Text = ""
            txtLcnCodeDescSel.Text = ""
            flxGoodList.ClearFilter()
            flxGoodList.ApplyFilters()

        End If
    End Sub


    ''' <summary>
    ''' Handles both fields, so text in either one enables the command.
    ''' </summary>
    Private Sub txtGoodDesc_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtGoodDesc.TextChanged, txtRDNo.TextChanged
        If txtGoodDesc.Text.Trim <> "" Or txtRDNo.Text.Trim <> "" Then
            cmdAction(2).Enabled = True
            _cmdAction_2.Enabled = True
        Else
            _cmdAction_2.Enabled = False
        End If

    End Sub

    Private Sub CmdApplyFilter_Click(sender As Object, e As EventArgs) Handles CmdApplyFilter.Click
        applyLcn()
    End Sub

    ''' <summary>
    ''' Opens the receipt or delivery document behind the current row in frmGoodInOut. If column 2
    ''' is exactly the word SubAmountBuilder tests, RDType is 1; anything else gives RDType 2. The
    ''' first four characters of column 1 give FinancYear, column 3 the RDNo and column 6 the
    ''' InvCode.
    ''' </summary>
    Private Sub MnuGoodRecdlv_Click(sender As Object, e As EventArgs) Handles MnuGoodRecdlv.Click
        Dim tstr As String
        Dim FilterStr As String
        Dim tTable As DataTable

        tstr = flxGoodList.TextMatrix(flxGoodList.Row, 2)


        If tstr = "رسيد" Then
            FilterStr = "GH.RDType = 1 And " & " FinancYear ='" & Microsoft.VisualBasic.Left(flxGoodList.Item(flxGoodList.Row, 1), 4) & "' And RDNo =" & flxGoodList.Item(flxGoodList.Row, 3) & " And InvCode =" & flxGoodList.Item(flxGoodList.Row, 6)
            Dim frm As frmGoodInOut
            Dim SqlStr As String
            frm = New frmGoodInOut
            SqlStr = "SELECT " _
                     & " GH.RDType, GH.FinancYear, GH.InvCode, GH.RDNo, GT.BackFlag " _
                    & "FROM  GoodRecDlvH AS GH INNER JOIN " _
                    & " GoodRDType AS GT ON GH.RDType = GT.RDType AND GH.TypeNo = GT.RecDlvType Where " & FilterStr
            ' The header row and its type's BackFlag are loaded and handed to viewerCall, and the
            ' table is disposed once that call returns.
            tTable = SQLLib.SelectX(SqlStr, Nothing, "", True, 0, 200, False, False, 3600)
            frm.viewerCall(tTable, Me)
            tTable.Dispose()

        Else

            FilterStr = "GH.RDType = 2 And  FinancYear ='" & Microsoft.VisualBasic.Left(flxGoodList.Item(flxGoodList.Row, 1), 4) & "' And RDNo =" & flxGoodList.Item(flxGoodList.Row, 3) & " And InvCode =" & flxGoodList.Item(flxGoodList.Row, 6)
            Dim frm As New frmGoodInOut
            Dim SqlStr As String
            SqlStr = "SELECT " _
                     & " GH.RDType, GH.FinancYear, GH.InvCode, GH.RDNo, GT.BackFlag " _
                    & "FROM  GoodRecDlvH AS GH INNER JOIN " _
                    & " GoodRDType AS GT ON GH.RDType = GT.RDType AND GH.TypeNo = GT.RecDlvType Where " & FilterStr
            tTable = SQLLib.SelectX(SqlStr, Nothing, "", True, 0, 200, False, False, 3600)
            frm.viewerCall(tTable, Me)
            tTable.Dispose()
        End If

    End Sub

    ''' <summary>
    ''' Removing the handler before adding it keeps OnPrintPage attached once, however often the
    ''' button is pressed; attached twice, it would run twice for each page.
    ''' </summary>
    Private Sub CmdBarcodePrint_Click(sender As Object, e As EventArgs) Handles CmdBarcodePrint.Click
        RemoveHandler PrintDocument1.PrintPage, AddressOf OnPrintPage
        AddHandler PrintDocument1.PrintPage, AddressOf OnPrintPage


        With PageSetupDialog1
            .Document = PrintDocument1

            .PageSettings = PrintDocument1.DefaultPageSettings
        End With
        PrintDialog1.UseEXDialog = True
        PrintDialog1.Document = PrintDocument1
        PrintPreviewDialog1.Document = PrintDocument1
        ' Page settings from the setup dialog are copied back, and the document is printed, only
        ' when the preview returns OK.
        If PrintPreviewDialog1.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            PrintDocument1.DefaultPageSettings = PageSetupDialog1.PageSettings
            PrintDocument1.Print()
        End If

    End Sub
    ''' <summary>
    ''' Prints a single page holding the barcode of the current flxGoodList row. The text joins
    ''' columns 9, 8, 18, 12, 13 and 14 with " ● ", then appends "#" and column 15. The row is read
    ''' at print time, so it is whatever row is current then.
    ''' </summary>
    Private Sub OnPrintPage(sender As Object, e As PrintPageEventArgs)
        Dim tBitMap As System.Drawing.Bitmap


        BrCodeControl.Text = flxGoodList.TextMatrix(flxGoodList.Row, 9).Trim & " ● " & flxGoodList.TextMatrix(flxGoodList.Row, 8) & " ● " & flxGoodList.TextMatrix(flxGoodList.Row, 18) & " ● " & flxGoodList.TextMatrix(flxGoodList.Row, 12) & " ● " & flxGoodList.TextMatrix(flxGoodList.Row, 13) & " ● " & flxGoodList.TextMatrix(flxGoodList.Row, 14) & "#" & flxGoodList.TextMatrix(flxGoodList.Row, 15)

        ' The control is drawn into a page-sized bitmap set to 300 dpi, and that bitmap is then
        ' drawn over the whole page area.
        tBitMap = New System.Drawing.Bitmap(e.PageBounds.Width, e.PageBounds.Height)

        tBitMap.SetResolution(300, 300)
        BrCodeControl.VerticalAlignment = VertAlignment.Center
        BrCodeControl.VerticalTextAlignment = VertAlignment.Center
        BrCodeControl.HorizontalAlignment = HorzAlignment.Center
        BrCodeControl.HorizontalTextAlignment = HorzAlignment.Center

        BrCodeControl.DrawToBitmap(tBitMap, e.PageBounds)
        e.Graphics.DrawImage(tBitMap, e.PageBounds)
        tBitMap.Dispose()
        e.HasMorePages = False
    End Sub
    Private Sub CmdPageSetup_Click(sender As Object, e As EventArgs) Handles CmdPageSetup.Click
        PageSetupDialog1.Document = PrintDocument1
        PageSetupDialog1.ShowDialog()
    End Sub

    ''' <summary>
    ''' Leaving the print button returns focus to the grid, ends editing and removes the custom
    ''' editor from column 11.
    ''' </summary>
    Private Sub CmdBarcodePrintMain_Leave(sender As Object, e As EventArgs) Handles CmdBarcodePrintMain.Leave
        flxGoodList.Focus()
        flxGoodList.FinishEditing()
        flxGoodList.ColumnCollection(11).Editor = Nothing

    End Sub



End Class
