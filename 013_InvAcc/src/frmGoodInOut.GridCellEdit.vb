' Handles cell editing in the vsfGoodList grid of goods moving into or out of an inventory: it
' decides which cells may be edited, drops abandoned blank rows, moves to the next editable column
' and validates a typed good code. Validation looks the code up for the chosen movement type,
' fills the name, unit, ratio and stock columns, marks duplicate codes in yellow and then rebuilds
' the batch dropdown of column 7. Several of these paths read the first row of rsCurRecDlvType, so
' that table must hold a row before editing begins. Column 5 holds the good code, and all other
' columns are addressed by fixed index.
Imports JMPUB.Pub1, JMPUB.Tools, JMPUB.Message, JMPUB.SqlLib
Imports System
Imports System.IO.Ports
Imports System.ComponentModel
Imports Microsoft.VisualBasic
Imports System.Data.SqlClient
Imports System.Security.Cryptography
Imports DevExpress.Xpo.DB
Imports DevExpress.Xpo
Imports DevExpress.Data.Filtering
Imports InvAcc.clsCommand
Imports InvAcc.frmCMDFlowChart
Imports InvAcc.frmInvZeroInactGoods
Imports Telerik.WinControls.Data
Imports Telerik.WinControls.UI.ViewElement
Partial Public Class frmGoodInOut
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Moves the grid cursor to the first column after tCol that is visible, flagged in ColFlags
    ''' and not in collock. When the scan reaches the end of the columns it wraps to column 1 and,
    ''' unless tRow is the last row, moves to the next row.
    ''' </summary>
    Private Sub nextCol(ByRef tRow As Integer, ByRef tCol As Integer)
        Dim stCol As Short
        Dim Found As Boolean = False
        stCol = tCol + 1
        Do While Not Found
            If Not vsfGoodList.ColHidden(stCol) And ColFlags(stCol) And Not collock(stCol) Then
                vsfGoodList.Col = stCol
                Found = True
            Else
                stCol = stCol + 1
            End If

            ' The found column is never equal to Cols, so this wrap is reached only while the
            ' search is still running.
            If stCol = vsfGoodList.Cols Then
                stCol = 1
                ' tRow itself is never changed, so every wrap moves to the same row tRow + 1.
                If tRow <> vsfGoodList.Rows - 1 Then
                    vsfGoodList.Row = tRow + 1
                End If
            End If

        Loop
    End Sub
    ''' <summary>
    ''' When the cursor leaves a row whose good code is blank, that row is deleted, unless it is the
    ''' last (entry) row. Then editing starts in the new cell and the good name is shown in
    ''' txtGoodName. Any runtime error is swallowed silently.
    ''' </summary>
    Private Sub vsfGoodList_AfterRowColChange(ByVal sender As Object, ByVal eventArgs As C1.Win.C1FlexGrid.RangeEventArgs) Handles vsfGoodList.AfterRowColChange
        On Error GoTo Err_Handle
        Dim removeR As Int16
        If eventArgs.NewRange.IsValid And eventArgs.OldRange.IsValid Then
            If eventArgs.OldRange.r1 <> eventArgs.NewRange.r1 And vsfGoodList.TextMatrix(eventArgs.OldRange.r1, 5) = "" And eventArgs.OldRange.r1 <> (vsfGoodList.Rows - 1) Then
                If rsCurRecDlvType.Rows(0)("batchFlag") Then
                    Call buildBatchCombo()
                End If
                ' Finds the row whose code equals OldCell. FindRow returns -1 when nothing
                ' matches, which skips the recolouring below.
                removeR = vsfGoodList.FindRow(OldCell, vsfGoodList.FixedRows, 5)
                If removeR >= eventArgs.OldRange.r1 Then
                    vsfGoodList.Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpBackColor, removeR, 1, removeR, vsfGoodList.Cols - 1) = Color.White
                End If
                vsfGoodList.RemoveItem(eventArgs.OldRange.r1)
                ' Row numbers are rewritten after the removal so the numbering column stays
                ' continuous.
                Call JMPUB.Tools.insertRowNumberOLE(vsfGoodList)
            End If
            If Not collock(eventArgs.NewRange.c1) Then
                vsfGoodList.EditCell()
            End If
            If eventArgs.NewRange.c1 = 5 Then
                ' Entering the good code column clears goodChange, so a change is counted only
                ' from this point.
                goodChange = False
            End If
            If eventArgs.NewRange.r1 >= 1 And eventArgs.NewRange.r1 < vsfGoodList.Rows Then
                txtGoodName.Text = vsfGoodList.TextMatrix(eventArgs.NewRange.r1, 6)
            End If
        End If
        Exit Sub
