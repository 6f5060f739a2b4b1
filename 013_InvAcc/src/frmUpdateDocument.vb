' Lets the user review and correct the account code and article description on accounting document
' rows loaded into a grid. The filter button opens a report generator that produces a SQL filter.
' The load button fills the grid from that filter, merging repeated values and marking rows
' flagged as not editable. Edits, Ctrl+C/Ctrl+V and Escape change cells only on rows that pass
' IsUpdatable. ChangeIdRow marks changed cells yellow by comparing them with hidden copies of the
' loaded values. PostData then writes every yellow row back by its IdRow and reloads the grid.
Option Strict Off
Option Explicit On
Imports C1.Win.C1FlexGrid.Classic
Imports JMPUB

Friend Class frmUpdateDocument
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Picks which lookup table FindDesc queries: the main account table, the detail account table
    ''' or the inventory table.
    ''' </summary>
    Private Enum AstORDetail
        Ast_ = 0
        Detail_ = 1
        Inv_ = 2
    End Enum
    'Const Variable
    Const ClTempDocNo As Short = 0
    ''' <summary>
    ''' Grid column positions, matching the column order of the loaded query. Columns 9 to 13 are
    ''' hidden on load and hold the row type, the row key, the not-editable flag and the originally
    ''' loaded values.
    ''' </summary>
    Const clAstAccCode As Short = 1
    Const clDetailAccCode As Short = 2
    Const clArticleDesc As Short = 3
    Const clDebtPrice As Short = 4
    Const clCredPrice As Short = 5
    Const clInvCode As Short = 6
    Const clRdTypeDesc As Short = 7
    Const clRDNo As Short = 8
    Const clRDType As Short = 9
    Const clIdRow As Short = 10
    Const clAlDocNo As Short = 11
    Const clOldAstAccCode As Short = 12
    Const clOldArticleDesc As Short = 13
    'Variable
    Dim strFilter_ As String
    ''' <summary>
    ''' True while the Ctrl key is held down; set in KeyDown and cleared in KeyUp so that C and V
    ''' are read as copy and paste.
    ''' </summary>
    Dim ControlPress_ As Boolean
    ''' <summary>
    ''' Private copy buffer filled by Ctrl+C and used by Ctrl+V; the system clipboard is not
    ''' touched.
    ''' </summary>
    Dim tmpArticle As String
    Dim OldData As String

    Private Sub cmdAction_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAction.Click
        ' Buttons form a control array: 0 picks the filter, 1 loads, 2 saves the marked rows, 3
        ' closes the form.
        Select Case cmdAction.GetIndex(eventSender)
            Case 0
                LoadFilter()
            Case 1
                Call LoadData(Trim(strFilter_))

            Case 2
                Call PostData()
            Case 3
                Me.Close()
        End Select

    End Sub



    ''' <summary>
    ''' Seeds the search holder with the current filter so the generator opens with it. The Disposed
    ''' handler copies the edited filter back into strFilter_ once the generator form is gone.
    ''' </summary>
    Sub LoadFilter()
        Dsc_Srch.fvpDesc = strFilter_
        Dim Ffrmfilter As New frmReportGenerator
        AddHandler Ffrmfilter.Disposed, Sub() strFilter_ = Dsc_Srch.fvpDesc
        Ffrmfilter.outcall(306, True, " انتخاب محدوده اسناد حسابداري انبار ", Nothing, "", True, "", False)

    End Sub
    ''' <summary>
    ''' Callers pass Trim(strFilter_), an expression, so the default query assigned below replaces
    ''' only the local copy and the form's filter field stays empty.
    ''' </summary>
    Sub LoadData(ByRef strFilter_ As String)
        On Error GoTo Err2_Handler
        Me.Cursor = Cursors.WaitCursor
        Dim RetVal, iRow As Integer
        Dim intRetCode As Short
        intRetCode = 1

        If Trim(strFilter_) = "" Then
            strFilter_ = "Select * from Ina_vuDocItemsBasedRD"


        End If

        Dim flxList As C1FlexGridClassic
        flxList = Me.flxDocumentList

        With flxList
            ' Clearing to the header row and turning off redraw keeps the refill from repainting
            ' row by row.
            .Rows = 1
            .Redraw = RedrawSettings.flexRDNone
            ' The filter is wrapped as a derived table, for example "( Select * from X ) T", and
            ' the grid is filled from it. A zero result means the fill failed and control jumps to
            ' the common error exit.
            RetVal = Tools.ReportFGOLE("( " & Trim(strFilter_) & " ) T", flxDocumentList, "", False, True, False, -1, intRetCode + 1, Nothing, "")

            If RetVal = False Then GoTo ProcErr

            ' Only the listed columns merge, so equal document numbers, detail codes, inventory
            ' codes and types show as single blocks.
            .MergeCells = MergeSettings.flexMergeRestrictColumns
            .set_MergeCol(ClTempDocNo, True)
            .set_MergeCol(clDetailAccCode, True)
            .set_MergeCol(clInvCode, True)
            .set_MergeCol(clRdTypeDesc, True)
            .set_MergeCol(clRDNo, True)

            For iRow = 1 To .Rows - 1

                ' A "-1" in the hidden flag column marks a row IsUpdatable refuses. Colouring that
                ' cell yellow here is separate from the yellow change marks on the account and
                ' article cells.
                If Trim(.get_TextMatrix(iRow, clAlDocNo)) = "-1" Then

                    .set_Cell(CellPropertySettings.flexcpBackColor, iRow, clAlDocNo, iRow, clAlDocNo, System.Drawing.ColorTranslator.ToOle(Color.Yellow))

                End If
            Next
            .Redraw = RedrawSettings.flexRDDirect

        End With
        flxList = Nothing
        Me.Cursor = Cursors.Default
        Exit Sub
' ADO errors are checked first, then VB errors, and anything else is pushed as an unknown error.
' Execution then falls through to ProcErr, so the shared exit also runs after a failed fill.
Err2_Handler:
        If SQLLib.CheckAdoErr(Err, intRetCode, False) = False Then
            If SQLLib.CheckVBErr(intRetCode) = False Then
                Call SQLLib.PushErr("CmdSave: Unknown Error! ", intRetCode)
            End If
        End If
ProcErr:

        Call DevTools.QueryErrors(False)

        ' Redraw is turned back on here as well, since an error may leave the grid with painting
        ' switched off.
        Me.flxDocumentList.Redraw = RedrawSettings.flexRDDirect
        Me.Cursor = Cursors.Default

    End Sub
    Sub PostData()
        On Error GoTo Err2_Handler
        Me.Cursor = Cursors.WaitCursor
        Dim intRetCode As Short
        intRetCode = 1
        Dim iRow As Integer
        Dim strSQL As String

        Dim flxList As C1FlexGridClassic
        flxList = Me.flxDocumentList

        With flxList
            For iRow = 1 To .Rows - 1
                ' A row is saved when either editable cell carries the yellow mark set by
                ' ChangeIdRow. Both columns are written together, so an unchanged value is
                ' rewritten with its current text.
                If CType(.get_Cell(CellPropertySettings.flexcpBackColor, iRow, clAstAccCode, iRow, clAstAccCode), Color) = Color.Yellow Or CType(.get_Cell(CellPropertySettings.flexcpBackColor, iRow, clArticleDesc, iRow, clArticleDesc), Color) = Color.Yellow Then

                    strSQL = " Update A_AccDocItems " & _
                   "  Set AstAccCode = " & SqlText(Trim(.get_TextMatrix(iRow, clAstAccCode)))

                    strSQL = strSQL & " , ArticleDesc =" & SqlText(Trim(.get_TextMatrix(iRow, clArticleDesc))) & " "
                    ' IdRow comes from the hidden key column; each value is quoted through
                    ' SqlText.
                    strSQL = strSQL & " Where IdRow =" & SqlText(Trim(.get_TextMatrix(iRow, clIdRow)))

                    ' A negative result stops the loop at once. Rows already updated stay written,
                    ' later rows are not, and the grid is not reloaded.
                    If SQLLib.ExecuteX(strSQL, False, 200, False, True, intRetCode + 1, Nothing) < 0 Then GoTo ProcErr
                End If
            Next


        End With
        flxList = Nothing
        ' Reloading brings the grid back in line with the database and clears the yellow marks.
        Call LoadData(Trim(strFilter_))
        Me.Cursor = Cursors.Default
        Exit Sub
Err2_Handler:
        If SQLLib.CheckAdoErr(Err, intRetCode, False) = False Then
            If SQLLib.CheckVBErr(intRetCode) = False Then
                Call SQLLib.PushErr("CmdSave: Unknown Error! ", intRetCode)
            End If
        End If
ProcErr:

        Call DevTools.QueryErrors(False)

        Me.Cursor = Cursors.Default


    End Sub


    Private Sub flxDocumentList_AfterEdit(ByVal sender As Object, ByVal eventArgs As C1.Win.C1FlexGrid.RowColEventArgs) Handles flxDocumentList.AfterEdit

        Dim CurrentRow As Integer

        With flxDocumentList


            ' Copies the value just entered in the edited row to every other row of the selection,
            ' skipping rows IsUpdatable refuses, then recolours the edited row. For example,
            ' editing row 5 with the selection ending at row 8 fills rows 6 to 8; with Row 8 and
            ' RowSel 5 it fills rows 5 to 7.
            Select Case eventArgs.Col


                Case clArticleDesc

                    ' With a single-row selection the loop is empty and only the edited row is
                    ' recoloured.
                    If .Row <= .RowSel Then
                        For CurrentRow = .Row + 1 To .RowSel
                            If IsUpdatable(CurrentRow, eventArgs.Col) = True Then

                                .set_TextMatrix(CurrentRow, clArticleDesc, Trim(.get_TextMatrix(.Row, clArticleDesc)))
                                ChangeIdRow(CurrentRow, eventArgs.Col)

                            End If
                        Next
                        ChangeIdRow(.Row, eventArgs.Col)
                    End If

                    If .Row > .RowSel Then
                        For CurrentRow = .RowSel To .Row - 1

                            If IsUpdatable(CurrentRow, eventArgs.Col) = True Then
                                .set_TextMatrix(CurrentRow, clArticleDesc, Trim(.get_TextMatrix(.Row, clArticleDesc)))
                                ChangeIdRow(CurrentRow, eventArgs.Col)

                            End If
                        Next
                        ChangeIdRow(.Row, eventArgs.Col)
                    End If
                Case clAstAccCode

                    If .Row <= .RowSel Then
                        For CurrentRow = .Row + 1 To .RowSel

                            If IsUpdatable(CurrentRow, eventArgs.Col) = True Then

                                ' The code is checked again for every row it is copied to. If it
                                ' is refused, a message is shown and the handler returns, so no
                                ' further rows are filled and the edited row is not recoloured.
                                If Not IsAstCodeAllowed(.get_TextMatrix(.Row, clAstAccCode)) Then Exit Sub

                                .set_TextMatrix(CurrentRow, clAstAccCode, Trim(.get_TextMatrix(.Row, clAstAccCode)))
                                ChangeIdRow(CurrentRow, eventArgs.Col)

                            End If
                        Next
                        ChangeIdRow(.Row, eventArgs.Col)
                    End If
                    If .Row > .RowSel Then
                        For CurrentRow = .RowSel To .Row - 1

                            If IsUpdatable(CurrentRow, eventArgs.Col) = True Then

                                If Not IsAstCodeAllowed(.get_TextMatrix(.Row, clAstAccCode)) Then Exit Sub

                                .set_TextMatrix(CurrentRow, clAstAccCode, Trim(.get_TextMatrix(.Row, clAstAccCode)))
                                ChangeIdRow(CurrentRow, eventArgs.Col)
                            End If

                        Next
                        ChangeIdRow(.Row, eventArgs.Col)
                    End If

            End Select


        End With

    End Sub



    Private Sub flxDocumentList_AfterRowColChange(ByVal sender As Object, ByVal eventArgs As C1.Win.C1FlexGrid.RangeEventArgs) Handles flxDocumentList.AfterRowColChange

        ' Row 0 is the header, so moving onto it shows no description.
        If eventArgs.NewRange.r1 < 1 Then
            Exit Sub
        End If
        With flxDocumentList

            ' The description box is cleared first, so columns without a lookup leave it empty.
            txtDesc.Text = ""
            Select Case eventArgs.NewRange.c1

                Case clDetailAccCode
                    txtDesc.Text = FindDesc(Trim(.get_TextMatrix(eventArgs.NewRange.r1, eventArgs.NewRange.c1)), AstORDetail.Detail_)
                Case clAstAccCode

                    txtDesc.Text = FindDesc(Trim(.get_TextMatrix(eventArgs.NewRange.r1, eventArgs.NewRange.c1)), AstORDetail.Ast_)
                Case clInvCode
                    txtDesc.Text = FindDesc(Trim(.get_TextMatrix(eventArgs.NewRange.r1, eventArgs.NewRange.c1)), AstORDetail.Inv_)
            End Select
        End With

        ' Keeps the selected-row counter in step with the new selection.
        SubAmountBuilder()


    End Sub

    Private Sub flxDocumentList_BeforeEdit(ByVal sender As Object, ByVal eventArgs As C1.Win.C1FlexGrid.RowColEventArgs) Handles flxDocumentList.BeforeEdit


        With flxDocumentList
            ' Only the account code and article description columns can be edited.
            If (eventArgs.Col <> clAstAccCode) And (eventArgs.Col <> clArticleDesc) Then eventArgs.Cancel = True
            ' The account code cell also has to pass IsUpdatable. The article description skips
            ' this check, so it can be edited even on a row flagged "-1", although copying it to
            ' other rows still checks each row.
            If (IsUpdatable(eventArgs.Row, eventArgs.Col) = False) And (eventArgs.Col <> clArticleDesc) Then eventArgs.Cancel = True
            OldData = Trim(.get_TextMatrix(eventArgs.Row, eventArgs.Col))
        End With
    End Sub

    Private Sub flxDocumentList_KeyDown(ByVal sender As Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles flxDocumentList.KeyDown

        With flxDocumentList

            If eventArgs.KeyCode = Keys.ControlKey Then ControlPress_ = True

            ' Copies the trimmed text of the current cell into tmpArticle; any column can be
            ' copied.
            If ControlPress_ = True And eventArgs.KeyCode = Keys.C Then tmpArticle = Trim(.get_TextMatrix(.Row, .Col))
            Dim CurrentRow As Integer


            ' Pasting into the account code column first validates the buffered code once. Unlike
            ' AfterEdit, the paste covers the whole selection including the current row, and each
            ' row still has to pass IsUpdatable.
            If ControlPress_ = True And eventArgs.KeyCode = Keys.V AndAlso (.Col <> clAstAccCode OrElse IsAstCodeAllowed(tmpArticle)) Then

                If .Row <= .RowSel Then
                    For CurrentRow = .Row To .RowSel
                        If IsUpdatable(CurrentRow, .Col) = True Then

                            .set_TextMatrix(CurrentRow, .Col, Trim(tmpArticle))
                            ChangeIdRow(CurrentRow, .Col)
                        End If
                    Next
                End If
                If .Row > .RowSel Then

                    For CurrentRow = .RowSel To .Row


                        If IsUpdatable(CurrentRow, .Col) = True Then

                            .set_TextMatrix(CurrentRow, .Col, Trim(tmpArticle))
                            ChangeIdRow(CurrentRow, .Col)
                        End If
                    Next
                End If


            End If

            ' Escape restores the loaded value from the hidden copy column; ChangeIdRow then turns
            ' the cell white again.
            If eventArgs.KeyCode = Keys.Escape And .Col = clAstAccCode Then
                .set_TextMatrix(.Row, .Col, Trim(.get_TextMatrix(.Row, clOldAstAccCode)))
                ChangeIdRow(.Row, clAstAccCode)
            ElseIf eventArgs.KeyCode = Keys.Escape And .Col = clArticleDesc Then
                .set_TextMatrix(.Row, .Col, Trim(.get_TextMatrix(.Row, clOldArticleDesc)))
                ChangeIdRow(.Row, clArticleDesc)
            End If

        End With
    End Sub

    Private Sub flxDocumentList_KeyDownEdit(ByVal sender As Object, ByVal eventArgs As C1.Win.C1FlexGrid.KeyEditEventArgs) Handles flxDocumentList.KeyDownEdit
        With flxDocumentList
            ' F2 opens the code search, which fills txtCode and txtDesc. A non-empty pick is
            ' written into the edited cell and that row is recoloured through the article
            ' description branch of ChangeIdRow.
            If eventArgs.KeyCode = Keys.F2 Then
                Dsc_Srch.DscSrch(Pub1.enmSearchCode.SearchCode, txtCode, txtDesc, 1, "", 0, 0, 0, DevTools.DataLoadType.Common)

                If Trim(txtCode.Text) <> "" Then
                    .set_TextMatrix(eventArgs.Row, eventArgs.Col, txtCode.Text)
                    ChangeIdRow(eventArgs.Row, clArticleDesc)
                End If
            End If


        End With

    End Sub
    Private Sub flxDocumentList_KeyPressEdit(ByVal sender As Object, ByVal eventArgs As C1.Win.C1FlexGrid.KeyPressEditEventArgs) Handles flxDocumentList.KeyPressEdit
        With flxDocumentList



            ' Keystrokes are passed to PrgKeyPress with a number mode for the account code and a
            ' text mode for the description.
            Select Case eventArgs.Col


                Case clAstAccCode
                    Tools.PrgKeyPress(AscW(eventArgs.KeyChar), mduRS.KeyMode.SingleNumberKey)
                Case clArticleDesc
                    Tools.PrgKeyPress(AscW(eventArgs.KeyChar), mduRS.KeyMode.SingleTextKey)
            End Select

        End With

    End Sub

    Private Sub flxDocumentList_KeyUp(ByVal sender As Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles flxDocumentList.KeyUp

        With flxDocumentList

            ' Refreshes the selected-row counter after keyboard selection changes in the editable
            ' columns.
            If .Col = clAstAccCode Or .Col = clArticleDesc Then
                SubAmountBuilder()
            End If

            If eventArgs.KeyCode = Keys.ControlKey Then ControlPress_ = False

        End With

    End Sub

    Private Sub flxDocumentList_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles flxDocumentList.MouseUp
        SubAmountBuilder()

    End Sub

    Private Sub frmUpdateDocument_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated

    End Sub

    Private Sub frmUpdateDocument_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Loads the current financial year into its box, hides the helper columns and leaves only
        ' the header row until data is loaded.
        Tools.CFP(Me)

        txtFinance.Text = Pub1.objYear.Financyear

        With flxDocumentList
            .set_ColHidden(clRDType, True)
            .set_ColHidden(clIdRow, True)
            .set_ColHidden(clAlDocNo, True)
            .set_ColHidden(clOldArticleDesc, True)
            .set_ColHidden(clOldAstAccCode, True)



            .Rows = 1
        End With
    End Sub


    ''' <summary>
    ''' Returns the trimmed name for a code from the table chosen by AstORDetail_. An empty code, or
    ''' a code with no match, gives an empty string; only the first matching row is used.
    ''' </summary>
    Private Function FindDesc(ByRef strInput_ As String, ByRef AstORDetail_ As AstORDetail) As String
        Dim strsql As String
        Dim RetTable As DataTable


        FindDesc = ""

        If Trim(strInput_) = "" Then
            Exit Function
        End If


        Select Case AstORDetail_
            Case AstORDetail.Ast_
                strsql = "Select AstAccDesc " & _
                             "from A_astAccIdent " & _
                             "Where AstAccCode = " & SqlText(Trim(strInput_))
                RetTable = SQLLib.SelectX(strsql, Nothing, "", True, 0, 200, False, False, 3600)

                If RetTable.Rows.Count > 0 Then
                    FindDesc = Trim(RetTable.Rows(0)("AstAccDesc"))
                End If
            Case AstORDetail.Detail_
                strsql = "Select DetailAccDesc " & _
                             "from A_DetailAccIdent " & _
                             "Where DetailAccCode = " & SqlText(Trim(strInput_))
                RetTable = SQLLib.SelectX(strsql, Nothing, "", True, 0, 200, False, False, 3600)

                If RetTable.Rows.Count > 0 Then
                    FindDesc = Trim(RetTable.Rows(0)("DetailAccDesc"))
                End If


            Case AstORDetail.Inv_
                strsql = "Select InvName " & _
                             "from Inventory " & _
                             "Where InvCode = " & SqlText(Trim(strInput_))


                RetTable = SQLLib.SelectX(strsql, Nothing, "", True, 0, 200, False, False, 3600)
                If RetTable.Rows.Count > 0 Then
                    FindDesc = Trim(RetTable.Rows(0)("InvName"))
                End If
        End Select
        RetTable.Dispose()

    End Function

    ''' <summary>
    ''' Quotes a value as a SQL string literal and doubles any apostrophe, so ab'c becomes 'ab''c'.
    ''' </summary>
    Private Function SqlText(ByVal Value_ As String) As String
        SqlText = "'" & Replace(Value_, "'", "''") & "'"
    End Function

    ''' <summary>
    ''' Returns True only when the code exists in A_AstAccIdent and its AutoDocFlag is false. An
    ''' unknown code or a set flag shows a message and the function returns False.
    ''' </summary>
    Private Function IsAstCodeAllowed(ByVal Code_ As String) As Boolean
        Dim LrecRes As DataTable
        LrecRes = SQLLib.SelectX("Select AutoDocFlag from A_AstAccIdent " & _
                                  "Where AstAccCode = " & SqlText(Trim(Code_)), Nothing, "", True, 0, 200, False, False, 3600)
        If LrecRes.Rows.Count > 0 Then
            Dim b As Boolean
            b = LrecRes.Rows(0)("AutoDocFlag")
            If b = True Then
                MsgBox(" معين مورد نظر جزو معين هايي است كه سند زني ندارد ---" & Trim(Code_))
            Else
                IsAstCodeAllowed = True
            End If
        Else
            MsgBox(" معين مورد نظر تعريف نشده است---" & Trim(Code_))
        End If
        LrecRes.Dispose()
    End Function


    ''' <summary>
    ''' Counts the rows between Row and RowSel inclusive, so Row 3 with RowSel 7 gives 5. A
    ''' single-row selection counts 0 and hides the counter.
    ''' </summary>
    Public Sub SubAmountBuilder()
        Dim i As Short
        Dim tmpcount As Double
        tmpcount = 0
        With flxDocumentList

            If .Row < .RowSel Then
                For i = .Row To .RowSel
                    tmpcount = tmpcount + 1
                Next
            ElseIf .Row > .RowSel Then

                For i = .RowSel To .Row
                    tmpcount = tmpcount + 1
                Next
            End If

        End With

        If tmpcount > 0 Then
            shpSelect.Visible = True
            SkinlblSelect.Text = tmpcount
        Else
            shpSelect.Visible = False
            SkinlblSelect.Text = ""
        End If

    End Sub
    ''' <summary>
    ''' Returns False for rows flagged "-1". For the account code it also returns False when a type
    ''' 1 row has a credit of 0 or less, or a type 2 row has a debit of 0 or less. Every other case
    ''' returns True.
    ''' </summary>
    Public Function IsUpdatable(ByRef Row_ As Integer, ByRef Col_ As Integer) As Boolean

        With flxDocumentList

            If Trim(.get_TextMatrix(Row_, clAlDocNo)) = "-1" Then Exit Function

            ' With Option Strict Off the cell text is converted to a number for the comparison
            ' with 0.
            If Col_ = clAstAccCode And Trim(.get_TextMatrix(Row_, clRDType)) = "1" And .get_TextMatrix(Row_, clCredPrice) <= 0 Then Exit Function
            If Col_ = clAstAccCode And Trim(.get_TextMatrix(Row_, clRDType)) = "2" And .get_TextMatrix(Row_, clDebtPrice) <= 0 Then Exit Function

        End With
        IsUpdatable = True
    End Function

    ''' <summary>
    ''' Compares a cell with its hidden loaded value, colouring it yellow when they differ and white
    ''' when they match. PostData uses the yellow mark to choose the rows to save.
    ''' </summary>
    Sub ChangeIdRow(ByRef Row_ As Integer, ByRef Col_ As Integer)

        With flxDocumentList

            Select Case Col_
                Case clAstAccCode
                    If Trim(.get_TextMatrix(Row_, clAstAccCode)) = Trim(.get_TextMatrix(Row_, clOldAstAccCode)) Then

                        .set_Cell(CellPropertySettings.flexcpBackColor, Row_, clAstAccCode, Row_, clAstAccCode, Color.White)

                    Else
                        .set_Cell(CellPropertySettings.flexcpBackColor, Row_, clAstAccCode, Row_, clAstAccCode, Color.Yellow)
                        ' A change enables the save button, and nothing here turns it off again
                        ' when a value is reverted.
                        cmdAction(2).Enabled = True
                    End If

                Case clArticleDesc

                    If Trim(.get_TextMatrix(Row_, clArticleDesc)) = Trim(.get_TextMatrix(Row_, clOldArticleDesc)) Then

                        .set_Cell(CellPropertySettings.flexcpBackColor, Row_, clArticleDesc, Row_, clArticleDesc, Color.White)

                    Else
                        .set_Cell(CellPropertySettings.flexcpBackColor, Row_, clArticleDesc, Row_, clArticleDesc, Color.Yellow)
                        cmdAction(2).Enabled = True
                    End If

            End Select

        End With


    End Sub

End Class
