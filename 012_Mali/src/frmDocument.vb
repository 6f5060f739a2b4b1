' Shows an account balance grid grouped into three nested code levels and lets the user open a
' ledger listing for a chosen row. LoadData fills flxBalance from A_fnDocumentBalance for a date
' range, adds summed subtotal rows for the first- and second-level codes, and rewrites each
' remainder as an unsigned amount with a side suffix. Hovering over flxBalance makes the hovered
' row the current row. The AccBook_, AstBook_ and TolBook_ click handlers read that row's codes,
' fill flxBook from A_fnBookList, and then write totals into flxResult through FillDescFlex and
' Remaiend. Moving through flxBook recomputes the running remainders, and cmdAction(2) opens the
' selected document in frmDocumentRecodring.
Option Strict Off
Option Explicit On
Imports C1.Win.C1FlexGrid.Classic
Imports JMPUB
Partial Friend Class frmDocument
    Inherits DevExpress.XtraEditors.XtraForm
    ''' <summary>
    ''' Column indexes of flxBalance: a code and description pair for each of the three levels,
    ''' followed by the remainder column at index 6.
    ''' </summary>
    Const clTolCode As Short = 0
    Const clTolDesc As Short = 1
    Const clAstCode As Short = 2
    Const clAstDesc As Short = 3
    Const clAccCode As Short = 4
    Const clAccDesc As Short = 5
    Const clRemained As Short = 6

    ''' <summary>
    ''' Row whose remainder cell is currently highlighted by flxBalance_MouseMove. It starts at 0,
    ''' which means no row has been highlighted yet.
    ''' </summary>
    Private MouseRow_ As Double
    ''' <summary>
    ''' Colours of the highlighted cell before highlighting, kept so they can be restored when the
    ''' mouse moves to another row.
    ''' </summary>
    Private OLDMouseRowBackColor_ As System.Drawing.Color
    Private OLDMouseRowForeColor_ As System.Drawing.Color
    Private MouseRowBackColor_ As System.Drawing.Color = System.Drawing.Color.Lime
    Private MouseRowForeColor_ As System.Drawing.Color = System.Drawing.Color.Blue
    ''' <summary>
    ''' OLE colour values applied to flxBalance in frmDocument_Load.
    ''' </summary>
    Const backcolor_ As Integer = &H80000018
    Const forecolor_ As Integer = &H80000008


    Const ATolColor As Short = 1
    Const AAstColor As Short = 1
    Const AAccColor As Short = 1

    ''' <summary>
    ''' True between a press and a release on frmShieft; while set, mouse moves resize the grids.
    ''' </summary>
    Private MouseDown_ As Boolean

    ''' <summary>
    ''' X position of the pointer at the press on frmShieft, used as the reference for the drag
    ''' offset.
    ''' </summary>
    Private PereviousX As Single

    ''' <summary>
    ''' Selects what Remaiend sums: the credit column, the debit column, or the signed difference of
    ''' the two (RRemained_).
    ''' </summary>
    Enum Four_Cols
        Cred_ = 0
        Debt_ = 1
        RemCred_ = 2
        RemDebt_ = 3
        RRemained_ = 4
    End Enum
    '++++      ثابتهاي خروجي برگه اسناد         +++++++++++++++++
    Const B_RowId As Short = 0
    ''' <summary>
    ''' Column indexes of flxBook. Remaiend reads B_Debt and B_Cred, and cmdAction(2) reads
    ''' B_TempDocNo and B_FinancYear.
    ''' </summary>
    Const B_Date As Short = 1
    Const B_TempDocNo As Short = 2
    Const B_Debt As Short = 3
    Const B_Cred As Short = 4

    Const B_DocDesc As Short = 5
    Const B_FinancYear As Short = 6

    ''' <summary>
    ''' R_Desc is the first row of flxResult; FillDescFlex writes six label and value rows starting
    ''' from it.
    ''' </summary>
    Const R_Desc As Short = 0
    Const R_DescData As Short = 1
    '++++++++++++++++++++++++++++++++++++++++++++++++++++;

    Sub AccBook__Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles AccBook_.Click
        ' Loads the ledger for the fourth-level code in column 4 of the current flxBalance row.
        ' flxBalance_MouseDown enables this handler only when that column is filled.
        On Error GoTo Err_Renamed
        Me.Cursor = Windows.Forms.Cursors.WaitCursor
        ' The open-document button stays disabled until the ledger has loaded and the totals are
        ' written.
        Me.cmdAction(2).Enabled = False
        Dim NextCol_ As Short
        Dim Code_ As String

        Code_ = flxBalance.TextMatrix(flxBalance.Row, 4)
        NextCol_ = 1
        ' In A_fnBookList, the third, fourth and fifth arguments carry the codes for the three
        ' levels, and -1 leaves a level unrestricted. Here only the last one is set. CLng raises
        ' an error if the cell is not numeric, and that error goes to Err_Renamed.
        Dim MySQL_ As String = " ( Select * from A_fnBookList(" & DateConvert.DtoN(SDocDate.Text) & "," & DateConvert.DtoN(EDocDate.Text) & ",-1,-1," & CLng(Code_) & " )) T "
        If Not Tools.ReportFGOLE(MySQL_, flxBook, , False, True, False, , NextCol_) Then
            GoTo Err_Renamed
        End If
        ' A single row means flxBook holds only its header, so there is nothing to total.
        If flxBook.Rows = 1 Then
            Exit Sub
        End If
        ' Row is set to 1 so that the running remainders below start from the first ledger line.
        ' flxBook_AfterRowColChange refreshes them as the selection moves.
        flxBook.Row = 1
        flxBook.Focus()
        Dim BookLabel_ As String = "تراز تفصيل"
        Dim Cred_ As String = " جمع بستانكار"
        ' Full-length sums use the last row index. For example, with credits of 100 and 0 and
        ' debits of 0 and 30, TotCred_ is 100 and TotDebt_ is 30.
        Dim TotCred_ As String = Remaiend(flxBook, flxBook.Rows - 1, Four_Cols.Cred_)
        Dim Debt_ As String = " جمع بدهكار"
        Dim TotDebt_ As String = Remaiend(flxBook, flxBook.Rows - 1, Four_Cols.Debt_)

        Dim CRemCred_ As String = "مانده بستانكار"
        Dim TotRemCred_ As String = Remaiend(flxBook, flxBook.Row, Four_Cols.RemCred_)
        Dim RemDebt_ As String = "مانده بدهكار"
        Dim TotRemDebt_ As String = Remaiend(flxBook, flxBook.Row, Four_Cols.RemDebt_)
        Dim Remained_ As String = "مانده جاري"
        Dim TotRemained_ As String = Remaiend(flxBook, flxBook.Row, Four_Cols.RRemained_)
        ' flxResult gets six rows: the level label and code, the two totals, then the running
        ' credit, running debit and absolute running difference.
        FillDescFlex(BookLabel_, Code_, Cred_, TotCred_, Debt_, TotDebt_, _
        CRemCred_, TotRemCred_, RemDebt_, TotRemDebt_, Remained_, TotRemained_)

        Me.cmdAction(2).Enabled = True
        flxBook.AutoSize(0, flxBook.Cols - 1)
        Me.Cursor = Windows.Forms.Cursors.Default
        Exit Sub
