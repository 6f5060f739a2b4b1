' Lists goods' receipt and delivery movements with their storage locations in one grid, and the
' location stock for a selected good in a second grid. The option buttons switch the form between
' a good-code mode and a receipt-number mode, and key and validation handlers filter what is typed
' and resolve codes to names. LoadData builds a query over a database function and fills
' flxGoodList through ReportFGOLE, which maps grid columns to result fields by name and keeps a
' running stock line; it then fills flxLocationList for the good in the first row. ProduceJob,
' CellChanged and MarkSelectRow share RowChanged_ and each row's RowData to count flagged rows and
' enable cmdAction(1). The mouse handlers share MouseDown_ and PereviousX to resize the two grids
' side by side.
Option Strict Off
Option Explicit On
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraEditors
Imports JMPUB
Imports DevExpress.XtraEditors.Mask
Imports C1.Win.C1FlexGrid.Classic

Partial Friend Class frmLocationUpdate
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub opnLoadType_CheckedChanged(eventSender As Object, eventArgs As EventArgs) Handles opnLoadType.CheckedChanged
        ' The event fires for both the button being unchecked and the one being checked, so only
        ' the newly checked one is acted on.
        If eventSender.Checked Then
            Dim index As Short = opnLoadType.GetIndex(eventSender)
            Select Case index
                ' Good-code mode shows the good frame, hides the inventory/receipt frame and
                ' clears the receipt number, so no stale filter from the other mode is kept.
                Case 0
                    frmGood.Visible = True
                    frmInv.Visible = False
                    txtRDNo.Text = ""
                    ' The first batch-selection option's caption becomes a fixed text followed by
                    ' the current good code.
                    RadBatchSel.Properties.Items(0).Description = "کلیه مکانهای کالا" & txtGoodCode.Text
                ' Receipt mode is the mirror case: it clears the good code and its name and builds
                ' the caption from the receipt number.
                Case 1
                    frmGood.Visible = False
                    frmInv.Visible = True
                    txtGoodCode.Text = ""
                    txtGoodDesc.Text = ""
                    RadBatchSel.Properties.Items(0).Description = "کلیه مکانهای کالای رسید تحویل" & txtRDNo.Text
            End Select
        End If
    End Sub
    Private Sub opnLoadType_KeyPress(eventSender As Object, eventArgs As KeyPressEventArgs) Handles opnLoadType.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        Dim Index As Short = opnLoadType.GetIndex(eventSender)
        ' PrgKeyPress works on KeyAscii by reference and sets it to 0 when the key is not accepted
        ' in the given mode; a 0 result marks the event handled so the character is discarded.
        PrgKeyPress(KeyAscii, KeyMode.KeyCptReadOnly)
        eventArgs.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    Private Sub opnRDType_KeyPress(eventSender As Object, eventArgs As KeyPressEventArgs) Handles opnRDType.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        Dim Index As Short = opnRDType.GetIndex(eventSender)
        PrgKeyPress(KeyAscii, KeyMode.KeyCptReadOnly)
        eventArgs.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    Private Sub txtGoodCode_KeyDown(eventSender As Object, eventArgs As KeyEventArgs) Handles txtGoodCode.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = CShort((eventArgs.KeyData \ &H10000))
        ' F2 opens the good search, which fills both the code and description boxes; validation is
        ' then run directly so the description is reloaded from the Good table for the chosen
        ' code.
        If KeyCode = System.Windows.Forms.Keys.F2 Then
            DscSrch(Pub1.enmSearchCode.GoodCode, txtGoodCode, txtGoodDesc, Pub1.CallTypeEnum.CommonSupportCall, "", 0, 0, 0, DevTools.DataLoadType.Common)
            txtGoodCode_Validating(txtGoodCode, New System.ComponentModel.CancelEventArgs(False))
            Exit Sub
        End If
    End Sub
    Private Sub txtGoodCode_KeyPress(eventSender As Object, eventArgs As KeyPressEventArgs) Handles txtGoodCode.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        PrgKeyPress(KeyAscii, KeyMode.KeyAlpha)
        eventArgs.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    Private Sub txtGoodCode_Validating(eventSender As Object, eventArgs As System.ComponentModel.CancelEventArgs) Handles txtGoodCode.Validating
        Dim Cancel As Boolean = eventArgs.Cancel
        Dim Tbl_ As DataTable
        ' An empty code skips the lookup and leaves the description as it is.
        If Trim(txtGoodCode.Text) <> "" Then
            ' Single quotes are doubled before being placed in the LIKE pattern; because LIKE is
            ' used, a code containing % can match several goods, and then only the first row's
            ' name is shown.
            Tbl_ = UseX(" Good ", "GoodCode like '" & Replace(txtGoodCode.Text.Trim, "'", "''") & "'")
            If Tbl_.Rows.Count > 0 Then
                txtGoodDesc.Text = Trim(Tbl_.Rows(0)("goodname"))
            Else
                txtGoodDesc.Text = ""
            End If
            Tbl_.Dispose()
        End If
        eventArgs.Cancel = Cancel
    End Sub
    Private Sub txtInvCode_KeyPress(eventSender As Object, eventArgs As KeyPressEventArgs) Handles txtInvCode.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        PrgKeyPress(KeyAscii, KeyMode.KeyNumericZeroAllow)
        eventArgs.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    Private Sub txtInvCode_Validating(eventSender As Object, eventArgs As System.ComponentModel.CancelEventArgs) Handles txtInvCode.Validating
        Dim Cancel As Boolean = eventArgs.Cancel
        ' The typed code is pushed into the combo; if no item has that value the combo reports
        ' index -1, and the text box is cleared.
        dcmInvCode.SelectedValue = Trim(txtInvCode.Text)
        If dcmInvCode.SelectedIndex = -1 Then
            txtInvCode.Text = ""
            eventArgs.Cancel = True
        End If
        eventArgs.Cancel = Cancel
    End Sub
    Private Sub txtRDNo_KeyPress(eventSender As Object, eventArgs As KeyPressEventArgs) Handles txtRDNo.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        PrgKeyPress(KeyAscii, KeyMode.KeyNumericAllow)
        eventArgs.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Starts a drag: it records the start X and freezes redrawing of both grids until the button
    ''' is released.
    ''' </summary>
    Private Sub frmShieft_MouseDown(ByRef Button As Short, ByRef Shift As Short, ByRef X As Single, ByRef Y As Single)
        MouseDown_ = True
        PereviousX = X
        Me.flxGoodList.Redraw = C1.Win.C1FlexGrid.Classic.RedrawSettings.False
        Me.flxLocationList.Redraw = C1.Win.C1FlexGrid.Classic.RedrawSettings.False
    End Sub

    Private Sub frmShieft_MouseMove(ByRef Button As Short, ByRef Shift As Short, ByRef X As Single, ByRef Y As Single)
        If MouseDown_ = True Then
            ' Positions are turned into twips so they can be compared with X; a step is applied
            ' only while the good list's left stays under 10860 twips and the location list's
            ' width stays over 1000 twips.
            If (Microsoft.VisualBasic.Compatibility.VB6.Support.PixelsToTwipsX(flxGoodList.Left) + X - PereviousX) < 10860 And (Microsoft.VisualBasic.Compatibility.VB6.Support.PixelsToTwipsX(flxLocationList.Width) + X - PereviousX) > 1000 Then
                ' The good list moves and shrinks by the same amount the location list grows, so
                ' their shared edge follows the mouse; for example X going from 500 to 620 twips
                ' moves the left edge 120 twips right, takes 120 from the good list's width and
                ' adds 120 to the location list's width.
                Me.flxGoodList.Left = Microsoft.VisualBasic.Compatibility.VB6.Support.TwipsToPixelsX(Microsoft.VisualBasic.Compatibility.VB6.Support.PixelsToTwipsX(flxGoodList.Left) + X - PereviousX)
                flxGoodList.Width = Microsoft.VisualBasic.Compatibility.VB6.Support.TwipsToPixelsX(Microsoft.VisualBasic.Compatibility.VB6.Support.PixelsToTwipsX(flxGoodList.Width) + PereviousX - X)
                flxLocationList.Width = Microsoft.VisualBasic.Compatibility.VB6.Support.TwipsToPixelsX(Microsoft.VisualBasic.Compatibility.VB6.Support.PixelsToTwipsX(flxLocationList.Width) + X - PereviousX)
                ' Storing X makes each later move relative to the last applied position instead of
                ' the drag start.
                PereviousX = X
            End If
        End If
    End Sub

    Private Sub frmShieft_MouseUp(ByRef Button As Short, ByRef Shift As Short, ByRef X As Single, ByRef Y As Single)
        MouseDown_ = False
        PereviousX = Nothing
        Me.flxGoodList.Redraw = C1.Win.C1FlexGrid.Classic.RedrawSettings.True
        Me.flxLocationList.Redraw = C1.Win.C1FlexGrid.Classic.RedrawSettings.True
        ' Redraw is restored and the location columns are fitted once the drag ends, not on every
        ' move.
        Me.flxLocationList.AutoSize(0, Me.flxLocationList.Cols - 1)
    End Sub

    Public Sub LoadData(ByRef FinancYear_ As String, Optional ByRef RDType_ As String = "-1", Optional ByRef InvCode_ As String = "-1", Optional ByRef RDNo_ As String = "-1", Optional ByRef GoodCode_ As String = "%", Optional ByRef FDate_ As String = "", Optional ByRef TDate_ As String = "")
        Dim Err_ As Short = 1
        Dim mSql As String
        On Error GoTo Err_Handler

        ' The location picker's drop-down tree is set to show only its first panel and is loaded
        ' at zone level before any data is read.
        Dim frm As frmLocationTree = LcnLocationSel.DropDownForm
        frm.SplitContainerControl1.PanelVisibility = SplitPanelVisibility.Panel1
        frm.outcall(DevTools.LcnType.LcnZone, 0, True)
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Err_ = 1
        ' Selection state from a previous load is reset: the action button is disabled, both
        ' counters are hidden and RowChanged_ goes back to 0, so ProduceJob starts counting from
        ' nothing.
        cmdAction(1).Enabled = False
        shpChecked.Visible = False
        lblChecked.Text = ""
        shpAmount.Visible = False
        lblAmount.Text = ""
        RowChanged_ = 0
        txtLcnIDSel.Text = ""
        txtLcnCodeDescSel.Text = ""
        LcnLocationSel.SelectedText = ""
        With flxGoodList
            .ClearFilter()
            .Redraw = C1.Win.C1FlexGrid.Classic.RedrawSettings.False
            ' Both grids are cut back to the header row so ReportFGOLE fills them from row 1.
            flxLocationList.Rows = 1
            .Rows = 1
            ' Good-code mode shows columns 6, 2 and 3 and hides 8 and 18; receipt mode does the
            ' reverse.
            Select Case opnLoadType(0).Checked
                Case False
                    .ColHidden(8) = False
                    .ColHidden(18) = False
                    .ColHidden(6) = True
                    .ColHidden(2) = True
                    .ColHidden(3) = True
                Case True
                    .ColHidden(8) = True
                    .ColHidden(18) = True
                    .ColHidden(6) = False
                    .ColHidden(2) = False
                    .ColHidden(3) = False
            End Select

            ' Text arguments are quoted with doubled single quotes, numeric ones go through
            ' SqlNumber, and the dates are read from the mask editors rather than from FDate_ and
            ' TDate_. A non-numeric RDType_, InvCode_ or RDNo_ makes SqlNumber throw, which lands
            ' in Err_Handler.
            mSql = "dbo.inv_fnRDGoodLocation('" & Replace(Trim(FinancYear_), "'", "''") & "'," & SqlNumber(RDType_) & "," & RadBatchSel.SelectedIndex & "," & SqlNumber(InvCode_) & "," & SqlNumber(RDNo_) & ",'" & Replace(Trim(GoodCode_), "'", "''") & "'," & DateConvert.DtoN(mseFDate.Text) & "," & DateConvert.DtoN(mseTDate.Text) & ")"
            ' The function result is wrapped in a DISTINCT subquery aliased T; ReportFGOLE then
            ' prefixes it with Select * From.
            mSql = " (Select distinct   RDType,TypeNo,RecDlvTypeDsc , strDate , InvCode,InvName , RDNo, IdRD , RD_UID , GoodCode , GoodName , BatchYear , BatchNo, LcnCode, LcnID, batchDsc , Amount,StockLine,batchDscDest,strExpireDate,Gid,GName From " & mSql & ") T"

            ' Each sort choice ends with strDate, RDType, RDNo as a tie-break; an index outside 0
            ' to 5 adds no ORDER BY, leaving row order to the database.
            Select Case RadLcnOrderType.SelectedIndex
                Case 0
                    mSql = mSql & " Order By strDate , RDType  , RDNo "
                Case 1
                    mSql = mSql & " Order By LcnCode Desc,LcnID Desc,strDate , RDType  , RDNo"
                Case 2
                    mSql = mSql & " Order By BatchYear , BatchNo,strDate , RDType  , RDNo "
                Case 3
                    mSql = mSql & " Order By GName,strDate , RDType  , RDNo "

                Case 4
                    mSql = mSql & " Order By strExpireDate,strDate , RDType  , RDNo "
                Case 5
                    mSql = mSql & " Order By batchDsc ,strDate , RDType  , RDNo"
            End Select

            ' A failed load skips error pushing and goes straight to showing any queued errors.
            If Not ReportFGOLE(mSql, flxGoodList) Then GoTo ExitProc
            If .Rows > 1 Then
                ' The location grid is filled for the good in column 8 of the first row, which
                ' becomes the current row.
                .Row = 1
                Dim BatchCond As String
                Dim BatchSQL As String
                If RadBatchSel.SelectedIndex = 0 Then
                    ' With the first batch option, the location grid gets every stock row held in
                    ' any location that contains this good, not only the good's own rows.
                    BatchCond = " (Select S.*  From GoodStock_Lcn S where S.LcnID IN (SELECT IL.LcnID FROM goodStock_Lcn IL WHERE  GoodCode ='" & Replace(Trim(flxGoodList.TextMatrix(flxGoodList.Row, 8)), "'", "''") & "') ) T "
                    ' ReportFGOLE adds the filter as a Where clause, e.g. "InvCode = 3 And Stock >
                    ' 0" when the stock box is ticked.
                    If Not ReportFGOLE(BatchCond, Me.flxLocationList, "InvCode = " & SqlNumber(InvCode_) & CStr(IIf(chkStock.Checked, " And Stock > 0 ", "")), False, True, False) Then GoTo Err_Handler
                Else
                    ' The other option reads all stock rows, putting the inventory chosen in
                    ' dcmInvCode where InvCode is null so those rows can still pass the InvCode
                    ' filter, and sorts by location, inventory and good.
                    BatchSQL = " (Select  S.FinancYear ,ISNULL(S.InvCode," & SqlNumber(dcmInvCode.SelectedValue.ToString) & ") AS  InvCode,S.GoodCode ,S.GoodName, S.LcnID , S.LcnCode ,S.LcnName,S.LcnHeight,S.LcnWidth,S.LcnLength,GHeight,GWidth,GLength , S.Stock ,S.LastDate  From   GoodStock_Lcn  S     ) T "
                    If Not ReportFGOLE(BatchSQL, Me.flxLocationList, " InvCode = " & SqlNumber(InvCode_) & CStr(IIf(chkStock.Checked, " And Stock > 0 ", "")), False, True, False, , , , "LcnCode,InvCode,GoodCode") Then GoTo Err_Handler
                End If

                ' The stock check handler is run again so its setting applies to the freshly
                ' loaded rows.
                chkStock_CheckStateChanged(chkStock, New System.EventArgs())
                flxLocationList.AutoSize(0, flxLocationList.Cols - 1)
                ' The current row's column 16 cell is painted lime to mark the row whose locations
                ' are shown.
                .Cell(6, .Row, 16, .Row, 16) = Color.Lime
            End If
            .Redraw = C1.Win.C1FlexGrid.Classic.RedrawSettings.True
        End With

        Me.Cursor = System.Windows.Forms.Cursors.Default

        Exit Sub
