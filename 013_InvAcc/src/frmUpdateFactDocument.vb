''' <summary>
''' Loads accounting document items tied to invoices into a grid, lets the user correct each row's
''' account code and article description, and writes changed rows back to A_AccDocItems. LoadData
''' fills the grid from a filter query and stores that query in strFilter_, so PostData can reload
''' the grid after saving. Edits come in through BeforeEdit and AfterEdit, Ctrl+C/Ctrl+V and Escape
''' in KeyDown, and F2 search, and each path ends in ChangeIdRow. ChangeIdRow compares a cell with
''' its hidden "old" column and paints it yellow when they differ. PostData uses that yellow back
''' color as its only "changed" flag, so the color is the state shared between editing and saving.
''' </summary>
Friend Class frmUpdateFactDocument
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Grid column indexes; every cell access uses these numbers, so they must match the column
    ''' order returned by the loaded query. Columns 9 to 12 are hidden on load and serve as row key,
    ''' lock marker and original values.
    ''' </summary>
    Private Const ClTempDocNo As Short = 0 'ستون شماره سند موقت
    Private Const clAstAccCode As Short = 1 'ستون کد حساب 
    Private Const clDetailAccCode As Short = 2 'ستون کد تفصیلی حساب
    Private Const clArticleDesc As Short = 3 ' ستون شرح حساب 
    Private Const clDebtPrice As Short = 4 'ستون بدهکار حساب
    Private Const clCredPrice As Short = 5 'ستون بستانکار حساب
    Private Const clTypeNo As Short = 6 'ستون شماره نوع صورتحساب
    Private Const clFactNo As Short = 7 'شماره صورتحساب
    Private Const clTGCode As Short = 8 'ستون شماره گروه نوع صورتحساب
    Private Const clIdRow As Short = 9 'ستون شماره ردیف
    Private Const clAlDocNo As Short = 10 'ستون نمایش شماره سند تخصیص داده شده به این ردیف
    Private Const clOldAstAccCode As Short = 11 'کد حساب قبل از اصلاح
    Private Const clOldArticleDesc As Short = 12 'شرح حساب قبل از اصلاح
    ''' <summary>
    ''' Last query loaded into the grid. PostData reuses it to refresh; LoadData's parameter has the
    ''' same name, so the field must be reached as Me.strFilter_.
    ''' </summary>
    Private strFilter_ As String
    ''' <summary>
    ''' Chooses which lookup table FindDesc queries.
    ''' </summary>
    Private Enum AstORDetail
        Ast_
        Detail_
        TypeNo_
        TGCode_
    End Enum
    ''' <summary>
    ''' Set when Ctrl goes down and cleared in KeyUp, so KeyDown can recognise Ctrl+C and Ctrl+V as
    ''' combinations.
    ''' </summary>
    Private ControlPress_ As Boolean
    ''' <summary>
    ''' Description copied by Ctrl+C and pasted by Ctrl+V.
    ''' </summary>
    Private tmpArticle As String
    ''' <summary>
    ''' Cell text captured in BeforeEdit; AfterEdit puts it back when an entered account code is
    ''' rejected.
    ''' </summary>
    Private OldData As String

    Private Sub cmdAction_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAction.Click
        ' Control-array index of the clicked button: 0 picks a filter, 1 loads, 2 saves, 3 closes.
        Dim Index As Integer = cmdAction.GetIndex(eventSender)
        Select Case Index
            Case 0 'Change Filter
                Call LoadFilter()
            Case 1 'PressOK
                ' The filter text is read from Dsc_Srch.fvpDesc; when it is empty, LoadData falls
                ' back to the whole view.
                Call LoadData(Trim(Dsc_Srch.fvpDesc))
            Case 2 'Save
                Call PostData()
            Case 3 'Close
                Me.Close()
        End Select
    End Sub
    Public Sub LoadFilter() 'بارگيري فيلتر گزارشگر
        Dim GetRes As frmReportGenerator
        GetRes = New frmReportGenerator
        ' Cleared before report generator 307 opens, so a previous filter does not carry over
        ' unless the generator sets fvpDesc again.
        Dsc_Srch.fvpDesc = ""
        GetRes.outcall(307, True, "محدوده اسناد صورتحساب ", Nothing, "", True, "", False)
    End Sub
    Public Sub LoadData(ByRef strFilter_ As String) 'نمايش اطلاعات
        On Error GoTo ErrLoad
        Dim I As Integer
        Me.Cursor = Cursors.WaitCursor

        Dim NArgs As Short = 1

        ' An empty filter means every row of the view.
        If Trim(strFilter_) = "" Then strFilter_ = "Select * from Ina_vuDocItemsBasedFact"
        Me.strFilter_ = strFilter_

        With Me.flxDocumentListFact
            ' Rows = 1 drops all data rows but keeps the header. Redraw = 0 stops painting during
            ' the fill; ExitProc turns it back on so that a failed load does not leave the grid
            ' frozen.
            .Rows = 1
            .Redraw = 0

            ' The query is wrapped as a derived table; for example, the default becomes "( Select
            ' * from Ina_vuDocItemsBasedFact ) T". If the fill reports failure, the merge and
            ' colour steps are skipped.
            If Not JMPUB.Tools.ReportFGOLE("( " & Trim(strFilter_) & " ) T", Me.flxDocumentListFact, _
            "", False, True, False, -1, NArgs + 1, Nothing, "") Then GoTo ExitProc

            ' With restricted merging, equal adjacent values in these key columns show as one cell
            ' only where the cells to their left also merge, so one document's rows group
            ' visually.
            .MergeCells = C1.Win.C1FlexGrid.Classic.MergeSettings.flexMergeRestrictColumns
            .MergeCol(ClTempDocNo) = True
            .MergeCol(clDetailAccCode) = True
            .MergeCol(clTypeNo) = True
            .MergeCol(clTGCode) = True
            .MergeCol(clFactNo) = True

            ' Rows whose allocated document number is "-1" are marked yellow in the hidden
            ' clAlDocNo column. PostData checks only the code and description columns, so this
            ' marker never triggers a save.
            For I = 1 To .Rows - 1
                If Trim(.TextMatrix(I, clAlDocNo)) = "-1" Then 'اگر شماره سند اصلاح نشده بود
                    .Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpBackColor, I, clAlDocNo, I, clAlDocNo) = System.Drawing.Color.Yellow
                End If
            Next
            .Redraw = 1
        End With

        Me.Cursor = Cursors.Default
        Exit Sub