Err_Handle:
    End Sub
    ''' <summary>
    ''' Cancels the edit for read-only or blocked cells and prepares state for the cell about to be
    ''' edited. Several checks set Cancel without leaving, so later steps, such as copying columns
    ''' 18 to 20, still run for a cancelled edit.
    ''' </summary>
    Private Sub vsfGoodList_BeforeEdit(ByVal sender As Object, ByVal eventArgs As C1.Win.C1FlexGrid.RowColEventArgs) Handles vsfGoodList.BeforeEdit
        On Error GoTo Err_Handle
        Dim StartOfText As Integer
        If vsfGoodList.Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDNone Then
            eventArgs.Cancel = True
        Else
            If eventArgs.Col = 3 Then
                ' Column 3 keeps its value before the edit in OldValue, so a later handler can
                ' compare against it.
                OldValue = Trim(vsfGoodList.TextMatrix(eventArgs.Row, eventArgs.Col))
            End If
            If collock(eventArgs.Col) Then
                ' A locked column stays editable only when it is the good code column and column
                ' 27 of the row is filled.
                If (eventArgs.Col = 5 And vsfGoodList.TextMatrix(eventArgs.Row, 27) = "") Or eventArgs.Col <> 5 Then
                    eventArgs.Cancel = True
                    Exit Sub
                End If
            End If
            If vsfGoodList.TextMatrix(eventArgs.Row, 5) = "" And eventArgs.Col = 7 Then
                eventArgs.Cancel = True
                Exit Sub
            ElseIf C_State <> 2 And C_State <> 3 Then
                eventArgs.Cancel = True
                Exit Sub
            End If
            If StartOfText > 0 And eventArgs.Col = 5 And vsfGoodList.ComboList = "" Then
                vsfGoodList.EditSelLength = StartOfText
            End If
            If eventArgs.Col <> 5 And vsfGoodList.TextMatrix(eventArgs.Row, 5) = "" And vsfGoodList.ColHidden(3) = True Then
                eventArgs.Cancel = True
            End If
            ' In a base-retrieve movement type, a good code can only be typed on rows whose column
            ' 27 is already filled.
            If rsCurRecDlvType.Rows(0)("BaseFlag") And eventArgs.Col = 5 And rsCurRecDlvType.Rows(0)("BIReterive") And vsfGoodList.TextMatrix(eventArgs.Row, 27) = "" Then
                eventArgs.Cancel = True
            End If
            If varCallType = JMPUB.Pub1.CallTypeEnum.EnuReceiptCount1 And eventArgs.Col = 13 Then
                eventArgs.Cancel = True
            End If
            If Trim(vsfGoodList.TextMatrix(eventArgs.Row, 23)) <> "" Then
                ' Once a row has text in column 23, column 23 is locked in the shared collock
                ' array, and nothing in this handler unlocks it again.
                collock(23) = True
            End If
            ' Columns 6, 14, 12 and 10 are filled by GoodCode_Valid (name, count unit, second unit
            ' and stock), so the user may never type in them.
            If eventArgs.Col = 6 Or eventArgs.Col = 14 Or eventArgs.Col = 12 Or eventArgs.Col = 10 Then
                eventArgs.Cancel = True
                Exit Sub
            ElseIf eventArgs.Col = 5 Then
                OldGoodCode = vsfGoodList.TextMatrix(eventArgs.Row, 5)
            ElseIf eventArgs.Col = 7 Then
                ' The batch list depends on the row's good code, so it is rebuilt each time a
                ' batch cell is opened.
                Call buildBatchCombo()
            ElseIf eventArgs.Col = 22 Then
                vsfGoodList.ColumnCollection(22).Editor = CmdBarcodePrintMain
                CmdBarcodePrintMain.DefaultItem = CmdBarcodePrint
                CmdBarcodePrintMain.Enabled = True
            End If
            With vsfGoodList
                ' A row that has a good code but no value in column 18 takes columns 18 to 20 from
                ' the row above. If only column 19 is empty, it takes columns 19 and 20. Row 1 has
                ' no row above and is skipped.
                If Trim(.TextMatrix(eventArgs.Row, 5)) <> "" And Trim(.TextMatrix(eventArgs.Row, 18)) = "" And eventArgs.Row > 1 Then
                    .TextMatrix(eventArgs.Row, 18) = .TextMatrix(eventArgs.Row - 1, 18)
                    .TextMatrix(eventArgs.Row, 19) = .TextMatrix(eventArgs.Row - 1, 19)
                    .TextMatrix(eventArgs.Row, 20) = .TextMatrix(eventArgs.Row - 1, 20)
                ElseIf Trim(.TextMatrix(eventArgs.Row, 5)) <> "" And Trim(.TextMatrix(eventArgs.Row, 19)) = "" And eventArgs.Row > 1 Then
                    .TextMatrix(eventArgs.Row, 19) = .TextMatrix(eventArgs.Row - 1, 19)
                    .TextMatrix(eventArgs.Row, 20) = .TextMatrix(eventArgs.Row - 1, 20)
                End If
            End With
        End If
        Exit Sub
Err_Handle:
        MsgBox(Err.Description)
    End Sub

    ''' <summary>
    ''' Returns True only when the code at tRow, tCol is accepted and its columns are filled. It
    ''' returns False for an empty code, an unknown code, a disallowed category or an unselected
    ''' movement type, and most of these cases show a message.
    ''' </summary>
    Private Function GoodCode_Valid(ByRef tRow As Integer, ByRef tCol As Integer) As Boolean
        Dim curGood As String
        Dim rRow As Integer
        Dim dt As DataTable
        GoodCode_Valid = False

        If Not IsNumeric(dcmTypeNo.SelectedValue) Then
            MsgBox("نوع گردش را انتخاب كنيد.")
            If dcmTypeNo.Enabled Then
                dcmTypeNo.Focus()
            End If
            Exit Function
        End If

        ' A "*" in the current cell in a base movement type starts a full retrieve from columns 2
        ' and 3 instead of a lookup, and counts as valid.
        If rsCurRecDlvType.Rows(0)("BaseFlag") And vsfGoodList.TextMatrix(vsfGoodList.Row, vsfGoodList.Col) = "*" Then
            Call fullBaseRetrieve((vsfGoodList.TextMatrix(tRow, 2)), (vsfGoodList.TextMatrix(tRow, 3)))
            buildBatchCombo()
            Return True
        End If

        curGood = vsfGoodList.TextMatrix(tRow, tCol)
        If Trim(curGood) = "" Then Return False

        cond = "GoodCode = '" & Replace(curGood, "'", "''") & "'"
        ' Duplicate check: if the first match is this same row, the search starts again below it.
        ' Example: code in rows 2 and 5 and tRow = 2; the first search gives 2, the second gives
        ' 5, so row 2 turns yellow. A duplicate is only coloured; it does not fail validation.
        rRow = vsfGoodList.FindRow(curGood, vsfGoodList.FixedRows, 5, False)
        If rRow = tRow And tRow < vsfGoodList.Rows - 1 Then
            rRow = vsfGoodList.FindRow(curGood, tRow + 1, 5, False)
        End If
        If rRow > 0 And rRow <> tRow Then
            vsfGoodList.Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpBackColor, tRow, 1, tRow, vsfGoodList.Cols - 1) = Color.Yellow
        Else
            vsfGoodList.Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpBackColor, tRow, 1, tRow, vsfGoodList.Cols - 1) = Color.White
        End If

        ' CatType is 3 for order counts and 1 for every other call type.
        cond = cond & " AND  RdType = " & varRdType & _
        " AND RecDlvType = " & dcmTypeNo.SelectedValue & " AND CatType = " & IIf(varCallType = CallTypeEnum.EnuOrderCount, 3, 1)

        dt = UseX("I_vwCatRDTypeAllowV", cond, Nothing, "", 0, 200, False, 3600)
        If dt.Rows.Count > 0 Then
            If Not dt.Rows(0)("AllowFlag") Then
                MsgBox("كالاي " & dt.Rows(0)("GoodCode") & " مربوط به طبقه ايي است كه اجازه دسترسي به آن براي " & Trim(dcmTypeNo.Text) & " وجود ندارد ")
                Exit Function
            End If
            vsfGoodList.TextMatrix(tRow, 6) = Trim(dt.Rows(0)("GoodName"))
            vsfGoodList.TextMatrix(tRow, 14) = dt.Rows(0)("CountUnit")
            ' RowDesc is copied only when the view returns that column. Null becomes an empty
            ' string.
            If dt.Columns.Contains("RowDesc") Then vsfGoodList.TextMatrix(tRow, 23) = NullCheck(dt.Rows(0)("RowDesc"), "")
            vsfGoodList.TextMatrix(tRow, 12) = IIf(IsDBNull(dt.Rows(0)("SecondUnit")), "", dt.Rows(0)("SecondUnit"))
            vsfGoodList.TextMatrix(tRow, 17) = dt.Rows(0)("UnitsRatio")
            ' Builds the arguments for INV_fnCalcSotck: financial year, inventory code, good code,
            ' then columns 8 and 7, each passed as a number, a quoted text or Null.
            cond = "'" & Replace(Trim(mseFinancYear.Text), "'", "''") & "'," & dcmInvCode.SelectedValue & ",'"
            cond = cond & Replace(Trim(vsfGoodList.TextMatrix(tRow, 5)), "'", "''") & "'"
            cond = cond & "," + SqlNumberOrText(vsfGoodList.TextMatrix(tRow, 8))
            cond = cond & "," + SqlNumberOrText(vsfGoodList.TextMatrix(tRow, 7))
            curGood = "Select dbo.INV_fnCalcSotck(" & cond & ") as Stock"
            Dim rs1 As DataTable = SelectX(curGood, Nothing, "", True, 0, 200, False, False, 3600)
            If rs1.Rows.Count > 0 Then
                vsfGoodList.TextMatrix(tRow, 10) = rs1.Rows(0)("Stock")
            Else
                ' No result row from the stock function shows a stock of 0.
                vsfGoodList.TextMatrix(tRow, 10) = "0"
            End If
        Else
            Call Msg("كد كالا پيدا نشد", MsgBoxStyle.OkOnly)
            Exit Function
        End If
        ' The batch combo is built for vsfGoodList.Row, not for tRow, so both must be the same row
        ' for the list to match this good.
        Call buildBatchCombo()
        Return True
    End Function

    ''' <summary>
    ''' Turns a cell value into a SQL literal. Blank gives Null. " 1,250.5 " parses with invariant
    ''' rules and gives 1250.5. Text such as O'B gives 'O''B'.
    ''' </summary>
    Private Function SqlNumberOrText(ByVal value As String) As String
        Dim v As String = Trim(value)
        Dim d As Decimal
        If v = "" Then Return "Null"
        If Decimal.TryParse(v, Globalization.NumberStyles.Number, Globalization.CultureInfo.InvariantCulture, d) Then
            Return d.ToString(Globalization.CultureInfo.InvariantCulture)
        End If
        Return "'" & Replace(v, "'", "''") & "'"
    End Function

    ''' <summary>
    ''' Fills the dropdown of column 7 with the batches of the current row's good, taken from
    ''' INV_SpBatchList for the year and inventory. Each branch sends the same call, with null as
    ''' the last argument.
    ''' </summary>
    Public Sub buildBatchCombo()
        Dim dt As DataTable
        Dim cmbStr As String = ""
        Dim Str As String
        If rsCurRecDlvType.Rows(0)("BaseTypeNo") <> 1801 Then
            str = "INV_SpBatchList '" & Replace(Trim(mseFinancYear.Text), "'", "''") & "'," & dcmInvCode.SelectedValue & ",'" & Replace(vsfGoodList.TextMatrix(vsfGoodList.Row, 5), "'", "''") & "',null"
            dt = SelectX(str, Nothing, "", True, 0, 200, False, False, 3600)
        ElseIf rsCurRecDlvType.Rows(0)("RecDlvType") = 1810 Then
            str = "INV_SpBatchList '" & Replace(Trim(mseFinancYear.Text), "'", "''") & "'," & dcmInvCode.SelectedValue & ",'" & Replace(vsfGoodList.TextMatrix(vsfGoodList.Row, 5), "'", "''") & "',null"
            dt = SelectX(str, Nothing, "", True, 0, 200, False, False, 3600)
        Else
            str = "INV_SpBatchList '" & Replace(Trim(mseFinancYear.Text), "'", "''") & "'," & dcmInvCode.SelectedValue & ",'" & Replace(vsfGoodList.TextMatrix(vsfGoodList.Row, 5), "'", "''") & "',null"
            dt = SelectX(str, Nothing, "", True, 0, 200, False, False, 3600)
        End If
        ' Each item starts with "|" and joins its fields with "●". Stock is rounded to 2 places,
        ' so 3.456 shows as 3.46. A blank description or expiry date is shown as "ن".
        If dt.Rows.Count > 0 Then
            For Each dr As DataRow In dt.Rows
                ' Base type 1801 shows the TotalStock column; every other type shows stock.
                If rsCurRecDlvType.Rows(0)("BaseTypeNo") <> 1801 Then
                    cmbStr = cmbStr & "|  " & dr("BatchNo") & "●" & dr("batchyear") & "●" & "م:" & (Math.Round(NullCheck(dr("stock"), 0), 2)) & "ش:" &
                IIf(Trim(dr("BatchDsc")) <> "", Trim(dr("BatchDsc")), "ن") & "●" & "E:" & IIf(Trim(NullCheck(dr("strExpireDate"), "")) <> "", Trim(NullCheck(dr("strExpireDate"), "")), "ن")
                Else
                    cmbStr = cmbStr & "|  " & dr("BatchNo") & "●" & dr("batchyear") & "●" & "ح:" & (Math.Round(NullCheck(dr("TotalStock"), 0), 2)) & "ش:" &
                IIf(Trim(dr("BatchDsc")) <> "", Trim(dr("BatchDsc")), "ن") & "●" & "E:" & IIf(Trim(NullCheck(dr("strExpireDate"), "")) <> "", Trim(NullCheck(dr("strExpireDate"), "")), "ن")
                End If
            Next
        End If
        ' With no batches, the list becomes an empty string, which clears the previous good's
        ' batches.
        vsfGoodList.ColComboList(7) = cmbStr
        dt.Dispose()
        BuildGoodSubsCode()
    End Sub
    ''' <summary>
    ''' Joins the GoodCode values of Tbl into a "|"-separated combo list, in the same form as the
    ''' batch list. An empty table gives an empty string.
    ''' </summary>
    Public Function BuildGoodCombo(ByVal Tbl As DataTable) As String
        Dim Str As String = ""
        Str = ""
        If Tbl.Rows.Count > 0 Then

            For Each dr As DataRow In Tbl.Rows
                Str = Str & "|  " & dr("GoodCode")
            Next
        End If
        Return Str
    End Function
End Class