' Shared error path: it tries ADO errors first, then VB errors, otherwise records an unknown
' error, always adds a failure message, and then shows the collected errors through
' DevTools.QueryErrors.
Err_Renamed:
        Dim Res_ As Boolean
        If Not SQLLib.CheckAdoErr(Err, NextCol_) Then
            If Not SQLLib.CheckVBErr(NextCol_) Then
                SQLLib.PushErr("CmdSave: Unknown Error! ", NextCol_)
            End If
        End If
        SQLLib.PushErr("CmdSave: Can't Complete The Operations!", NextCol_)
        Res_ = False
        DevTools.QueryErrors(Res_)
        Me.Cursor = Windows.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' Same flow as AccBook__Click, but for the second-level code from column 2.
    ''' </summary>
    Sub AstBook__Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles AstBook_.Click
        On Error GoTo Err_Renamed
        Me.Cursor = Windows.Forms.Cursors.WaitCursor
        Me.cmdAction(2).Enabled = False
        Dim NextCol_ As Short
        ' When column 4 is blank, the current row is a subtotal row whose code columns hold
        ' caption text. Because subtotals sit above their data, the next row is the first data row
        ' of that group and carries the plain code.
        Dim Code_ As String = IIf(Trim(flxBalance.TextMatrix(flxBalance.Row, 4)) = "", _
        (flxBalance.TextMatrix(flxBalance.Row + 1, 2)), (flxBalance.TextMatrix(flxBalance.Row, 2)))
        NextCol_ = 1
        ' Only the second-level argument of A_fnBookList is set.
        Dim MySQL_ As String = " ( Select * from A_fnBookList(" & DateConvert.DtoN(SDocDate.Text) & "," & DateConvert.DtoN(EDocDate.Text) & ",-1," & CLng(Code_) & ",-1 )) T "
        If Not Tools.ReportFGOLE(MySQL_, flxBook, , False, True, False, , NextCol_) Then
            GoTo Err_Renamed
        End If
        If flxBook.Rows = 1 Then
            Exit Sub
        End If
        flxBook.Row = 1
        flxBook.Focus()
        Dim BookLabel_ As String = "تراز معين"
        Dim Cred_ As String = " جمع بستانكار"
        Dim TotCred_ As String = Remaiend(flxBook, flxBook.Rows - 1, Four_Cols.Cred_)
        Dim Debt_ As String = " جمع بدهكار"
        Dim TotDebt_ As String = Remaiend(flxBook, flxBook.Rows - 1, Four_Cols.Debt_)

        Dim CRemCred_ As String = "مانده بستانكار"
        Dim TotRemCred_ As String = Remaiend(flxBook, flxBook.Row, Four_Cols.RemCred_)
        Dim RemDebt_ As String = "مانده بدهكار"
        Dim TotRemDebt_ As String = Remaiend(flxBook, flxBook.Row, Four_Cols.RemDebt_)
        Dim Remained_ As String = "مانده جاري"
        Dim TotRemained_ As String = Remaiend(flxBook, flxBook.Row, Four_Cols.RRemained_)
        FillDescFlex(BookLabel_, Code_, Cred_, TotCred_, Debt_, TotDebt_, _
        CRemCred_, TotRemCred_, RemDebt_, TotRemDebt_, Remained_, TotRemained_)

        Me.cmdAction(2).Enabled = True
        flxBook.AutoSize(0, flxBook.Cols - 1)
        Me.Cursor = Windows.Forms.Cursors.Default
        Exit Sub
Err_Renamed:
        Dim Res_ As Boolean
        If Not SQLLib.CheckAdoErr(Err, NextCol_) Then
            If Not SQLLib.CheckVBErr(NextCol_) Then
                SQLLib.PushErr("CmdSave: Unknown Error! ", NextCol_)
            End If
        End If
        SQLLib.PushErr("CmdSave: Can't Complete The Operations!", NextCol_)
        Res_ = False
        DevTools.QueryErrors(Res_)
        Me.Cursor = Windows.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' Same flow as the other two ledger handlers, but for the first-level code in column 0. This
    ''' handler is not disabled in flxBalance_MouseDown.
    ''' </summary>
    Sub TolBook__Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TolBook_.Click
        On Error GoTo Err_Renamed
        Dim NextCol_ As Short
        Dim Code_ As String
        With flxBalance
            Me.Cursor = Windows.Forms.Cursors.WaitCursor
            Me.cmdAction(2).Enabled = False
            ' A blank column 2 marks a first-level subtotal row, whose column 0 holds the
            ' rewritten caption rather than a number, so the code is taken from the data row below
            ' it.
            Code_ = IIf(Trim(.TextMatrix(.Row, 2)) = "", (.TextMatrix(.Row + 1, 0)), (.TextMatrix(.Row, 0)))
            NextCol_ = 1
            ' Only the first-level argument of A_fnBookList is set.
            Dim MySQL_ As String = " ( Select * from A_fnBookList(" & DateConvert.DtoN(SDocDate.Text) & "," & DateConvert.DtoN(EDocDate.Text) & "," & CLng(Code_) & ",-1,-1 )) T "
            If Not Tools.ReportFGOLE(MySQL_, flxBook, , False, True, False, , NextCol_) Then
                GoTo Err_Renamed
            End If
            If flxBook.Rows = 1 Then
                Exit Sub
            End If
            flxBook.Row = 1
            flxBook.Focus()
            Dim BookLabel_ As String = "تراز كل"
            Dim Cred_ As String = " جمع بستانكار"
            Dim TotCred_ As String = Remaiend(flxBook, flxBook.Rows - 1, Four_Cols.Cred_)

            Dim Debt_ As String = " جمع بدهكار"
            Dim TotDebt_ As String = Remaiend(flxBook, flxBook.Rows - 1, Four_Cols.Debt_)

            Dim CRemCred_ As String = "مانده بستانكار"
            Dim TotRemCred_ As String = Remaiend(flxBook, flxBook.Row, Four_Cols.RemCred_)
            Dim RemDebt_ As String = "مانده بدهكار"
            Dim TotRemDebt_ As String = Remaiend(flxBook, flxBook.Row, Four_Cols.RemDebt_)
            Dim Remained_ As String = "مانده جاري"
            Dim TotRemained_ As String = Remaiend(flxBook, flxBook.Row, Four_Cols.RRemained_)
            FillDescFlex(BookLabel_, Code_, Cred_, TotCred_, Debt_, TotDebt_, _
            CRemCred_, TotRemCred_, RemDebt_, TotRemDebt_, Remained_, TotRemained_)

            Me.cmdAction(2).Enabled = True
            flxBook.AutoSize(0, .Cols - 1)
            Me.Cursor = Windows.Forms.Cursors.Default
        End With
        Exit Sub
Err_Renamed:
        Dim Res_ As Boolean
        If Not SQLLib.CheckAdoErr(Err, NextCol_) Then
            If Not SQLLib.CheckVBErr(NextCol_) Then
                SQLLib.PushErr("CmdSave: Unknown Error! ", NextCol_)
            End If
        End If
        SQLLib.PushErr("CmdSave: Can't Complete The Operations!", NextCol_)
        Res_ = False
        DevTools.QueryErrors(Res_)
        Me.Cursor = Windows.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' Buttons share one handler. Index 0 reloads the balance, 1 closes the form, and 2 opens the
    ''' selected ledger line as a document.
    ''' </summary>
    Private Sub cmdAction_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAction.Click
        Dim Index As Short = cmdAction.GetIndex(eventSender)
        Select Case Index
            Case 0
                ' ssdoctype(0) decides whether LoadData passes 1 or 0 as the last argument of
                ' A_fnDocumentBalance.
                LoadData(ssdoctype(0).Checked, DateConvert.DtoN(SDocDate.Text), DateConvert.DtoN(EDocDate.Text))
            Case 1
                Me.Close()
            Case 2
                With flxBook
                    Dim FDocument_ As New frmDocumentRecodring()
                    ' Passes the financial year from column 6 and the document number from column
                    ' 2 of the current flxBook row. CShort raises an error if that cell is not
                    ' numeric.
                    FDocument_.outcall(.TextMatrix(.Row, 6), CShort(.TextMatrix(.Row, 2)), 1, "", Me)
                End With
        End Select
    End Sub


    ''' <summary>
    ''' Toggles the visibility of the description column for level 0, 1 or 2, then resizes all
    ''' columns to fit.
    ''' </summary>
    Private Sub cmdStrech_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdStrech.Click
        Dim Index As Short = cmdStrech.GetIndex(eventSender)
        With flxBalance
            Select Case Index
                Case 0
                    If .ColHidden(clTolDesc) Then
                        .ColHidden(clTolDesc) = False
                    Else
                        .ColHidden(clTolDesc) = True
                    End If
                Case 1
                    If .ColHidden(clAstDesc) Then
                        .ColHidden(clAstDesc) = False
                    Else
                        .ColHidden(clAstDesc) = True
                    End If
                Case 2
                    If .ColHidden(clAccDesc) Then
                        .ColHidden(clAccDesc) = False
                    Else
                        .ColHidden(clAccDesc) = True
                    End If
            End Select
            flxBalance.AutoSize(0, .Cols - 1)
        End With
    End Sub

    Private Sub EDocDate_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles EDocDate.KeyPress
        ' Keys are filtered in numeric mode. When PrgKeyPress sets KeyAscii to 0, the key is
        ' marked handled so it never reaches the box.
        Dim KeyAscii As Short = AscW(eventArgs.KeyChar)
        Call Tools.PrgKeyPress(KeyAscii, mduRS.KeyMode.KeyNum)
        eventArgs.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Applies the same numeric filter through the ByRef KeyAscii, without a Handles clause.
    ''' </summary>
    Private Sub FinancYear_KeyPress(ByRef KeyAscii As Short)
        Call Tools.PrgKeyPress(KeyAscii, mduRS.KeyMode.KeyNum)
    End Sub

    ''' <summary>
    ''' A double-click expands or collapses the outline node at the current row.
    ''' </summary>
    Private Sub flxBalance_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles flxBalance.MouseDoubleClick
        With flxBalance
            If .IsCollapsed(.Row) Then
                .IsCollapsed(.Row) = False
            Else
                .IsCollapsed(.Row) = True
            End If
        End With
    End Sub
    ''' <summary>
    ''' On a right-click, the ledger entries are enabled by how deep the current row is. A blank
    ''' second-level code allows only the first-level ledger, and a blank fourth-level code also
    ''' allows the second-level ledger.
    ''' </summary>
    Private Sub flxBalance_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles flxBalance.MouseDown
        With flxBalance
            Select Case e.Button
                Case System.Windows.Forms.MouseButtons.Right

                    ' With only the header row present, the entries keep their previous state.
                    If (.Rows > 1) Then
                        If (Trim(.TextMatrix(.Row, clAstCode)) = "") Then
                            Me.AstBook_.Enabled = False
                            Me.AccBook_.Enabled = False
                        ElseIf (Trim(.TextMatrix(.Row, clAccCode)) = "") Then
                            Me.AstBook_.Enabled = True
                            Me.AccBook_.Enabled = False

                        Else
                            Me.AstBook_.Enabled = True
                            Me.AccBook_.Enabled = True

                        End If
                    End If

            End Select
        End With
    End Sub
    ''' <summary>
    ''' Highlights only the remainder cell of the hovered row and makes that row current, which is
    ''' the row the ledger handlers later read.
    ''' </summary>
    Private Sub flxBalance_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles flxBalance.MouseMove
        With flxBalance
            ' Nothing changes while the pointer stays in the same row. Row 0 (the header) and -1
            ' (outside the cells) are ignored.
            If .MouseRow = MouseRow_ Then Exit Sub
            If .MouseRow < 1 Then Exit Sub
            ' Restores the colours saved for the previously highlighted row. This is skipped on
            ' the first move, when MouseRow_ is still 0.
            If MouseRow_ >= 1 Then
                .Cell(CellPropertySettings.flexcpBackColor, MouseRow_, clRemained, MouseRow_, clRemained) = _
                System.Drawing.ColorTranslator.ToOle(OLDMouseRowBackColor_)
                .Cell(CellPropertySettings.flexcpForeColor, MouseRow_, clRemained, MouseRow_, clRemained) = _
                System.Drawing.ColorTranslator.ToOle(OLDMouseRowForeColor_)
            End If
            MouseRow_ = .MouseRow
            .Select(MouseRow_, clRemained)
            ' The new row's colours are saved before they are overwritten, so that the next move
            ' can put them back.
            OLDMouseRowBackColor_ = _
            System.Drawing.ColorTranslator.FromOle(.Cell(CellPropertySettings.flexcpBackColor, MouseRow_, clRemained, MouseRow_, clRemained))
            OLDMouseRowForeColor_ = _
            System.Drawing.ColorTranslator.FromOle(.Cell(CellPropertySettings.flexcpForeColor, MouseRow_, clRemained, MouseRow_, clRemained))
            .Cell(CellPropertySettings.flexcpBackColor, MouseRow_, clRemained, MouseRow_, clRemained) = _
            System.Drawing.ColorTranslator.ToOle(MouseRowBackColor_)
            .Cell(CellPropertySettings.flexcpForeColor, MouseRow_, clRemained, MouseRow_, clRemained) = _
            System.Drawing.ColorTranslator.ToOle(MouseRowForeColor_)
            ' Moving Row and Col here is what makes flxBalance.Row follow the pointer rather than
            ' only the clicks.
            If MouseRow_ <> 0 Then
                .Row = .MouseRow
                .Col = .MouseCol
            End If

            If .MouseRow = MouseRow_ Then Exit Sub
            If .MouseRow = -1 Then Exit Sub
            MouseRow_ = Val(Str(MouseRow_))
            If MouseRow_ <> 0 Then
                .Cell(CellPropertySettings.flexcpBackColor, MouseRow_, clRemained, MouseRow_, clRemained) = _
                System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.White)
            End If
            MouseRow_ = .MouseRow

            If MouseRow_ <> 0 Then
                .Cell(CellPropertySettings.flexcpBackColor, MouseRow_, clRemained, MouseRow_, clRemained) = _
                RGB(230, 255, 230)
            End If


        End With
    End Sub

    ''' <summary>
    ''' Recomputes the running credit, running debit and absolute difference up to the newly
    ''' selected row, and writes them to rows 3 to 5 of flxResult.
    ''' </summary>
    Private Sub flxBook_AfterRowColChange(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RangeEventArgs) Handles flxBook.AfterRowColChange

        Dim TotDebt_ As Double
        Dim TotCred_ As Double
        TotCred_ = Remaiend(flxBook, e.NewRange.r1, Four_Cols.RemCred_)
        TotDebt_ = Remaiend(flxBook, e.NewRange.r1, Four_Cols.RemDebt_)
        ' Remaiend returns an empty string when the row is past the end, and Option Strict Off
        ' converts its result to Double here.
        flxResult.TextMatrix(3, 1) = TotCred_
        flxResult.TextMatrix(4, 1) = TotDebt_
        ' For example, a running debit of 30 and a running credit of 100 show 70.
        flxResult.TextMatrix(5, 1) = Math.Abs(TotDebt_ - TotCred_)
    End Sub

    Private Sub flxBook_BeforeEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles flxBook.BeforeEdit

        ' Cancelling every edit keeps flxBook read-only, and flxResult below is handled the same
        ' way.
        e.Cancel = True

    End Sub

    Private Sub flxResult_BeforeEdit1(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles flxResult.BeforeEdit
        e.Cancel = True
    End Sub

    ''' <summary>
    ''' Centres the form on frmMain and sets the default range from the start of the current year to
    ''' today.
    ''' </summary>
    Private Sub frmDocument_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim FMDIMain1 As InvAcc.frmMain = System.Windows.Forms.Application.OpenForms.Item("frmMain")
        mduRS.SetFormToCenter(FMDIMain1, Me)
        Me.SDocDate.Text = DateConvert.NtoD(Pub1.objYear.StartDate)
        Me.EDocDate.Text = Pub1.curDate
        With flxBalance
            ' Description columns start hidden; cmdStrech toggles them.
            .ColHidden(clTolDesc) = True
            .ColHidden(clAstDesc) = True
            .ColHidden(clAccDesc) = True
            .BackColor = System.Drawing.ColorTranslator.FromOle(backcolor_)
            .ForeColor = System.Drawing.ColorTranslator.FromOle(forecolor_)

        End With
        flxBook.ColHidden(clRemained) = True
    End Sub
    
    ''' <summary>
    ''' Rebuilds flxBalance for the date range. The dates are numeric forms from DateConvert.DtoN,
    ''' and AllDoc_ is sent as 1 or 0.
    ''' </summary>
    Public Sub LoadData(ByRef AllDoc_ As Boolean, ByRef FromDate_ As Integer, ByRef ToDate As Integer)
        Dim i As Short
        Dim NextCol_ As Short = 1

        On Error GoTo Err_Renamed

        Me.Cursor = Windows.Forms.Cursors.WaitCursor


        With flxBalance
            ' Redraw stays off while the rows and subtotals are built, and is restored after the
            ' loop.
            .Redraw = 0
            ' Old subtotal rows must be removed before reloading, or they would remain among the
            ' new data.
            .Subtotal(C1.Win.C1FlexGrid.AggregateEnum.Clear)
            Dim MySQL_ As String = "" & _
            " dbo.A_fnDocumentBalance (" & Trim(FromDate_) & "," & ToDate & "," _
            & IIf(AllDoc_, "1", "0") & " )" & " "

            ' If the report fails, the code jumps to Err_Report and skips the ADO and VB error
            ' checks.
            If Not Tools.ReportFGOLE(MySQL_, flxBalance, , False, True, , , NextCol_ + 1) Then
                GoTo Err_Report
            End If


            .SubtotalPosition = C1.Win.C1FlexGrid.SubtotalPositionEnum.AboveData
            .TreeColor = System.Drawing.Color.Red
            ' Adds summed remainder rows above each group of first-level codes, then above each
            ' group of second-level codes. The caption text replaces the code in the group column.
            .Subtotal(C1.Win.C1FlexGrid.AggregateEnum.Sum, 1, clTolCode, clRemained, "Total %s")
            .Subtotal(C1.Win.C1FlexGrid.AggregateEnum.Sum, 1, clAstCode, clRemained, "Total %s")
            ' Restricted merging lets equal adjacent codes and descriptions merge only within
            ' their parent column's span.
            .MergeCells = C1.Win.C1FlexGrid.Classic.MergeSettings.flexMergeRestrictColumns
            .MergeCol(clTolDesc) = True
            .MergeCol(clAstDesc) = True
            .MergeCol(clTolCode) = True
            .MergeCol(clAstCode) = True
            Dim Remained_ As Double
            Dim MyCode_ As String
            Dim Desc_ As String
            Dim Sub_ As Short
            For i = 1 To .Rows - 1 Step 1
                ' Each remainder must be numeric here. A negative value becomes its absolute value
                ' plus a suffix, a positive value keeps its text plus a different suffix, and zero
                ' becomes a fixed label. For example, -250 becomes 250 followed by the first
                ' suffix.
                If CDbl(.TextMatrix(i, clRemained)) < 0 Then
                    .TextMatrix(i, clRemained) = (CDbl(-1 * CDbl(.TextMatrix(i, clRemained)))) & "بد"
                Else
                    If CDbl(.TextMatrix(i, clRemained)) > 0 Then
                        .TextMatrix(i, clRemained) = (Trim(.TextMatrix(i, clRemained))) & "بس"
                    Else
                        .TextMatrix(i, clRemained) = ("بي حساب")
                    End If
                End If
                ' A blank second-level code identifies a first-level subtotal row. The caption
                ' word Total is cut from the code cell so that only the group value remains, for
                ' example "Total 12" gives 12. That value is converted to Double and written back
                ' after a label, and the row starts collapsed.
                If Trim(.TextMatrix(i, clAstCode)) = "" Then
                    MyCode_ = (Trim(.TextMatrix(i, clTolCode)))
                    Desc_ = "Total"
                    Sub_ = 1
                    Remained_ = CutPert(MyCode_, Desc_, Sub_)
                    .TextMatrix(i, clTolCode) = "تراز كل : " & (Remained_)
                    .IsCollapsed(i) = True
                ElseIf Trim(.TextMatrix(i, clAccCode)) = "" Then
                    Desc_ = (Trim(.TextMatrix(i, clAstCode)))
                    MyCode_ = "Total"
                    Sub_ = 1
                    Remained_ = CutPert(Desc_, MyCode_, Sub_)
                    .TextMatrix(i, clAstCode) = "تراز معين : " & (Remained_)
                    .IsCollapsed(i) = True
                End If
            Next i
            .Redraw = 1
            ' Columns are resized after the suffixes and labels are written, so the widths fit the
            ' final text.
            .AutoSize(0, .Cols - 1)
        End With

        Me.Cursor = Windows.Forms.Cursors.Default
        Exit Sub
Err_Renamed:
        Dim Res_ As Boolean
        If Not SQLLib.CheckAdoErr(Err, NextCol_) Then
            If Not SQLLib.CheckVBErr(NextCol_) Then
                SQLLib.PushErr("CmdSave: Unknown Error! ", NextCol_)
            End If
        End If
' The report-failure path joins here and only records the generic failure.
Err_Report:
        SQLLib.PushErr("CmdSAve: Can't Complete The Operations!", NextCol_)
        Res_ = False
        DevTools.QueryErrors(Res_)
        Me.Cursor = Windows.Forms.Cursors.Default
    End Sub
    ''' <summary>
    ''' Starts a drag of the frmShieft splitter: it records the pointer X and freezes both grids'
    ''' redrawing until the mouse is released.
    ''' </summary>
    Private Sub frmShieft_MouseDown(ByRef Button As Short, ByRef Shift As Short, ByRef x As Single, ByRef Y As Single)
        MouseDown_ = True
        PereviousX = x
        flxBalance.Redraw = CType(0, C1.Win.C1FlexGrid.Classic.RedrawSettings)
        flxBook.Redraw = CType(0, C1.Win.C1FlexGrid.Classic.RedrawSettings)
    End Sub

    Private Sub frmShieft_MouseMove(ByRef Button As Short, ByRef Shift As Short, ByRef x As Single, ByRef Y As Single)
        If (MouseDown_) Then
            ' Works in twips. The move is applied only while flxBalance's new left edge stays
            ' below 13680 and flxBook's new width stays above 1000.
            If ((Microsoft.VisualBasic.Compatibility.VB6.PixelsToTwipsX(flxBalance.Left) + x - PereviousX < 13680) And _
                 (Microsoft.VisualBasic.Compatibility.VB6.PixelsToTwipsX(flxBook.Width) + x - PereviousX) > 1000) Then
                ' Moving right by d shifts the splitter and flxBalance's left edge by d, shrinks
                ' flxBalance by d, and widens flxBook and flxResult by d, so the total span stays
                ' the same.
                frmShieft.Left = Microsoft.VisualBasic.Compatibility.VB6.TwipsToPixelsX(Microsoft.VisualBasic.Compatibility.VB6.PixelsToTwipsX(frmShieft.Left) + x - PereviousX)
                flxBalance.Left = Microsoft.VisualBasic.Compatibility.VB6.TwipsToPixelsX(Microsoft.VisualBasic.Compatibility.VB6.PixelsToTwipsX(flxBalance.Left) + x - PereviousX)
                flxBalance.Width = Microsoft.VisualBasic.Compatibility.VB6.TwipsToPixelsX(Microsoft.VisualBasic.Compatibility.VB6.PixelsToTwipsX(flxBalance.Width) + PereviousX - x)
                flxBook.Width = Microsoft.VisualBasic.Compatibility.VB6.TwipsToPixelsX(Microsoft.VisualBasic.Compatibility.VB6.PixelsToTwipsX(flxBook.Width) + x - PereviousX)
                flxResult.Width = Microsoft.VisualBasic.Compatibility.VB6.TwipsToPixelsX(Microsoft.VisualBasic.Compatibility.VB6.PixelsToTwipsX(flxResult.Width) + x - PereviousX)
            End If
        End If

    End Sub
    ''' <summary>
    ''' Ends the drag and turns redrawing back on for both grids.
    ''' </summary>
    Private Sub frmShieft_MouseUp(ByRef Button As Short, ByRef Shift As Short, ByRef x As Single, ByRef Y As Single)
        MouseDown_ = False
        PereviousX = 0
        flxBalance.Redraw = CType(1, C1.Win.C1FlexGrid.Classic.RedrawSettings)
        flxBook.Redraw = CType(1, C1.Win.C1FlexGrid.Classic.RedrawSettings)
    End Sub

    Private Sub SDocDate_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles SDocDate.KeyPress
        Dim KeyAscii As Short = AscW(eventArgs.KeyChar)
        Call Tools.PrgKeyPress(KeyAscii, mduRS.KeyMode.KeyNum)
        eventArgs.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub ssdoctype_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles ssdoctype.KeyPress
        Dim KeyAscii As Short = AscW(eventArgs.KeyChar)
        Dim Index As Short = ssdoctype.GetIndex(eventSender)
        ' This field accepts any key class, unlike the numeric date boxes.
        Call Tools.PrgKeyPress(KeyAscii, mduRS.KeyMode.KeyAll)
        eventArgs.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Removes the first case-insensitive occurrence of strCutable found at or after Start_, and
    ''' trims the result. For example, "Total 101" with "Total" gives Ind_ 1, and Right keeps
    ''' 9+1-1-5 = 4 characters, " 101", which trims to "101". If no match is found, or Start_ is not
    ''' positive, the text is returned unchanged.
    ''' </summary>
    Function CutPert(ByRef strBase As String, ByRef strCutable As String, Optional ByRef Start_ As Short = 1) As String
        CutPert = strBase
        Dim Ind_ As Short
        If Start_ > 0 Then
            Ind_ = InStr(Start_, strBase, strCutable, CompareMethod.Text)
        End If
        If Ind_ > 0 Then
            CutPert = Trim(Strings.Left(strBase, Ind_ - 1) & Strings.Right(strBase, Len(strBase) + 1 - Ind_ - Len(strCutable)))
        End If
    End Function

    ''' <summary>
    ''' Writes the first argument of each pair into column 0 and the second into column 1 of rows 0
    ''' to 5, after clearing the whole grid so that shorter calls leave blanks.
    ''' </summary>
    Public Sub FillDescFlex(Optional ByRef Col01_ As String = "", Optional ByRef Col02_ As String = "", _
    Optional ByRef Col11_ As String = "", Optional ByRef Col12_ As String = "", _
    Optional ByRef Col21_ As String = "", Optional ByRef Col22_ As String = "", _
    Optional ByRef Col31_ As String = "", Optional ByRef Col32_ As String = "", _
    Optional ByRef Col41_ As String = "", Optional ByRef Col42_ As String = "", _
    Optional ByRef Col51_ As String = "", Optional ByRef Col52_ As String = "")
        With flxResult
            Clear_flxResult()
            .TextMatrix(R_Desc, 0) = Col01_
            .TextMatrix(R_Desc + 1, 0) = Col11_
            .TextMatrix(R_Desc + 2, 0) = Col21_
            .TextMatrix(R_Desc + 3, 0) = Col31_
            .TextMatrix(R_Desc + 4, 0) = Col41_
            .TextMatrix(R_Desc + 5, 0) = Col51_

            .TextMatrix(R_Desc, 1) = Col02_

            .TextMatrix(R_Desc + 1, 1) = Col12_

            .TextMatrix(R_Desc + 2, 1) = Col22_

            .TextMatrix(R_Desc + 3, 1) = Col32_

            .TextMatrix(R_Desc + 4, 1) = Col42_

            .TextMatrix(R_Desc + 5, 1) = Col52_
        End With

    End Sub
    ''' <summary>
    ''' Sums rows 1 to flxRow_ of the column chosen by CurCred_ and returns the sum as text. Row 0
    ''' is the header. A row past the end returns an empty string.
    ''' </summary>
    Public Function Remaiend(ByRef flx_ As C1FlexGridClassic, ByRef flxRow_ As Integer, ByRef CurCred_ As Four_Cols) As String
        Remaiend = ""
        Dim i As Short
        Dim TotCred_ As Double = 0
        Dim TotDebt_ As Double = 0
        Dim TotRemained_ As Double = 0
        With flx_
            If flxRow_ > .Rows - 1 Then
                Exit Function
            End If
            ' RemCred_ and RemDebt_ sum the same columns as Cred_ and Debt_. They differ only in
            ' the rows callers pass: the current row rather than the last one.
            For i = 1 To flxRow_ Step 1
                Select Case CurCred_
                    Case Four_Cols.Cred_


                        TotCred_ += CDbl(.TextMatrix(i, B_Cred))
                    Case Four_Cols.Debt_


                        TotDebt_ += CDbl(.TextMatrix(i, B_Debt))
                    Case Four_Cols.RemCred_


                        TotRemained_ += CDbl(.TextMatrix(i, B_Cred))
                    Case Four_Cols.RemDebt_


                        TotRemained_ += CDbl(.TextMatrix(i, B_Debt))
                    Case Four_Cols.RRemained_


                        ' Credit adds and debit subtracts. For example, credits of 100 and 0 and
                        ' debits of 0 and 30 give 70.
                        TotRemained_ += CDbl(.TextMatrix(i, B_Cred))
                        TotRemained_ -= CDbl(.TextMatrix(i, B_Debt))
                End Select
            Next i
            Select Case CurCred_

                Case Four_Cols.Cred_
                    Remaiend = CStr(TotCred_)
                Case Four_Cols.Debt_
                    Remaiend = CStr(TotDebt_)
                Case Four_Cols.RemCred_
                    Remaiend = CStr(TotRemained_)
                Case Four_Cols.RemDebt_
                    Remaiend = CStr(TotRemained_)
                Case Four_Cols.RRemained_

                    ' Only the magnitude is returned, so the side of the balance is not kept in
                    ' this value.
                    Remaiend = CStr(Math.Abs(TotRemained_))
            End Select
        End With
    End Function

    ''' <summary>
    ''' Blanks every cell of flxResult, including the label column.
    ''' </summary>
    Public Sub Clear_flxResult()
        Dim i, Fgi As Short
        With flxResult
            For i = 0 To .Rows - 1

                For Fgi = 0 To .Cols - 1

                    .TextMatrix(i, Fgi) = ""
                Next Fgi
            Next i
        End With
    End Sub
    ''' <summary>
    ''' A right-click on the form attaches contextMenuBalance_ as the form's context menu.
    ''' </summary>
    Private Sub frmDocument_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        Select Case e.Button
            Case System.Windows.Forms.MouseButtons.Right
                Me.ContextMenuStrip = contextMenuBalance_

        End Select
    End Sub
End Class