' Tries to report the error first as an ADO error, then as a VB error, and otherwise pushes a
' generic message; control then falls into ExitProc, which shows the queued errors.
ErrLoad:
        Dim ErrObj As ErrObject
        ErrObj = Err
        If Not JMPUB.SQLLib.CheckAdoErr(ErrObj, NArgs, False) Then
            If Not JMPUB.SQLLib.CheckVBErr(NArgs) Then
                Call JMPUB.SQLLib.PushErr("CmdSave: Unknown Error! ", NArgs)
            End If
        End If
ExitProc:
        Me.flxDocumentListFact.Redraw = 1
        Call DevTools.QueryErrors(False)
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Sends one UPDATE per row whose code or description cell is yellow, keyed by the hidden
    ''' IdRow, and writes both fields even if only one changed. For example, code 1101, text O'Neil
    ''' and IdRow 57 give " Update A_AccDocItems   Set AstAccCode = 1101 , ArticleDesc ='O''Neil'
    ''' Where IdRow =57".
    ''' </summary>
    Public Sub PostData() 'ارسال به حسابداري
        On Error GoTo ErrLoad
        Dim I As Integer
        Me.Cursor = Cursors.WaitCursor

        Dim NArgs As Short = 1

        Dim SQLQry As String
        With Me.flxDocumentListFact
            For I = 1 To .Rows - 1
                If CType(.Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpBackColor, I, clAstAccCode, I, clAstAccCode), System.Drawing.Color) = System.Drawing.Color.Yellow Or CType(.Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpBackColor, I, clArticleDesc, I, clArticleDesc), System.Drawing.Color) = System.Drawing.Color.Yellow Then
                    ' The invariant culture keeps a dot as the decimal separator whatever the
                    ' locale, and single quotes are doubled for the SQL literal. Text that CDec
                    ' cannot convert raises an error and jumps to ErrLoad.
                    SQLQry = " Update A_AccDocItems " & "  " & "Set" & " AstAccCode = " & CDec(Trim(.TextMatrix(I, clAstAccCode))).ToString(System.Globalization.CultureInfo.InvariantCulture) & " , ArticleDesc ='" & Replace(Trim(.TextMatrix(I, clArticleDesc)), "'", "''") & "' "
                    SQLQry = SQLQry & " Where IdRow =" & Trim(.TextMatrix(I, clIdRow))
                    ' A negative result stops the loop: rows already sent stay updated, and the
                    ' grid is not reloaded, so the remaining yellow marks persist.
                    If JMPUB.SQLLib.ExecuteX(SQLQry, False, 200, False, True, NArgs + 1, Nothing) < 0 Then GoTo ExitProc
                End If
            Next
        End With

        ' Reloading brings back white cells whose old columns equal the saved values, which clears
        ' every dirty mark.
        LoadData(Trim(strFilter_))

        Me.Cursor = Cursors.Default

        Exit Sub