Err_Handler:
        ' An error is offered first to the ADO check, then to the VB check, and only pushed as
        ' unknown if neither takes it; control then falls into ExitProc.
        If Not SQLLib.CheckAdoErr(Err, Err_) Then
            If Not SQLLib.CheckVBErr(Err_) Then
                SQLLib.PushErr("CmdSave: Unknown Error! ", Err_)
            End If
        End If
ExitProc:
        QueryErrors(False)
        Me.Cursor = System.Windows.Forms.Cursors.Default

        Exit Sub


    End Sub

    Private Function SqlNumber(ByVal Value_ As String) As String
        ' Parsing with the invariant culture and writing it back the same way always gives a dot
        ' decimal separator and no grouping; "-1" stays "-1" and " 12.50 " becomes "12.50". Empty
        ' or non-numeric text throws.
        Return Decimal.Parse(Trim(Value_), System.Globalization.NumberStyles.Number, System.Globalization.CultureInfo.InvariantCulture).ToString(System.Globalization.CultureInfo.InvariantCulture)
    End Function

    Function ReportFGOLE(ByRef viewName As String, ByRef VSList As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic, Optional ByRef Cluase As String = "", Optional ByRef Append As Boolean = False, Optional ByRef TableNameFlag As Boolean = True, Optional ByRef UseSecondCnn As Boolean = False, Optional ByVal pTimeOut As Short = -1, Optional ByRef ErrLevel As Short = 1, Optional ByRef Owntrans As IDbTransaction = Nothing, Optional ByRef OrderClause As String = "") As Boolean
        Dim Tblx As DataTable
        Dim viewName_ As String
        Dim Reccount, RecStart, J As Integer
        Dim TmpStr As String
        Dim dblStockLineTmp As Double
        On Error GoTo Err_Label
        ' The function returns False unless the fill reaches its end.
        ReportFGOLE = False
        If Append = False Then
            RecStart = 0
        Else
            ' When appending, new rows start after the last existing row instead of overwriting
            ' from row 1.
            RecStart = VSList.Rows - 1
        End If
        If TableNameFlag Then
            ' With TableNameFlag, viewName is treated as a source and wrapped as Select * From ...
            ' with an optional Where; otherwise it must already be a full query.
            viewName_ = " Select * From " & viewName + IIf(Cluase = "", "", " Where " & Cluase)
        Else
            viewName_ = viewName
        End If
        If OrderClause <> "" Then
            viewName_ = viewName_ & " ORDER BY  " & OrderClause
        End If
        If UseSecondCnn Then
            Tblx = SelectX(viewName_, Owntrans, "", True, 0, 200, True, False, 3600)
        Else
            Tblx = SelectX(viewName_, Owntrans, "", True, 0, 200, False, False, 3600)
        End If
        With VSList
            .Redraw = C1.Win.C1FlexGrid.Classic.RedrawSettings.False
            ' Row count is data rows plus rows kept plus the header row.
            .Rows = Tblx.Rows.Count + RecStart + 1
            Reccount = RecStart + 1
            For Each Row As DataRow In Tblx.Rows
                For J = 0 To .Cols - 1
                    ' Columns with a blank name are skipped; RowId gets the grid row number, Sel
                    ' is reset to False, and every other named column must exist in the result, or
                    ' the lookup raises an error that reaches Err_Label.
                    If Trim(.ColumnCollection.Item(J).Name) <> "" Then
                        If Trim(.ColumnCollection.Item(J).Name) = "RowId" Then
                            .TextMatrix(Reccount, J) = Reccount
                        ElseIf Trim(.ColumnCollection.Item(J).Name) = "Sel" Then
                            .TextMatrix(Reccount, J) = False
                        Else
                            If Not IsDBNull(Row.Item(Trim(.ColumnCollection.Item(J).Name))) Then
                                TmpStr = Trim(Row.Item(Trim(.ColumnCollection.Item(J).Name)))
                                .Cell(CellPropertySettings.flexcpText, Reccount, J) = TmpStr
                            Else
                                .Cell(CellPropertySettings.flexcpText, Reccount, J) = ""
                            End If
                        End If
                    End If
                    ' The StockLine column holds a running balance for the whole fill, starting at
                    ' 0 on each call. It reads columns 2, 16 and 20 of the current row, so those
                    ' must be filled before the loop reaches StockLine.
                    If Trim(VSList.ColumnCollection.Item(J).Name) = "StockLine" Then
                        ' The balance changes only when column 20 differs from the row above (row
                        ' 1 is compared with the header). A row whose column 2 contains the fixed
                        ' marker text adds column 16, any other subtracts it. For example, keys A,
                        ' A, B with amounts 5, 5, 3, the first marked and the third not, give 5,
                        ' 5, 2.
                        If .TextMatrix(Reccount, 20) <> .TextMatrix(Reccount - 1, 20) Then
                            dblStockLineTmp = dblStockLineTmp + IIf(.TextMatrix(Reccount, 2).Contains("رسيد") = True, 1, -1) * .ValueMatrix(Reccount, 16)
                            ' Column 17 is shaded aqua on the rows that changed the balance.
                            .Cell(CellPropertySettings.flexcpBackColor, Reccount, 17) = Color.Aqua
                        End If
                        .TextMatrix(Reccount, J) = dblStockLineTmp
                    End If
                Next J
                Reccount = Reccount + 1
            Next
            Tblx.Dispose()
            .Rows = Reccount
            ReportFGOLE = True
            .Redraw = C1.Win.C1FlexGrid.Classic.RedrawSettings.True
        End With

        Exit Function
