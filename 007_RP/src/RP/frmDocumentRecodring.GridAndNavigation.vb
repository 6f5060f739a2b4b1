' Handles the fgList document-item grid and the previous/next document navigation of the form.
' Drag-and-drop copies the checked rows of another grid, DevTools.GridDragTrans, into fgList as
' clip text. The Enter, StartEdit, KeyPressEdit and KeyUpEdit handlers decide which cells may be
' edited, using the collock array and Detail2Flag, and open lookup helpers on F2. SSCommand1 and
' SSCommand2 query the nearest lower or higher document number in the current financial year, move
' TempDocNo to it, set the detail-account columns' visibility and then call TempDocNo_Valid.
' nextCol walks colOrder to pick the next editable cell, and closing the form clears the shared
' Dsc_Srch navigation state.
Imports Softgroup.Tools
Imports JMPUB
Imports C1.Win.C1FlexGrid
Imports C1.Win.C1FlexGrid.Classic
Imports Telerik.WinControls.UI

Namespace RP
Partial Friend Class frmDocumentRecodring
    Inherits DevExpress.XtraEditors.XtraForm


    ''' <summary>
    ''' Counts the checked rows of the source grid to know how many target rows to open, then pastes
    ''' the dropped string as Clip over a selection that starts at column 1 of the drop row.
    ''' </summary>
    Private Sub fgList_DragDrop(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles fgList.DragDrop

        Dim flxGrd As C1FlexGridClassic = CType(sender, C1FlexGridClassic)

        Dim pt As Point = flxGrd.PointToClient(New Point(e.X, e.Y))

        Dim ht As HitTestInfo = flxGrd.HitTest(pt.X, pt.Y)
        Dim NumDrag As Integer = 0

        ' A row counts toward NumDrag only when column 1 shows a value and that value is a Boolean
        ' True; a cell holding any other type is skipped, not converted.
        For i As Integer = 0 To DevTools.GridDragTrans.Rows.Count - 1
            If CType(DevTools.GridDragTrans.GetDataDisplay(i, 1), String) <> "" Then
                If DevTools.GridDragTrans.Item(i, 1).[GetType]() Is GetType(Boolean) Then
                    If CType(DevTools.GridDragTrans.Item(i, 1), Boolean) = True Then
                        NumDrag = NumDrag + 1
                    End If
                End If
            End If
        Next

        Dim index, index2 As Integer

        index = ht.Row
        index2 = flxGrd.RowSel + 1
        ' A drop off any row gives a negative hit-test Row and is treated as a drop after the last
        ' row; the value is then raised to at least 1 so the fixed row 0 is never pasted over.
        If index < 0 Then
            index = flxGrd.Rows
        End If

        If index < 1 Then
            index = 1
        End If

        ' A drop past the last row grows the grid instead of inserting rows. With 10 rows and 3
        ' rows dropped at row 10, Rows becomes 13 and rows 10 to 12
        ' receive the clip.
        If index > flxGrd.Rows - 1 Then
            flxGrd.Rows = index + NumDrag
            flxGrd.Select(index, 1, index + NumDrag - 1, flxGrd.Cols - 1, False)
            flxGrd.Clip = CType(e.Data.GetData(GetType(String)), String)
        Else
            ' Inside the grid, NumDrag blank rows are inserted at index and existing rows move
            ' down, so the clip fills only new rows. Dropping 2 rows on row 3 inserts rows 3 and 4
            ' and selects rows 3 to 4.
            For i As Integer = 1 To NumDrag
                flxGrd.AddItem("", index)
            Next
            flxGrd.Select(index, 1, index + NumDrag - 1, flxGrd.Cols - 1, False)
            flxGrd.Clip = CType(e.Data.GetData(GetType(String)), String)
        End If

        ' When column 1 of the last row holds text after the paste, one blank row is appended so a
        ' free row stays available for new entry.
        If Microsoft.VisualBasic.Trim(CStr(flxGrd.Item(flxGrd.Rows - 1, 1))) <> "" Then
            flxGrd.Rows += 1
        End If

        ' Row numbers are refreshed after the inserts so they follow the new row order.
        insertRowNumberOLE(flxGrd)
        insertRowNumberOLE(fgList)
    End Sub

    ''' <summary>
    ''' Copy is offered only when a source grid is registered in DevTools.GridDragTrans, that grid
    ''' is not the sender, and the data carries a string; otherwise Effect is left unchanged, so a
    ''' grid cannot drop onto itself.
    ''' </summary>
    Private Sub fgList_DragOver(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles fgList.DragOver
        If DevTools.GridDragTrans IsNot Nothing Then
            If Not DevTools.GridDragTrans.Equals(sender) Then
                If e.Data.GetDataPresent(GetType(String)) Then
                    e.Effect = DragDropEffects.Copy
                End If
            End If

        End If
    End Sub

    Private Sub fgList_Enter(sender As Object, e As System.EventArgs) Handles fgList.Enter

        ' Detail2Flag set means the second detail level is closed, so columns 3 to 5 are locked;
        ' otherwise they are unlocked on every entry to the grid.
        If Detail2Flag = False Then
            collock(4) = False
            collock(3) = False
            collock(5) = False
            Return
        End If
        collock(4) = True
        collock(3) = True
        collock(5) = True

    End Sub

    ''' <summary>
    ''' Keys typed into any editor except column 6 go through PrgKeyPress with mode 2; keys in
    ''' column 6 reach the editor unfiltered.
    ''' </summary>
    Private Sub fgList_KeyPressEdit(sender As Object, EventArgs As C1.Win.C1FlexGrid.KeyPressEditEventArgs) Handles fgList.KeyPressEdit
        If EventArgs.Col <> 6 Then PrgKeyPress(AscW(EventArgs.KeyChar), 2)
    End Sub

    ''' <summary>
    ''' Acts only in add, edit or view state. F2 opens a lookup for the edited column and writes the
    ''' result into the cell, F5 swaps columns 7 and 8 of the row, and Enter in column 7 moves to
    ''' column 8.
    ''' </summary>
    Private Sub fgList_KeyUpEdit(sender As Object, eventArgs As C1.Win.C1FlexGrid.KeyEditEventArgs) Handles fgList.KeyUpEdit
        If Cstate = Pub1.enmFormState.mAddnew Or Cstate = Pub1.enmFormState.mEdit Or Cstate = Pub1.enmFormState.mView Then
            Dim strtemp As String
            If eventArgs.KeyCode = System.Windows.Forms.Keys.F2 Then

                txtTemp.Text = ""
                ' HelpFlag is raised for the whole lookup and lowered only after the chosen value
                ' has been written back and the cell restored.
                HelpFlag = True

                Select Case eventArgs.Col
                    Case 1
                        ' Both branches set the same drop-down form class, so the system code does
                        ' not change which form opens.
                        If Pub1.objConnect.SystemCode = Pub1.enmSystemCode.Mali Then
                            Astdropdown.DropDownFormClassName = "Sale.frmAccTreeview"
                        Else
                            Astdropdown.DropDownFormClassName = "Sale.frmAccTreeview"
                        End If

                        ' The form is cast after its class name is set so _Type can be set to 4
                        ' before the drop-down opens; the selected text is then read back from
                        ' Astdropdown into txtTemp.
                        Dim frm As frmAccTreeview = CType(Astdropdown.DropDownForm, frmAccTreeview)
                        frm._Type = 4
                        fgList.ColumnCollection(1).Editor = Astdropdown
                        Astdropdown.OpenDropDown()
                        txtTemp.Text = Astdropdown.Text


                    Case 4
                        ' Columns 4 and 5 open the same detail-account search, which fills txtTemp
                        ' and AccDesc.
                        Dsc_Srch.DscSrch(Pub1.enmSearchCode.mDetailAcc, txtTemp, AccDesc, 1, "", 0, 0, 0, DevTools.DataLoadType.Common)
                    Case 5
                        Dsc_Srch.DscSrch(Pub1.enmSearchCode.mDetailAcc, txtTemp, AccDesc, 1, "", 0, 0, 0, DevTools.DataLoadType.Common)
                    Case 6
                        ArticleHelp(txtTemp)
                End Select
                ' txtTemp is cleared before the Select Case, so a column with no helper, or a
                ' lookup that returns nothing, writes an empty value into the cell.
                fgList.set_TextMatrix(eventArgs.Row, eventArgs.Col, Trim(txtTemp.Text))
                fgList.FinishEditing(True)
                fgList.Row = eventArgs.Row
                fgList.Col = eventArgs.Col
                HelpFlag = False
                ' AfterEdit is raised by hand only when a value came back, so the cell's
                ' after-edit handling runs as if the user had typed it.
                If Trim(txtTemp.Text) <> "" Then
                    fgList_AfterEdit(fgList, New C1.Win.C1FlexGrid.RowColEventArgs(eventArgs.Row, eventArgs.Col))
                End If

            End If

            If eventArgs.KeyCode = System.Windows.Forms.Keys.F5 Then
                ' The swap goes through strtemp; a row with 500 in column 7 and nothing in column
                ' 8 ends with nothing in 7 and 500 in 8.
                strtemp = fgList.get_TextMatrix(eventArgs.Row, 7)
                fgList.set_TextMatrix(eventArgs.Row, 7, fgList.get_TextMatrix(eventArgs.Row, 8))
                fgList.set_TextMatrix(eventArgs.Row, 8, strtemp)

            End If

            If eventArgs.KeyCode = System.Windows.Forms.Keys.Enter Then

                If fgList.Col = 7 Then
                    fgList.Col = 8
                End If
            End If

        End If
    End Sub

    ''' <summary>
    ''' Cancels the edit for column 14 always, for column 13 when column 14 of the row holds the
    ''' fixed literal, for locked columns, and in a fill-in order: column 3 needs column 1, column 4
    ''' needs columns 1 and 3, column 5 needs column 4. The lock and order checks read fgList.Col
    ''' and fgList.Row, the current cell, while the first checks read the event's row and column.
    ''' </summary>
    Private Sub fgList_StartEdit(sender As Object, EventArgs As C1.Win.C1FlexGrid.RowColEventArgs) Handles fgList.StartEdit

        If Trim(fgList.get_TextMatrix(EventArgs.Row, 14)) = "ريال" And EventArgs.Col = 13 Then
            EventArgs.Cancel = True
        End If

        If EventArgs.Col = 14 Then
            EventArgs.Cancel = True
        End If


        If collock(fgList.Col) = True Then
            EventArgs.Cancel = True
        End If

        If EventArgs.Col = 4 And Trim(fgList.get_TextMatrix(EventArgs.Row, 1)) = "" Then
            EventArgs.Cancel = True
        End If

        If fgList.Col = 5 And fgList.get_TextMatrix(fgList.Row, 4) = "" Then
            EventArgs.Cancel = True
        End If

        If fgList.Col = 4 And fgList.get_TextMatrix(fgList.Row, 3) = "" Then
            EventArgs.Cancel = True
        End If

        If fgList.Col = 3 And fgList.get_TextMatrix(fgList.Row, 1) = "" Then
            EventArgs.Cancel = True
        End If

    End Sub

    ''' <summary>
    ''' Moves to the previous document: fetches the nearest lower number in the financial year and
    ''' loads it.
    ''' </summary>
    Private Sub SSCommand1_Click(eventSender As System.Object, eventArgs As System.EventArgs) Handles SSCommand1.Click
        Dim StrCrit As String = ""


        Me.Cursor = Cursors.WaitCursor

        Dim dtrF As frmPreDocsManager = CType(Application.OpenForms("frmPreDocsManager"), frmPreDocsManager)

        If dtrF IsNot Nothing Then
            dtrF.Close()
        End If

        ' The criterion is AlDocNo when the toggle is on and AlDocNo is filled, otherwise
        ' TempDocNo; the marker literal in TempDocNo is replaced by 999999. Val then yields a
        ' plain number string, so " 0045" becomes "45" and non-numeric text becomes "0".
        StrCrit = IIf(Trim(TempDocNo.Text) = "جديد", "999999", IIf(TglDocType.IsOn = True AndAlso AlDocNo.Text.Trim <> "", AlDocNo.Text, TempDocNo.Text))
        StrCrit = CStr(Val(StrCrit))
        Dim strQueryFilter As String
        Dim strqueryOrderBy As String

        ' With an active filter and a Tag, the search runs inside the saved strMoveFilterRet
        ' query; otherwise it joins A_accDocuments to A_AccDocItems, so only documents with at
        ' least one item line qualify. Non-developer connections add the GetUserAccess condition,
        ' and TOP 1 with descending order returns the single nearest lower number.
        If activefilter = True And Me.Tag IsNot Nothing Then
            strQueryFilter = " select TOP 1 tempDocNo from (" & Dsc_Srch.strMoveFilterRet & ") x where FinancYear = '" & FinancYear.Text.Replace("'", "''") & "' And " & IIf(TglDocType.IsOn = True, "AlDocNo", "TempDocNo") & " < " & StrCrit

            strQueryFilter = strQueryFilter & IIf(Pub1.objConnect.DeveloperFlag, "", " And " & GetUserAccess()) & IIf(TglDocType.IsOn = True, " And Isnull(AlDocNo, 0) > 0 ", "")


            strqueryOrderBy = strQueryFilter & " Order By  FinancYear " + IIf(TglDocType.IsOn = True, ", Isnull(AlDocNo, 0) Desc", "") + ", TempDocNo Desc"
        Else
            strQueryFilter = " select TOP 1 A.tempDocNo from A_accDocuments A INNER JOIN dbo.A_AccDocItems AI ON A.FinancYear = AI.FinancYear AND A.TempDocNo = AI.TempDocNo where A.FinancYear = '" & FinancYear.Text.Replace("'", "''") & "' And " & IIf(TglDocType.IsOn = True, "A.AlDocNo", "A.TempDocNo") & " < " & StrCrit
            ' When the toggle is on, both branches keep only documents with a positive AlDocNo.
            strQueryFilter = strQueryFilter & IIf(Pub1.objConnect.DeveloperFlag, "", " And " & GetUserAccess()) & IIf(TglDocType.IsOn = True, " And " & IIf(TglDocType.IsOn = True, "AlDocNo", "TempDocNo") & " > 0", "")
            strqueryOrderBy = strQueryFilter & " Order By  A.FinancYear " + IIf(TglDocType.IsOn = True, ", Isnull(AlDocNo, 0) Desc", "") + ", A.TempDocNo Desc"
        End If
        adcdoc.DataSource = SelectX(strqueryOrderBy)


        ' For the marker literal the result holds at most one row, so MoveLast lands on it and the
        ' Find logic below is skipped.
        If TempDocNo.Text = "جديد" Then
            If adcdoc.Count = 0 Then
                MsgBox(".هيچ ركوردي موجود نيست", MsgBoxStyle.Information, "توجه")
                Me.Cursor = Cursors.Default
                Exit Sub
            Else
                adcdoc.MoveLast()

            End If

            GoTo pass
        End If


        If adcdoc.Count = 0 Then
            MsgBox(".اولین رکورد", MsgBoxStyle.Information, "توجه")
            Me.Cursor = Cursors.Default
            Exit Sub
        Else

            ' If the current number sits past the first row of the result the cursor steps back
            ' from it; if it equals the current row the first-record message ends the call;
            ' otherwise MovePrevious runs from the current position.
            Dim i As Integer = adcdoc.Find("tempDocNo", CInt(TempDocNo.Text))

            If i > 0 Then
                adcdoc.Position = i
                adcdoc.MovePrevious()

            Else

                If Val(TempDocNo.Text) = adcdoc.Current("tempDocNo") Then
                    MsgBox(".اولین رکورد", MsgBoxStyle.Information, "توجه")
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If

                adcdoc.MovePrevious()

            End If

        End If

pass:
        ' Str adds a leading space for positive numbers, which Trim removes before the number is
        ' shown.
        TempDocNo.Text = Trim(Str(adcdoc.Current("TempDocNo")))

        If Trim(TempDocNo.Text) <> "جديد" And Trim(TempDocNo.Text) <> "" Then

            ' Columns 4 and 5 are both shown when any item line has DetailAccCode3 above 0, only
            ' column 4 when any has DetailAccCode above 0, and neither otherwise.
            RSDetailAccCode3 = New DataView(UseX("A_AccDocItems Where FinancYear = '" & FinancYear.Text.Replace("'", "''") & "' And  TempDocNo = " & TempDocNo.Text & " And DetailAccCode3 > 0"))
            If RSDetailAccCode3.Count <> 0 Then
                fgList.ColumnCollection(4).Visible = True
                fgList.ColumnCollection(5).Visible = True

            Else
                RSDetailAccCode = New DataView(UseX("A_AccDocItems Where FinancYear = '" & FinancYear.Text.Replace("'", "''") & "' And  TempDocNo = " & TempDocNo.Text & " And DetailAccCode > 0"))
                If RSDetailAccCode.Count <> 0 Then
                    fgList.ColumnCollection(4).Visible = True
                    fgList.ColumnCollection(5).Visible = False
                Else
                    fgList.ColumnCollection(4).Visible = False
                    fgList.ColumnCollection(5).Visible = False

                End If
            End If

        End If

        ' Both views are disposed once visibility is set; TempDocNo_Valid then loads the document
        ' for the new number.
        If Not RSDetailAccCode3 Is Nothing Then
            RSDetailAccCode3.Dispose()
        End If
        If Not RSDetailAccCode Is Nothing Then
            RSDetailAccCode.Dispose()
        End If

        TempDocNo_Valid()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Mirror of SSCommand1 for the next document: it compares with greater-than, orders ascending
    ''' and, for the marker literal, takes MoveFirst.
    ''' </summary>
    Private Sub SSCommand2_Click(eventSender As System.Object, eventArgs As System.EventArgs) Handles SSCommand2.Click
        Dim StrCrit As String = ""
        Me.Cursor = Cursors.WaitCursor


        Dim dtrF As frmPreDocsManager = CType(Application.OpenForms("frmPreDocsManager"), frmPreDocsManager)

        If dtrF IsNot Nothing Then
            dtrF.Close()
        End If

        StrCrit = IIf(Trim(TempDocNo.Text) = "جديد", "999999", IIf(TglDocType.IsOn = True AndAlso AlDocNo.Text.Trim <> "", AlDocNo.Text, TempDocNo.Text))
        StrCrit = CStr(Val(StrCrit))
        Dim strQueryFilter As String
        Dim strqueryOrderBy As String

        If activefilter = True And Me.Tag IsNot Nothing Then
            strQueryFilter = " select TOP 1 tempDocNo from (" & Dsc_Srch.strMoveFilterRet & ") x where FinancYear = '" & FinancYear.Text.Replace("'", "''") & "' And " & IIf(TglDocType.IsOn = True, "AlDocNo", "TempDocNo") & " > " & StrCrit

            strQueryFilter = strQueryFilter & IIf(Pub1.objConnect.DeveloperFlag, "", " And " & GetUserAccess()) & IIf(TglDocType.IsOn = True, " And Isnull(AlDocNo, 0) > 0 ", "")

            strqueryOrderBy = strQueryFilter & " Order By  FinancYear " + IIf(TglDocType.IsOn = True, " , Isnull(AlDocNo, 0) Asc", "") + ", TempDocNo Asc"
        Else

            strQueryFilter = " select TOP 1 A.tempDocNo from A_accDocuments A INNER JOIN dbo.A_AccDocItems AI ON A.FinancYear = AI.FinancYear AND A.TempDocNo = AI.TempDocNo where A.FinancYear = '" & FinancYear.Text.Replace("'", "''") & "' And " & IIf(TglDocType.IsOn = True, "A.AlDocNo", "A.TempDocNo") & " > " & StrCrit
            strQueryFilter = strQueryFilter & IIf(Pub1.objConnect.DeveloperFlag, "", " And " & GetUserAccess()) & IIf(TglDocType.IsOn = True, " And Isnull(AlDocNo, 0) > 0 ", "")

            strqueryOrderBy = strQueryFilter & " Order By  A.FinancYear " + IIf(TglDocType.IsOn = True, ", Isnull(AlDocNo, 0) Asc", "") + ", A.TempDocNo Asc"
        End If
        adcdoc.DataSource = SelectX(strqueryOrderBy)


        If TempDocNo.Text = "جديد" Then

            If adcdoc.Count = 0 Then
                MsgBox(".هيچ ركوردي موجود نيست", MsgBoxStyle.Information, "توجه")
                Me.Cursor = Cursors.Default
                Exit Sub
            Else
                adcdoc.MoveFirst()

            End If

            GoTo pass
        End If

        If adcdoc.Count = 0 Then

            MsgBox(".آخرین رکورد", MsgBoxStyle.Information, "توجه")
            Me.Cursor = Cursors.Default
            Exit Sub
        Else

            ' Finding the current number at the last index ends with the last-record message; when
            ' found elsewhere the position is set to it, and MoveNext then steps forward one row.
            Dim i As Integer = adcdoc.Find("tempDocNo", TempDocNo.Text)
            If i = adcdoc.Count - 1 Then
                MsgBox(".آخرین رکورد", MsgBoxStyle.Information, "توجه")
                Me.Cursor = Cursors.Default
                Exit Sub
            End If

            If i > -1 Then
                adcdoc.Position = i
            End If
            adcdoc.MoveNext()

        End If

pass:
        TempDocNo.Text = Trim(Str(adcdoc.Current("TempDocNo")))

        If Trim(TempDocNo.Text) <> "جديد" And Trim(TempDocNo.Text) <> "" Then

            RSDetailAccCode3 = New DataView(UseX("A_AccDocItems Where FinancYear = '" & FinancYear.Text.Replace("'", "''") & "' And  TempDocNo = " & TempDocNo.Text & " And DetailAccCode3 > 0"))
            If RSDetailAccCode3.Count <> 0 Then
                fgList.ColumnCollection(4).Visible = True
                fgList.ColumnCollection(5).Visible = True

            Else
                RSDetailAccCode = New DataView(UseX("A_AccDocItems Where FinancYear = '" & FinancYear.Text.Replace("'", "''") & "' And  TempDocNo = " & TempDocNo.Text & " And DetailAccCode > 0"))
                If RSDetailAccCode.Count <> 0 Then
                    fgList.ColumnCollection(4).Visible = True
                    fgList.ColumnCollection(5).Visible = False
                Else
                    fgList.ColumnCollection(4).Visible = False
                    fgList.ColumnCollection(5).Visible = False

                End If
            End If

        End If
        If Not RSDetailAccCode3 Is Nothing Then
            RSDetailAccCode3.Dispose()
        End If
        If Not RSDetailAccCode Is Nothing Then
            RSDetailAccCode.Dispose()
        End If

        TempDocNo_Valid()
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Moves fgList to the next editable cell after tCol, following the tab order held in colOrder.
    ''' </summary>
    Private Sub nextCol(ByRef tRow As Integer, ByRef tCol As Integer)
        Dim i As Integer
        Dim curCol As Short
        Dim found As Boolean
        Dim pos As Integer
        ' Finds tCol's position among the first Cols-1 entries of colOrder; pos stays 0 when tCol
        ' is absent. The walk then steps forward circularly until a column is visible, flagged in
        ' ColFlags and not locked.
        For i = 0 To fgList.Cols - 2
            If colOrder(i) = tCol Then pos = i
        Next i
        pos = (pos + 1) Mod (fgList.Cols - 1)
        curCol = colOrder(pos)
        found = False
        While found = False
            If Not (fgList.get_ColHidden(CInt(curCol))) And ColFlags(CInt(curCol)) And Not (collock(CInt(curCol))) Then
                fgList.Col = CInt(curCol)
                found = True
            Else
                pos = (pos + 1) Mod (fgList.Cols - 1)
                curCol = colOrder(pos)
            End If

            ' Whenever the walk wraps to position 0 the row is set to tRow + 1 unless tRow is the
            ' last row. With 15 columns the order has 14 positions, so leaving position 13 gives
            ' (13 + 1) Mod 14 = 0 and moves down a row.
            If pos = 0 Then
                If tRow <> fgList.Rows - 1 Then
                    fgList.Row = tRow + 1
                End If

            End If
        End While

        ' Landing on column 14 sends the cursor to column 1 of the following row.
        If fgList.Col = 14 Then
            fgList.Col = 1
            fgList.Row = fgList.Row + 1
        End If

    End Sub

    ''' <summary>
    ''' Resets the shared Dsc_Srch filter fields so the next opening starts without the navigation
    ''' filter, then focuses the owner form, looked up in OpenForms by its name.
    ''' </summary>
    Private Sub frmDocumentRecodring_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Dsc_Srch.strMoveFilterRet = ""
        Dsc_Srch.FirstLastRet = False
        Dsc_Srch.condRet = ""

        If Me.Owner IsNot Nothing Then
            Application.OpenForms(Me.Owner.Name).Focus()
        End If

    End Sub
End Class
End Namespace
