' Holds the grid-saving, form-reset and delete helpers for the goods in/out form, plus the goods
' grid's event handlers. ListSaveXOLE walks the grid rows and runs one INSERT per row, building it
' from named columns. Both it and DeleteProc use NumericLiteral so that numbers are written in
' invariant form. Either can run inside a caller's transaction. formClear resets the controls and
' form-level values, and the handlers deal with row deletion, allocation dialogs, goods search and
' Enter navigation.
Imports JMPUB.Pub1
Imports JMPUB.Tools
Imports JMPUB.Message
Imports JMPUB.SQLLib
Partial Public Class frmGoodInOut
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Returns True only if every row's insert succeeds. FieldSet and FieldValue seed the column
    ''' list and value list of every row, for example with a shared key. Up to eighteen grid column
    ''' names are found by ColIndex, and empty names are skipped. Rows inserted before a failure are
    ''' not undone here.
    ''' </summary>
    Function ListSaveXOLE(ByRef TableName As String, ByRef vsfList As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic, Optional ByRef FieldSet As String = "", Optional ByRef FieldValue As String = "",
    Optional ByRef f1 As String = "", Optional ByRef f2 As String = "", Optional ByRef f3 As String = "", Optional ByRef F4 As String = "", Optional ByRef F5 As String = "",
    Optional ByRef F6 As String = "", Optional ByRef F7 As String = "", Optional ByRef F8 As String = "", Optional ByRef F9 As String = "", Optional ByRef F10 As String = "",
    Optional ByRef LastrowValid As Boolean = True, Optional ByRef F11 As String = "", Optional ByRef F12 As String = "", Optional ByRef F13 As String = "",
    Optional ByRef F14 As String = "", Optional ByRef F15 As String = "", Optional ByRef F16 As String = "",
    Optional ByRef F17 As String = "",
    Optional ByRef F18 As String = "", Optional ByRef ErrLevel As Short = 0, Optional ByRef OwnTrans As IDbTransaction = Nothing) As Boolean
        Err.Clear()
        ListSaveXOLE = False
        Dim sqlQry As String, strFieldValue As String
        Dim fld(17) As String
        Dim i As Integer, j As Byte, k As Integer
        Dim n As Integer
        fld(0) = f1 : fld(1) = f2 : fld(2) = f3 : fld(3) = F4 : fld(4) = F5 : fld(5) = F6 : fld(6) = F7 : fld(7) = F8 : fld(8) = F9 : fld(9) = F10 : fld(10) = F11 : fld(11) = F12 : fld(12) = F13 : fld(13) = F14 : fld(14) = F15 : fld(15) = F16 : fld(16) = F17 : fld(17) = F18
        ' Row 0 is the header. With Rows = 5, LastrowValid True covers rows 1 to 4, and False
        ' covers rows 1 to 3, leaving out the final row.
        For i = 1 To IIf(LastrowValid, vsfList.Rows - 1, vsfList.Rows - 2)
            ' Both lists are reset to the seeds for each row, so no values carry over from the
            ' previous row.
            sqlQry = FieldSet : strFieldValue = FieldValue
            For j = 0 To 17
                If fld(j) <> "" And Not IsDBNull(fld(j)) Then
                    k = vsfList.ColIndex(fld(j))
                    ' An empty cell drops that column from this row's INSERT entirely, leaving
                    ' both lists unchanged.
                    If vsfList.TextMatrix(i, k) = "" Then Continue For
                    ' A comma is added only when the list already has content, so with an empty
                    ' FieldSet the first name has no separator.
                    sqlQry += IIf(sqlQry = "", "", " , ") + fld(j)
                    If (Type.GetTypeCode(vsfList.ColDataType(k)) = TypeCode.String) Then
                        ' Single quotes are doubled before quoting, so O'Brien becomes 'O''Brien'.
                        strFieldValue += IIf(strFieldValue = "", "'", " , '") + IIf(IsDBNull(vsfList.TextMatrix(i, k)), " ", Replace(vsfList.TextMatrix(i, k), "'", "''") + "' ")
                    ElseIf (Type.GetTypeCode(vsfList.ColDataType(k)) = TypeCode.DateTime) Then
                        ' Date columns are quoted with the same doubling of single quotes as
                        ' strings.
                        strFieldValue += IIf(strFieldValue = "", "'", " , '") + IIf(IsDBNull(vsfList.TextMatrix(i, k)), " ", (Replace(String.Format("{0:d}", vsfList.TextMatrix(i, k)), "'", "''") + "' "))
                    ElseIf (Type.GetTypeCode(vsfList.ColDataType(k)) = TypeCode.Boolean) Then
                        ' The cell is turned into 1 or 0 through NullCheck, with 0 as its
                        ' fallback.
                        strFieldValue = strFieldValue + IIf(strFieldValue = "", "0", " , ") + (IIf(NullCheck(vsfList.TextMatrix(i, k), 0), "1", "0"))
                    Else
                        ' Any other type must parse as a number. For example, "12.5" is written as
                        ' 12.5, while "abc" makes the function return False before this row is
                        ' inserted.
                        Dim numText As String = NumericLiteral(vsfList.TextMatrix(i, k))
                        If numText Is Nothing Then Exit Function
                        strFieldValue = strFieldValue + IIf(strFieldValue = "", "", " , ") & numText
                    End If
                End If
            Next j
            Dim strQry As String = "Insert Into " + TableName + " ( " + sqlQry + " )  Values ( " + strFieldValue + " ) "
            ' A negative result from ExecuteX means failure and stops at this row. OwnTrans is
            ' passed through, so every insert shares the caller's transaction when one is given.
            n = ExecuteX(strQry, False, 200, False, True, ErrLevel + 1, OwnTrans)
            If n < 0 Then
                Exit Function
            End If
        Next i
        ListSaveXOLE = True
    End Function
    ''' <summary>
    ''' Parses with the invariant culture and Float style, which allows a sign, a decimal point and
    ''' an exponent but no thousands separator. "1e3" gives "1000", while "1,000", an empty value or
    ''' Nothing gives Nothing.
    ''' </summary>
    Private Function NumericLiteral(ByVal value As Object) As String
        Dim d As Decimal
        If Decimal.TryParse(Convert.ToString(value, Globalization.CultureInfo.InvariantCulture), Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, d) Then
            Return d.ToString(Globalization.CultureInfo.InvariantCulture)
        End If
        Return Nothing
    End Function
    Private Sub formClear()
        ' Errors are ignored so that one failing reset does not stop the rest.
        On Error Resume Next
        txtDesc.Text = ""
        tempDocNo.Text = ""
        txtDetailCode.Text = ""
        txtDetailDesc.Text = ""
        txtPrjDetailCode.Text = ""
        txtPrjDetailDesc.Text = ""
        txtRecDeliver.Text = ""
        txtSerialNo.Text = ""
        txttmpGood.Text = ""
        Driver = ""
        BarNo = ""
        Distance = 0
        Cost = 0
        Machine = ""
        Plak = ""
        ' Setting Rows to 1 removes all data rows, and then 2 adds back a single empty row for
        ' entry.
        vsfGoodList.Rows = 1
        vsfGoodList.Rows = 2
        BaseYear.Text = objYear.Financyear
        RDBaseNo.Text = ""
        BaseInv.Text = "10"
        BaseInvDesc.Text = ""
        ' Clears the drop-down list attached to column 7.
        vsfGoodList.ColComboList(7) = ""
        ' The Delete and Modify toolbar items are turned back on after a clear.
        tlbMain.Items("TlbDel").Enabled = True
        tlbMain.Items("TlbModify").Enabled = True
        cmbTypeGroups.SelectedIndex = -1
        mseStrDate.Text = curDate
    End Sub
    ''' <summary>
    ''' Deletes the current document through the I_spDeleteRecDlv procedure, using the financial
    ''' year, varRdType, inventory code and document number. Returns True only when the procedure
    ''' runs without a negative result.
    ''' </summary>
    Private Function DeleteProc(ByRef ErrLevel As Short, ByVal Owntrans As IDbTransaction) As Boolean
        Dim strSql, strErr As String
        On Error GoTo L0
        DeleteProc = False
        Dim invCode As String = NumericLiteral(dcmInvCode.SelectedValue)
        Dim rdNo As String = NumericLiteral(mseRDNo.Text)
        strSql = "I_spDeleteRecDlv '" & Replace(mseFinancYear.Text, "'", "''") & "' , " & CStr(varRdType) & " , " & invCode & " , " & rdNo
        ' OrElse short-circuits, so the procedure is never run when either code is not numeric.
        ' That case and a failed execution both push an error and report it through QueryErrors.
        If invCode Is Nothing OrElse rdNo Is Nothing OrElse ExecuteX(strSql, False, 200, False, True, ErrLevel + 1, Owntrans) < 0 Then
            strErr = " DeleteProc:Error in delete Operation!"
            PushErr(strErr, ErrLevel)
            QueryErrors(False)
            Exit Function
        End If
        Return True