Err_Label:
        VSList.Redraw = C1.Win.C1FlexGrid.Classic.RedrawSettings.True
        If ErrLevel > 0 Then
            If Not SQLLib.CheckAdoErr(Err, ErrLevel) Then
                If Not SQLLib.CheckVBErr(ErrLevel) Then
                    SQLLib.PushErr("CmdSave: Unknown Error! ", ErrLevel)
                End If
            End If
            ' After the general error handling, a message naming the column at index J is always
            ' pushed, since a missing field is the usual cause here.
            SQLLib.PushErr("Field ( " & Trim(VSList.ColKey(J)) & " ) not Found ", ErrLevel)
        Else
            MsgBox(Err.Description)
        End If

    End Function

    Public Sub FillFlxBatchList(ByRef FinancYear_ As String, ByRef GoodCode_ As String, Optional ByRef InnerLayer_ As Boolean = False)
        Dim Err_ As Short = 1
        On Error GoTo ErrHandler
        ' InnerLayer_ leaves the cursor to a caller that already manages it, though the failure
        ' path still resets it to default.
        If Not InnerLayer_ Then
            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        End If
        flxLocationList.Rows = 1
        ' The middle three function arguments are fixed at -1, so only the year and the good code
        ' narrow the batch list.
        Dim mSql As String = "inv_fnRDGoodBatch('" & Replace(Trim(FinancYear_), "'", "''") & "',-1,-1,-1,'" & Replace(Trim(GoodCode_), "'", "''") & "')"
        mSql = " (Select   Distinct   InvCode , SBatchYear , SBatchNo ,Stock From " & mSql & "  ) T"
        mSql = mSql & " Order By InvCode , SBatchYear , SBatchNo "
        ' The error level passed is one deeper than this method's own.
        If Not ReportFGOLE(mSql, flxLocationList, , , True, , , Err_ + 1) Then GoTo ExitProc1
        If Not InnerLayer_ Then
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End If
        chkStock_CheckStateChanged(chkStock, New System.EventArgs())
        flxLocationList.AutoSize(0, flxLocationList.Cols - 1)
        Exit Sub
