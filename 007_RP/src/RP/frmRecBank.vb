' Maintains the RecBank table through the fgList grid. On load the table is read into the grid
' with an extra Flag column fixed at NOEDIT. The buttons and grid handlers then mark rows as ADD,
' EDIT or DELETE in that hidden column. Save_Form turns each marked row into an INSERT, UPDATE or
' DELETE inside one transaction and reloads. ReportFG_ThisForm is the shared loader, copying query
' columns into grid cells by matching grid column names.
Option Strict Off
Option Explicit On
Imports JMPUB
Imports JMPUB.SQLLib
Imports JMPUB.mduRS
Namespace RP
Friend Class frmRecBank
	Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Grid column positions; they must match the grid's layout, because the loader fills cells by
    ''' column name while the rest of the form uses these numbers. Column 2 holds the bankcode key
    ''' and column 3 the row-state flag.
    ''' </summary>
    Const clRowId As Short = 0
    Const clBaseDesc As Short = 1
    Const clidBase As Short = 2
    Const clFlag As Short = 3
    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        Dim Index As Short = Command1.GetIndex(eventSender)
        
        If Index = 0 Then
            'Exit
            Me.Close()

        ElseIf Index = 1 Then
            'Save
            Save_Form()

        ElseIf Index = 2 Then
            'Recovery
            Recovery_Form()

        ElseIf Index = 3 Then
            'ADD
            fgList.Rows = fgList.Rows + 1
            ' The new row becomes current, so a following Delete targets it. Its id cell stays
            ' blank, so Save_Form inserts it rather than updating.
            fgList.Row = fgList.Rows - 1
            fgList.TextMatrix(fgList.Row, clFlag) = "ADD"
            fgList.Refresh()

        ElseIf Index = 4 Then
            'DELETE
            fgList.RowHidden(fgList.Row) = True
            ' The row is only hidden, not removed, so Save_Form still visits it. A deleted row
            ' with a blank id was never stored and is skipped there.
            fgList.TextMatrix(fgList.Row, clFlag) = "DELETE"

        End If

    End Sub
    ''' <summary>
    ''' Walks data rows 1 onward (row 0 is the header) and picks a statement from flag and id. For
    ''' example, EDIT with id 5 gives UPDATE ... WHERE bankcode=5. EDIT or ADD with a blank id gives
    ''' an INSERT. Rows with NOEDIT, a blank flag or any other flag are skipped.
    ''' </summary>
    Private Sub Save_Form()
        On Error GoTo Errhandler
        Dim Strsql, ErrTitleStr As String
        Dim Ret, ErrLevel As Short
        ' Starts True because the transaction is opened on the next lines. It is cleared after the
        ' commit, so an error during the message or the reload does not try to roll back a
        ' committed transaction.
        Dim IsTransStart As Boolean = True
        Dim i As Integer
        Dim MyTran As SqlClient.SqlTransaction
        MyTran = MyCn.BeginTransaction()

        For i = 1 To fgList.Rows - 1
            If fgList.TextMatrix(i, clFlag) = "NOEDIT" Then
                GoTo CONTINUE_NEXT_ROW
            ElseIf fgList.TextMatrix(i, clFlag) = "DELETE" And fgList.TextMatrix(i, clidBase) = "" Then
                GoTo CONTINUE_NEXT_ROW
            ElseIf fgList.TextMatrix(i, clFlag) = "DELETE" And fgList.TextMatrix(i, clidBase) <> "" Then
                Strsql = "DELETE From RecBank Where bankcode=" & fgList.TextMatrix(i, clidBase)
                SQLLib.ExecuteX(Strsql, False, 200, False, True, 0, MyTran)

            ElseIf fgList.TextMatrix(i, clFlag) = "EDIT" And fgList.TextMatrix(i, clidBase) <> "" Then

                ' Quotes are doubled so a name containing an apostrophe stays a single SQL string
                ' literal.
                Strsql = "UPDATE RecBank SET  " & _
                         "BankName" & "='" & Replace(fgList.TextMatrix(i, clBaseDesc), "'", "''") & "'  " & _
                         "WHERE bankcode=" & fgList.TextMatrix(i, clidBase)
                SQLLib.ExecuteX(Strsql, False, 200, False, True, 0, MyTran)

            ElseIf (fgList.TextMatrix(i, clFlag) = "EDIT" Or fgList.TextMatrix(i, clFlag) = "ADD") And fgList.TextMatrix(i, clidBase) = "" Then

                ' Only BankName is supplied. The row's bankcode appears in the grid after the
                ' reload that follows the commit.
                Strsql = "INSERT RecBank(BankName) Values ('" & Replace(fgList.TextMatrix(i, clBaseDesc), "'", "''") & "')"
                SQLLib.ExecuteX(Strsql, False, 200, False, True, 0, MyTran)
            Else
                GoTo CONTINUE_NEXT_ROW
            End If

CONTINUE_NEXT_ROW:
        Next i


        MyTran.Commit()
        IsTransStart = False

        MsgBox(".اطلاعات ثبت گرديد", MsgBoxStyle.MsgBoxRight)
        ' The reload resets every flag to NOEDIT, so saving again does not repeat these
        ' statements.
        Recovery_Form()