' Runtime errors land here. The message is shown and the function returns the False set at its
' start.
L0:
        strErr = Err.Description
        Msg(strErr, MsgBoxStyle.OkOnly)
        Err.Description = strErr
    End Function

    Private Sub vsfGoodList_CellButtonClick(ByVal sender As System.Object, ByVal EventArgs As C1.Win.C1FlexGrid.RowColEventArgs) Handles vsfGoodList.CellButtonClick
        If EventArgs.Col = 5 Then
        End If
    End Sub
    Private Sub vsfGoodList_ChangeEdit(ByVal sender As Object, ByVal e As System.EventArgs) Handles vsfGoodList.ChangeEdit
        ' Marks the form as having unsaved grid edits.
        ChangeFlag = True
    End Sub

    Private Sub vsfGoodList_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles vsfGoodList.Enter
        ' Moves focus off the header row onto the first data row when one exists.
        If vsfGoodList.Row = 0 And vsfGoodList.Rows > 1 Then
            vsfGoodList.Row = 1
        End If
        ' Entering on column 5 starts editing at once and resets goodChange.
        If vsfGoodList.Col = 5 Then
            vsfGoodList.EditCell()
            goodChange = False
        End If
        If vsfGoodList.Row < 1 Then Exit Sub
        txtGoodName.Text = vsfGoodList.TextMatrix(vsfGoodList.Row, 6)
    End Sub

    Private Sub vsfGoodList_KeyDown(ByVal sender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles vsfGoodList.KeyDown
        Dim tmpRow As Short
        ' A row may be deleted only when the grid is keyboard-editable, more than two rows exist,
        ' the row is not the last one, and the column is 5 or 2. The user must then confirm in the
        ' Yes/No prompt.
        If eventArgs.KeyCode = System.Windows.Forms.Keys.Delete And (vsfGoodList.Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDKbdMouse Or vsfGoodList.Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDKbd) And vsfGoodList.Rows > 2 And vsfGoodList.Row <> vsfGoodList.Rows - 1 And (vsfGoodList.Col = 5 Or vsfGoodList.Col = 2) Then
            If MsgBox("اين سطر حذف شود؟", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                vsfGoodList.Focus()
                Exit Sub
            End If
            ' Looks for another row with the same column-5 value, searching again after the
            ' current row if the first hit is the row itself. A duplicate found below has its back
            ' color reset to white before this row is removed and the rows are renumbered.
            tmpRow = vsfGoodList.FindRow(vsfGoodList.TextMatrix(vsfGoodList.Row, 5), vsfGoodList.FixedRows, 5)
            If tmpRow = vsfGoodList.Row Then tmpRow = vsfGoodList.FindRow(vsfGoodList.TextMatrix(vsfGoodList.Row, 5), vsfGoodList.Row + 1, 5)
            If tmpRow > vsfGoodList.Row Then vsfGoodList.Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpBackColor, tmpRow, 1, tmpRow, vsfGoodList.Cols - 1) = Color.White
            vsfGoodList.RemoveItem(vsfGoodList.Row)
            insertRowNumberOLE(vsfGoodList)
            vsfGoodList.Focus()
            Exit Sub
        End If

        ' F6 on column 7 in add or modify mode opens batch allocation. When column 3 is visible,
        ' columns 1 to 4 must all be positive, and column 5 must be filled.
        If eventArgs.KeyCode = System.Windows.Forms.Keys.F6 And vsfGoodList.Col = 7 And (C_State = enmScreenState.stateAdd Or C_State = enmScreenState.stateModify) Then
            If Not vsfGoodList.ColHidden(3) And (vsfGoodList.ValueMatrix(vsfGoodList.Row, 1) <= 0 Or vsfGoodList.ValueMatrix(vsfGoodList.Row, 2) <= 0 Or vsfGoodList.ValueMatrix(vsfGoodList.Row, 3) <= 0 Or vsfGoodList.ValueMatrix(vsfGoodList.Row, 4) <= 0) Then
                Msg("ابتدا اطلاعات مبنا را كامل كنيد ", MsgBoxStyle.OkOnly)
                vsfGoodList.Focus() : Exit Sub
            End If
            If vsfGoodList.TextMatrix(vsfGoodList.Row, 5) = "" Then
                Msg("ابتدا كالا را وارد كنيد ", MsgBoxStyle.OkOnly)
                vsfGoodList.Focus() : Exit Sub
            End If

            Dim batchAllocate As New frmBatchAllocate()
            batchAllocate.pf = Me
            batchAllocate.outcall(0)
            vsfGoodList.FinishEditing(True)
        End If

        ' F6 on column 21 opens the license allocation dialog. It also requires column 7, and on a
        ' failed check it starts editing the missing cell.
        If eventArgs.KeyCode = System.Windows.Forms.Keys.F6 And vsfGoodList.Col = 21 And (C_State = enmScreenState.stateAdd Or C_State = enmScreenState.stateModify) Then
            If Not vsfGoodList.ColHidden(3) And (vsfGoodList.ValueMatrix(vsfGoodList.Row, 1) <= 0 Or vsfGoodList.ValueMatrix(vsfGoodList.Row, 2) <= 0 Or vsfGoodList.ValueMatrix(vsfGoodList.Row, 3) <= 0 Or vsfGoodList.ValueMatrix(vsfGoodList.Row, 4) <= 0) Then
                Msg("ابتدا اطلاعات مبنا را كامل كنيد ", MsgBoxStyle.OkOnly)
                vsfGoodList.StartEditing(vsfGoodList.Row, 3) : Exit Sub
            End If
            If vsfGoodList.TextMatrix(vsfGoodList.Row, 5) = "" Then
                Msg("ابتدا كالا را وارد كنيد ", MsgBoxStyle.OkOnly)
                vsfGoodList.StartEditing(vsfGoodList.Row, 5) : Exit Sub
            End If
            If vsfGoodList.TextMatrix(vsfGoodList.Row, 7) = "" Then
                Msg("ابتدا سری کالا را وارد كنيد ", MsgBoxStyle.OkOnly)
                vsfGoodList.StartEditing(vsfGoodList.Row, 7) : Exit Sub
            End If

            Dim lcnAllocate As New frmLcnAllocate()
            lcnAllocate.pf = Me
            lcnAllocate.outcall(varRdType, mseFinancYear.Text)
            vsfGoodList.FinishEditing(True)

        End If

        If eventArgs.KeyCode = System.Windows.Forms.Keys.F2 Then
            If C_State = enmScreenState.stateAdd Or C_State = enmScreenState.stateModify Then
                ' F2 on column 5 runs a goods search into txttmpGood, then copies the result into
                ' the cell and fvpDesc into txtGoodName.
                If vsfGoodList.Col = 5 Then
                    txttmpGood.Text = ""
                    DscSrch(enmSearchCode.srchInGood, txttmpGood, Nothing, varCallType, "", Nothing, 0, 0, DevTools.DataLoadType.Common)
                    vsfGoodList.TextMatrix(vsfGoodList.Row, vsfGoodList.Col) = txttmpGood.Text
                    txtGoodName.Text = fvpDesc
                End If
            End If
        End If
        ' Enter passes the current cell to nextCol to move on.
        If eventArgs.KeyCode = System.Windows.Forms.Keys.Enter Then
            Dim r = vsfGoodList.Row
            Dim c = vsfGoodList.Col
            nextCol(r, c)
        End If
    End Sub
End Class