ErrLoad:
        Dim ErrObj As ErrObject
        ErrObj = Err
        If Not JMPUB.SQLLib.CheckAdoErr(ErrObj, NArgs, False) Then
            If Not JMPUB.SQLLib.CheckVBErr(NArgs) Then
                Call JMPUB.SQLLib.PushErr("CmdSave: Unknown Error! ", NArgs)
            End If
        End If
ExitProc:
        Call DevTools.QueryErrors(False)
        Me.Cursor = Cursors.Default
    End Sub
    
    ''' <summary>
    ''' When a description is edited, the new text is copied to each updatable row in the selection
    ''' between Row and RowSel, in either direction, and the edited row is recoloured last. For
    ''' example, Row=3 and RowSel=5 copy to rows 4 and 5; Row=5 and RowSel=3 copy to rows 3 and 4.
    ''' </summary>
    Private Sub flxDocumentListFact_AfterEdit(ByVal sender As System.Object, ByVal eventArgs As C1.Win.C1FlexGrid.RowColEventArgs) Handles flxDocumentListFact.AfterEdit
        Dim J As Integer
        With Me.flxDocumentListFact
            Select Case eventArgs.Col
                Case clArticleDesc
                    If .Row <= .RowSel Then
                        For J = .Row + 1 To .RowSel
                            If IsUpdatable(J, eventArgs.Col) Then
                                .TextMatrix(J, clArticleDesc) = Trim(.TextMatrix(.Row, clArticleDesc))
                                Call ChangeIdRow(J, eventArgs.Col)
                            End If
                        Next
                        Call ChangeIdRow(.Row, eventArgs.Col)
                    End If
                    If .Row > .RowSel Then
                        For J = .RowSel To .Row - 1
                            If IsUpdatable(J, eventArgs.Col) Then
                                .TextMatrix(J, clArticleDesc) = Trim(.TextMatrix(.Row, clArticleDesc))
                                Call ChangeIdRow(J, eventArgs.Col)
                            End If
                        Next
                        Call ChangeIdRow(.Row, eventArgs.Col)
                    End If
                ' An account code is accepted only if it is numeric, exists in A_AstAccIdent, and
                ' has AutoDocFlag false; otherwise the user is told and OldData is restored.
                ' ChangeIdRow then recolours the cell, and a restored original turns white again.
                Case clAstAccCode
                    Dim rs As DataTable = Nothing
                    If IsNumeric(Trim(.TextMatrix(eventArgs.Row, clAstAccCode))) Then
                        rs = JMPUB.SQLLib.SelectX("Select AutoDocFlag from A_AstAccIdent Where AstAccCode = " & Trim(.TextMatrix(eventArgs.Row, clAstAccCode)), Nothing, "", True, 0, 200, False, False, 3600)
                    End If
                    If rs IsNot Nothing AndAlso rs.Rows.Count > 0 Then
                        If CBool(rs.Rows(0)("AutoDocFlag")) Then
                            MsgBox(" معين مورد نظر جزو معين هايي است كه سند زني ندارد ")
                            .TextMatrix(eventArgs.Row, eventArgs.Col) = Trim(OldData)
                        End If
                    Else
                        MsgBox(" معين مورد نظر تعريف نشده است")
                        .TextMatrix(eventArgs.Row, eventArgs.Col) = Trim(OldData)
                    End If
                    rs = Nothing
                    Call ChangeIdRow(eventArgs.Row, eventArgs.Col)
            End Select
        End With
    End Sub
    ''' <summary>
    ''' Only data rows are handled. For the four code columns, the looked-up description appears in
    ''' txtDesc; any other column leaves it blank. The selection counter is then refreshed.
    ''' </summary>
    Private Sub flxDocumentListFact_AfterRowColChange(ByVal sender As System.Object, ByVal eventArgs As C1.Win.C1FlexGrid.RangeEventArgs) Handles flxDocumentListFact.AfterRowColChange
        If eventArgs.NewRange.r1 >= 1 Then
            With Me.flxDocumentListFact
                Me.txtDesc.Text = ""
                Select Case eventArgs.NewRange.c1
                    Case clDetailAccCode
                        Me.txtDesc.Text = FindDesc(Trim(.TextMatrix(eventArgs.NewRange.r1, eventArgs.NewRange.c1)), AstORDetail.Detail_)
                    Case clAstAccCode
                        Me.txtDesc.Text = FindDesc(Trim(.TextMatrix(eventArgs.NewRange.r1, eventArgs.NewRange.c1)), AstORDetail.Ast_)
                    Case clTypeNo
                        Me.txtDesc.Text = FindDesc(Trim(.TextMatrix(eventArgs.NewRange.r1, eventArgs.NewRange.c1)), AstORDetail.TypeNo_)
                    Case clTGCode
                        Me.txtDesc.Text = FindDesc(Trim(.TextMatrix(eventArgs.NewRange.r1, eventArgs.NewRange.c1)), AstORDetail.TGCode_)
                End Select
            End With
            SubAmountBuilder()
        End If
    End Sub
    ''' <summary>
    ''' The first check allows edits only in the code and description columns. The second check also
    ''' blocks code edits on rows that IsUpdatable refuses, while descriptions stay editable there.
    ''' OldData is recorded even when the edit is cancelled.
    ''' </summary>
    Private Sub flxDocumentListFact_BeforeEdit(ByVal sender As System.Object, ByVal eventArgs As C1.Win.C1FlexGrid.RowColEventArgs) Handles flxDocumentListFact.BeforeEdit
        With Me.flxDocumentListFact
            If eventArgs.Col <> clAstAccCode And eventArgs.Col <> clArticleDesc Then eventArgs.Cancel = True 'STOP EDITING
            If IsUpdatable(eventArgs.Row, eventArgs.Col) = False And eventArgs.Col <> clArticleDesc Then eventArgs.Cancel = True
            OldData = Trim(.TextMatrix(eventArgs.Row, eventArgs.Col))
        End With
    End Sub
    Private Sub flxDocumentListFact_KeyDown(ByVal sender As Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles flxDocumentListFact.KeyDown
        Dim I As Integer
        With Me.flxDocumentListFact
            If eventArgs.KeyCode = System.Windows.Forms.Keys.ControlKey Then ControlPress_ = True 'IF PRESS CONTROL
            ' Ctrl+C copies the current row's description, whichever column is active.
            If ControlPress_ = True And eventArgs.KeyCode = System.Windows.Forms.Keys.C Then tmpArticle = Trim(.TextMatrix(.Row, clArticleDesc))
            ' Ctrl+V in the description column pastes into every updatable row of the selection,
            ' including the current row, then recolours each one.
            If ControlPress_ = True And eventArgs.KeyCode = System.Windows.Forms.Keys.V And .Col = clArticleDesc Then
                If .Row <= .RowSel Then
                    For I = .Row To .RowSel
                        If IsUpdatable(I, .Col) Then
                            .TextMatrix(I, clArticleDesc) = Trim(tmpArticle)
                            Call ChangeIdRow(I, clArticleDesc)
                        End If
                    Next
                End If
                If .Row > .RowSel Then
                    For I = .RowSel To .Row
                        If IsUpdatable(I, .Col) Then
                            .TextMatrix(I, clArticleDesc) = Trim(tmpArticle)
                            Call ChangeIdRow(I, clArticleDesc)
                        End If
                    Next
                End If
            End If
            ' Escape restores the original code or description from the hidden old columns, and
            ' ChangeIdRow turns the cell white again.
            If eventArgs.KeyCode = System.Windows.Forms.Keys.Escape And .Col = clAstAccCode Then
                .TextMatrix(.Row, Me.flxDocumentListFact.Col) = Trim(.TextMatrix(.Row, clOldAstAccCode))
                Call ChangeIdRow(.Row, clAstAccCode)
            ElseIf eventArgs.KeyCode = System.Windows.Forms.Keys.Escape And .Col = clArticleDesc Then
                .TextMatrix(.Row, .Col) = Trim(.TextMatrix(.Row, clOldArticleDesc))
                Call ChangeIdRow(.Row, clArticleDesc)
            End If
        End With
    End Sub
    Private Sub flxDocumentListFact_KeyDownEdit(ByVal sender As System.Object, ByVal eventArgs As C1.Win.C1FlexGrid.KeyEditEventArgs) Handles flxDocumentListFact.KeyDownEdit
        With Me.flxDocumentListFact
            ' F2 opens the code search dialog; the chosen code from txtCode is written into the
            ' cell being edited, and the row's description cell is then recoloured.
            If eventArgs.KeyCode = System.Windows.Forms.Keys.F2 Then 'If Press F2 
                Call Dsc_Srch.DscSrch(JMPUB.Pub1.enmSearchCode.enm2Digit, Me.txtCode, Me.txtDesc, JMPUB.Pub1.CallTypeEnum.Dialog, "", JMPUB.Pub1.enmSystemCode.None, 0, 0, DevTools.DataLoadType.Common)
                .TextMatrix(eventArgs.Row, eventArgs.Col) = Me.txtCode.Text
                Call ChangeIdRow(eventArgs.Row, clArticleDesc)
            End If
        End With
    End Sub
    Private Sub flxDocumentListFact_KeyPressEdit(ByVal sender As System.Object, ByVal eventArgs As C1.Win.C1FlexGrid.KeyPressEditEventArgs) Handles flxDocumentListFact.KeyPressEdit
        With Me.flxDocumentListFact
            ' Each key is passed to PrgKeyPress in Numeric mode for account codes and Alpha mode
            ' for descriptions.
            Select Case eventArgs.Col
                Case clAstAccCode
                    Call JMPUB.Tools.PrgKeyPress(AscW(eventArgs.KeyChar), JMPUB.mduRS.KeyMode.Numeric)
                Case clArticleDesc
                    Call JMPUB.Tools.PrgKeyPress(AscW(eventArgs.KeyChar), JMPUB.mduRS.KeyMode.Alpha)
            End Select
        End With
    End Sub
    Private Sub flxDocumentListFact_KeyUp(ByVal sender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles flxDocumentListFact.KeyUp
        With Me.flxDocumentListFact
            ' Keyboard moves within the editable columns can change the selection, so the counter
            ' is refreshed here.
            If .Col = clAstAccCode Or .Col = clArticleDesc Then SubAmountBuilder()
            If eventArgs.KeyCode = System.Windows.Forms.Keys.ControlKey Then ControlPress_ = False 'IF PRESS CONTROL
        End With
    End Sub
    Private Sub flxDocumentListFact_MouseUp(ByVal sender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles flxDocumentListFact.MouseUp
        SubAmountBuilder()
    End Sub
    Private Sub frmUpdateFactDocument_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
    End Sub
    Private Sub frmUpdateFactDocument_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Load
        ' Hides the four helper columns, shows the current financial year, starts with an empty
        ' grid, and clears any stored filter.
        JMPUB.Tools.CFP(Me)
        Me.txtFinance.Text = JMPUB.Pub1.objYear.Financyear
        With Me.flxDocumentListFact
            .ColHidden(clIdRow) = True
            .ColHidden(clAlDocNo) = True
            .ColHidden(clOldArticleDesc) = True
            .ColHidden(clOldAstAccCode) = True
            .Rows = 1
        End With
        Dsc_Srch.fvpDesc = ""
    End Sub
    ''' <summary>
    ''' Empty or non-numeric input returns "" without a query. Otherwise the trimmed number is
    ''' placed in the WHERE clause; for example, Ast_ with "1101" runs "Select AstAccDesc from
    ''' A_astAccIdent Where AstAccCode = 1101". The first row's trimmed description is returned, or
    ''' "" when nothing matches.
    ''' </summary>
    Private Function FindDesc(ByRef strInput_ As String, ByRef AstORDetail_ As AstORDetail) As String
        Dim SQLQry As String
        Dim rs As DataTable
        Dim tmpDesc As String
        If Trim(strInput_) = "" Or Not IsNumeric(Trim(strInput_)) Then
            FindDesc = ""
            Exit Function
        End If
        tmpDesc = ""
        Select Case AstORDetail_
            Case AstORDetail.Ast_
                SQLQry = "Select AstAccDesc from A_astAccIdent Where AstAccCode = " & Trim(strInput_)
                rs = JMPUB.SQLLib.SelectX(SQLQry, Nothing, "", True, 0, 200, False, False, 3600)
                If rs.Rows.Count > 0 Then tmpDesc = Trim(rs.Rows(0)("AstAccDesc"))
            Case AstORDetail.Detail_
                SQLQry = "Select DetailAccDesc from A_DetailAccIdent Where DetailAccCode = " & Trim(strInput_)
                rs = JMPUB.SQLLib.SelectX(SQLQry, Nothing, "", True, 0, 200, False, False, 3600)
                If rs.Rows.Count > 0 Then tmpDesc = Trim(rs.Rows(0)("DetailAccDesc"))
            Case AstORDetail.TypeNo_
                SQLQry = "Select TypeDsc from FactType Where TypeNo = " & Trim(strInput_)
                rs = JMPUB.SQLLib.SelectX(SQLQry, Nothing, "", True, 0, 200, False, False, 3600)
                If rs.Rows.Count > 0 Then tmpDesc = Trim(rs.Rows(0)("TypeDsc"))
            Case AstORDetail.TGCode_
                SQLQry = "Select TGName from TypeGroups Where TGCode = " & Trim(strInput_)
                rs = JMPUB.SQLLib.SelectX(SQLQry, Nothing, "", True, 0, 200, False, False, 3600)
                If rs.Rows.Count > 0 Then tmpDesc = Trim(rs.Rows(0)("TGName"))
        End Select
        rs.Dispose()
        FindDesc = tmpDesc
    End Function
    ''' <summary>
    ''' Shows how many rows the selection spans, which is |Row - RowSel| + 1 when the two differ.
    ''' For example, Row 2 and RowSel 6 give 5. A single-row selection counts 0 and hides the label.
    ''' </summary>
    Private Sub SubAmountBuilder()
        Dim I As Short
        Dim tmpTotal As Double
        With flxDocumentListFact
            tmpTotal = 0
            If .Row < .RowSel Then
                For I = .Row To .RowSel
                    tmpTotal = tmpTotal + 1
                Next
            ElseIf .Row > .RowSel Then
                For I = .RowSel To .Row
                    tmpTotal = tmpTotal + 1
                Next
            End If
            If tmpTotal > 0 Then
                shpSelect.Visible = True
                SkinlblSelect.Text = tmpTotal
            Else
                shpSelect.Visible = False
                SkinlblSelect.Text = ""
            End If
        End With
    End Sub
    ''' <summary>
    ''' Returns False only when the hidden allocated document number is "-1"; the column argument
    ''' does not affect the result.
    ''' </summary>
    Private Function IsUpdatable(ByRef Row_ As Integer, ByRef Col_ As Integer) As Boolean
        IsUpdatable = False
        With Me.flxDocumentListFact
            If Trim(.TextMatrix(Row_, clAlDocNo)) = "-1" Then Exit Function 'اگر شماره سند اصلاح نشده بود
        End With
        IsUpdatable = True
    End Function
    ''' <summary>
    ''' Trimmed current text equal to the hidden original paints the cell white; any difference
    ''' paints it yellow and enables Save (button 2). Reverting a cell later does not disable Save,
    ''' and columns other than code and description are ignored.
    ''' </summary>
    Private Sub ChangeIdRow(ByRef Row_ As Integer, ByRef Col_ As Integer)
        With Me.flxDocumentListFact
            Select Case Col_
                Case clAstAccCode
                    If Trim(.TextMatrix(Row_, clAstAccCode)) = Trim(.TextMatrix(Row_, clOldAstAccCode)) Then
                        .Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpBackColor, Row_, clAstAccCode, Row_, clAstAccCode) = System.Drawing.Color.White
                    Else
                        .Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpBackColor, Row_, clAstAccCode, Row_, clAstAccCode) = System.Drawing.Color.Yellow
                        cmdAction.Item(2).Enabled = True
                    End If
                    Exit Sub
                Case clArticleDesc
                    If Trim(.TextMatrix(Row_, clArticleDesc)) = Trim(.TextMatrix(Row_, clOldArticleDesc)) Then
                        .Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpBackColor, Row_, clArticleDesc, Row_, clArticleDesc) = System.Drawing.Color.White
                    Else
                        .Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpBackColor, Row_, clArticleDesc, Row_, clArticleDesc) = System.Drawing.Color.Yellow
                        cmdAction.Item(2).Enabled = True
                    End If
                    Exit Sub
            End Select
        End With
    End Sub
End Class