Exit Sub
Errhandler:

        If SQLLib.CheckAdoErr(Err, ErrLevel, False) = False Then
            If SQLLib.CheckVBErr(ErrLevel) = False Then
                ErrTitleStr = "CmdSave: Unknown Error! "
                SQLLib.PushErr(ErrTitleStr, ErrLevel)
            End If
        End If
        ' Any failed statement undoes the rows already written in this pass.
        If IsTransStart = True Then
            MyTran.Rollback()
            IsTransStart = False
        End If
        ErrTitleStr = "CmdSave: Can't Complete The Operations!"
        SQLLib.PushErr(ErrTitleStr, ErrLevel)
        DevTools.QueryErrors(False)
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub
    ''' <summary>
    ''' Empties the grid down to its header row and reloads it, discarding all unsaved marks.
    ''' </summary>
    Private Sub Recovery_Form()

        fgList.Rows = 1
        Dim STR As String

        STR = "Select *,'NOEDIT' as Flag From RecBank"
        Call ReportFG_ThisForm(STR, fgList, "", False, False, False, -1, 1)


    End Sub


    Private Sub fgList_AfterEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles fgList.AfterEdit
        ' Any edit overwrites the flag with EDIT, including on an ADD row. Save_Form treats EDIT
        ' with a blank id as an insert, so a new row still gets inserted.
        fgList.TextMatrix(e.Row, clFlag) = "EDIT"
    End Sub

    Private Sub fgList_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles fgList.KeyDown

        ' The Insert key adds a row without setting its flag. The row is saved only if a later
        ' edit marks it EDIT.
        If e.KeyCode = System.Windows.Forms.Keys.Insert Then
            fgList.Rows = fgList.Rows + 1
            fgList.TopRow = fgList.Rows - 1
            fgList.Row = fgList.Rows - 1
        End If


    End Sub
    Private Sub fgList_KeyPressEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.KeyPressEditEventArgs) Handles fgList.KeyPressEdit

        Select Case e.Col
            Case clidBase

                PrgKeyPress(AscW(e.KeyChar), KeyMode.ALL)
        End Select


    End Sub


    Private Sub frmRecBankNew_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Call CntFrm(Me)
        Dim strsql As String
        ' The constant Flag column gives every loaded row NOEDIT, so it is ignored on save until
        ' changed.
        strsql = "Select *,'NOEDIT' as Flag From RecBank"
        Call ReportFG_ThisForm(strsql, fgList, "", False, False, False, -1, 1)
        With fgList
            .ColHidden(clidBase) = True
            .ColHidden(clFlag) = True

        End With
    End Sub

    ''' <summary>
    ''' Appends " Where " and Cluase when Cluase is not empty; both TableNameFlag branches build the
    ''' same text. For each result row it fills every grid column that has a name. A column named
    ''' RowId gets the running row number; any other name is looked up in the result row.
    ''' </summary>
    Private Function ReportFG_ThisForm(ByRef viewName As String, ByRef VSList As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic, Optional ByRef Cluase As String = "", Optional ByRef Append As Boolean = False, Optional ByRef TableNameFlag As Boolean = True, Optional ByRef UseSecondCnn As Boolean = False, Optional ByVal pTimeOut As Short = -1, Optional ByRef ErrLevel As Short = 1) As Boolean
        On Error GoTo Errhandler
        Dim RS As DataTable
        Dim Strsql As String
        Dim StartRow As Short
        Dim RowIdx As Integer
        Dim CellText As String
        Dim ColIdx As Integer
        Dim ErrTitleStr As String

        ' Without Append, data starts at row 1. With Append and 5 rows present, StartRow is 4 and
        ' writing starts at row 5.
        If Not Append Then
            StartRow = 0
        Else
            StartRow = VSList.Rows - 1
        End If

        If TableNameFlag Then
            Strsql = viewName & IIf(Cluase = "", "", " Where " & Cluase)
        Else
            Strsql = viewName & IIf(Cluase = "", "", " Where " & Cluase)
        End If

        If UseSecondCnn Then
            RS = SQLLib.SelectX(Strsql, Nothing, "", True, 0, 200, True, False, 3600)
        Else
            RS = SQLLib.SelectX(Strsql, Nothing, "", True, 0, 200, False, False, 3600)
        End If

        ' Example: 3 result rows without Append sets Rows to 4, fills rows 1 to 3, and leaves
        ' RowIdx at 4 for the final Rows assignment.
        VSList.Rows = RS.Rows.Count + StartRow + 1
        RowIdx = 1 + StartRow
        For Each DR As DataRow In RS.Rows
            For ColIdx = 0 To VSList.Cols - 1
                If Trim(VSList.ColumnCollection(ColIdx).Name) <> "" Then
                    If Trim(VSList.ColumnCollection(ColIdx).Name) = "RowId" Then
                        VSList(RowIdx, ColIdx) = RowIdx
                    Else
                        ' Null values become empty text. A grid column name missing from the
                        ' result raises an error that lands in the handler.
                        If Not IsDBNull(DR(Trim(VSList.ColumnCollection(ColIdx).Name))) Then
                            CellText = Trim(CStr(DR(Trim(VSList.ColumnCollection(ColIdx).Name))))
                            VSList.Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpText, RowIdx, ColIdx, RowIdx, ColIdx) = CellText
                        Else
                            VSList.Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpText, RowIdx, ColIdx, RowIdx, ColIdx) = ""
                        End If
                    End If
                End If
            Next ColIdx
            RowIdx = RowIdx + 1
        Next
        RS.Dispose()
        VSList.Rows = RowIdx
        ' Only the success path returns True. After the handler runs, the function ends and
        ' returns the default False.
        Return True

Errhandler:

        If SQLLib.CheckAdoErr(Err, ErrLevel, False) = False Then
            If SQLLib.CheckVBErr(ErrLevel) = False Then
                ErrTitleStr = "CmdLoad: Unknown Error! "
                SQLLib.PushErr(ErrTitleStr, ErrLevel)
            End If
        End If
        ErrTitleStr = "CmdLoad: Can't Complete The Operations!"
        SQLLib.PushErr(ErrTitleStr, ErrLevel)
        DevTools.QueryErrors(False)
    End Function

End Class
End Namespace