ErrHandler:
        If Not SQLLib.CheckAdoErr(Err, Err_) Then
            If Not SQLLib.CheckVBErr(Err_) Then
                SQLLib.PushErr("CmdSave: Unknown Error! ", Err_)
            End If
        End If
ExitProc1:
        ' Any failure, from the fill or a raised error, ends by pushing a completion failure
        ' message and showing the queued errors.
        SQLLib.PushErr("CmdSave: Can't Complete The Operations!", Err_)
        QueryErrors(False)
        Me.Cursor = System.Windows.Forms.Cursors.Default

    End Sub

    Public Sub MarkSelectRow(ByRef Row_ As Short, Optional ByRef Selected_ As Boolean = True)
        With flxGoodList
            ' Column 9 of the row turns yellow when selected and lavender blush otherwise.
            .Cell(6, Row_, 9, Row_, 9) = IIf(Selected_ = True, Color.Yellow, Color.LavenderBlush)
        End With
    End Sub
    ''' <summary>
    ''' RowData is the per-row flag: a row already flagged is taken off the count before being
    ''' counted again, so RowChanged_ counts distinct flagged rows. For example, flagging row 3
    ''' twice leaves the count at 1. The result is always True.
    ''' </summary>
    Function CellChanged(ByRef Row_ As Short) As Boolean
        Dim ReturnValue As Boolean = False
        With flxGoodList

            If .RowData(Row_) = 1 Then
                RowChanged_ = RowChanged_ - 1
            End If
            .RowData(Row_) = 0
            .RowData(Row_) = 1
            RowChanged_ = RowChanged_ + 1
            ReturnValue = True
        End With

        CellChanged = ReturnValue

    End Function
    ''' <summary>
    ''' Row_ is narrowed with CShort, so a value outside the Short range overflows.
    ''' </summary>
    Public Sub ProduceJob(ByRef Row_ As Double)
        Dim Changed_ As Boolean
        Changed_ = CellChanged(CShort(Row_))
        ' Because CellChanged always returns True, the row is always painted as selected.
        MarkSelectRow(CShort(Row_), IIf(Changed_, True, False))
        ' A positive count enables cmdAction(1) and shows the count; otherwise the button and
        ' counter are hidden.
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
End Class
