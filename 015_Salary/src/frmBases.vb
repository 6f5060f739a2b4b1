' Lets the user maintain the p_Base rows of one BaseType, chosen by BaseKind, in the grid fgList.
' Loading fills the grid through ReportFG_ThisForm and marks every row NOEDIT in the hidden Flag
' column. Edits, the buttons and the Insert key then change that flag. Save_Form walks the rows
' inside one transaction and turns each flag into a DELETE, UPDATE or INSERT. It then commits and
' reloads through Recovery_Form.
Imports JMPUB
Imports JMPUB.Tools
Imports JMPUB.SQLLib
Imports JMPUB.mduRS
Imports C1.Win.C1FlexGrid

Friend Class frmBases
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Grid column indices used with TextMatrix; they must match the grid's column layout, and on
    ''' load columns 4 and 5 (clidBase, clFlag) are hidden.
    ''' </summary>
    Const clBaseCode As Short = 0
    Const clBaseDesc As Short = 1
    Const clMinVal As Short = 2
    Const clMaxVal As Short = 3
    Const clidBase As Short = 4
    ''' <summary>
    ''' Flag holds the row state: NOEDIT from the query, and ADD, EDIT or DELETE set by the handlers
    ''' below; Save_Form acts only on these.
    ''' </summary>
    Const clFlag As Short = 5


    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        ' Index 2 reloads from the database, discarding any unsaved grid changes.
        Select Case Command1.GetIndex(eventSender)
            Case 0
                Me.Close()
            Case 1
                Save_Form()
            Case 2
                Recovery_Form()

            Case 3 'Add Row
                fgList.Rows = fgList.Rows + 1

                fgList.Row = fgList.Rows - 1
                ' Marked ADD so the new row is inserted on save even if no cell is edited; editing
                ' a cell later turns the flag into EDIT, which still inserts because idBase is
                ' empty.
                fgList.TextMatrix(fgList.Row, clFlag) = "ADD"
                fgList.Refresh()

            Case 4 ' Delete Row
                ' The row is hidden rather than removed so Save_Form still sees it and can issue
                ' the DELETE; a never-saved row with empty idBase is simply skipped.
                fgList.RowHidden(fgList.Row) = True
                fgList.TextMatrix(fgList.Row, clFlag) = "DELETE"

        End Select
    End Sub

    Private Function SqlText(ByVal value As String) As String
        ' Doubles single quotes so text can sit inside a SQL string literal, e.g. O'Neil becomes
        ' O''Neil.
        Return Replace(value, "'", "''")
    End Function

    Private Function SqlNumber(ByVal value As String) As String
        ' Digits-only text is returned bare as a numeric literal and anything else is quoted: "12"
        ' gives 12, "1a" gives '1a', "-5" gives '-5', and empty gives ''.
        If value = "" Then Return "''"
        For Each ch As Char In value
            If ch < "0"c OrElse ch > "9"c Then Return "'" & SqlText(value) & "'"
        Next
        Return value
    End Function

    Private Sub Save_Form()
        Dim mSQLLine As String
        Dim mRecordAdded As Boolean = True
        Dim I As Integer
        ' Every statement of one save runs on this transaction, and nothing is committed until the
        ' whole loop has finished.
        Dim Tran As SqlClient.SqlTransaction = Pub1.MyCn.BeginTransaction
        ' Row 0 is the header, so data rows start at 1.
        For I = 1 To fgList.Rows - 1

            If fgList.TextMatrix(I, clFlag) = "NOEDIT" Then
                GoTo Next_I
            ElseIf fgList.TextMatrix(I, clFlag) = "DELETE" And fgList.TextMatrix(I, clidBase) = "" Then
                GoTo Next_I
            ElseIf fgList.TextMatrix(I, clFlag) = "DELETE" And fgList.TextMatrix(I, clidBase) <> "" Then

                mSQLLine = "DELETE From p_Base" & " " & _
                        "Where idbase=" & SqlNumber(fgList.TextMatrix(I, clidBase))
                ExecuteX(mSQLLine, False, 200, False, True, 0, Tran)
            ElseIf fgList.TextMatrix(I, clFlag) = "EDIT" And fgList.TextMatrix(I, clidBase) <> "" Then
                ' BaseCode is left out because BeforeEdit locks that cell once idBase exists; an
                ' empty MinVal or MaxVal is written as NULL, and any other value as a quoted
                ' string.
                mSQLLine = "UPDATE p_Base SET " & _
                            " BaseDesc='" & SqlText(fgList.TextMatrix(I, clBaseDesc)) & "' , MinVal=" & IIf(fgList.TextMatrix(I, clMinVal) = "", "NULL", "'" & SqlText(fgList.TextMatrix(I, clMinVal)) & "'") & "  " & _
                            ", MaxVal=" & IIf(fgList.TextMatrix(I, clMaxVal) = "", "NULL", "'" & SqlText(fgList.TextMatrix(I, clMaxVal)) & "'") & " " & _
                            " WHERE idBase=" & SqlNumber(fgList.TextMatrix(I, clidBase))
                ExecuteX(mSQLLine, False, 200, False, True, 0, Tran)
            ElseIf (fgList.TextMatrix(I, clFlag) = "EDIT" Or fgList.TextMatrix(I, clFlag) = "ADD") And fgList.TextMatrix(I, clidBase) = "" Then
                ' BaseType comes from BaseKind, so the new row falls inside this form's filtered
                ' reload; an empty BaseCode becomes NULL.
                mSQLLine = "INSERT p_Base(" & _
                             " BaseType,MinVal,MaxVal,BaseCode,BaseDesc)" & _
                             " Values(" & BaseKind & ", " & _
                             IIf(fgList.TextMatrix(I, clMinVal) = "", "NULL", "'" & SqlText(fgList.TextMatrix(I, clMinVal)) & "'") & ", " & _
                             IIf(fgList.TextMatrix(I, clMaxVal) = "", "NULL", "'" & SqlText(fgList.TextMatrix(I, clMaxVal)) & "'") & "," & _
                             IIf(fgList.TextMatrix(I, clBaseCode) = "", "NULL", SqlNumber(fgList.TextMatrix(I, clBaseCode))) & " ,'" & _
                             SqlText(fgList.TextMatrix(I, clBaseDesc)) & "')"
                ExecuteX(mSQLLine, False, 200, False, True, 0, Tran)
            End If
Next_I:
        Next I
        ' The reload after the commit gives new rows their idBase and resets every flag to NOEDIT.
        Tran.Commit()
        mRecordAdded = False
        MsgBox(".اطلاعات ثبت گرديد", MsgBoxStyle.MsgBoxRight)
        Recovery_Form()

    End Sub

    Private Sub Recovery_Form()
        ' Keeping only the header row lets ReportFG_ThisForm, called without Append, refill from
        ' row 1.
        fgList.Rows = 1
        ' The literal 'NOEDIT' column fills Flag; Str puts a leading space before a non-negative
        ' number, which is harmless in the WHERE clause.
        ReportFG_ThisForm("Select BaseType,BaseCode,BaseDesc,idBase,idGradCode,Expyear,Descr,Groupcode,cast(MinVal as varchar(10) ) as MinVal,cast(Maxval as varchar(10)) as Maxval,'NOEDIT' as Flag From P_Base", fgList, " BaseType = " & Str(BaseKind))
    End Sub

    Private Sub fgList_AfterEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles fgList.AfterEdit
        ' Any completed edit marks the row EDIT, including rows that were flagged ADD.
        fgList.TextMatrix(e.Row, clFlag) = "EDIT"
    End Sub



    Private Sub fgList_BeforeEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles fgList.BeforeEdit
        ' BaseCode can be typed only on rows not yet saved, since the UPDATE never writes it.
        If e.Col = clBaseCode Then
            If fgList.TextMatrix(e.Row, clidBase) <> "" Then e.Cancel = True
        End If
    End Sub
 
    Private Sub fgList_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles fgList.KeyDown
        Select Case e.KeyCode
            Case System.Windows.Forms.Keys.Insert

                ' Unlike button 3, this leaves Flag empty, so the row is saved only if a cell edit
                ' later marks it EDIT.
                fgList.Rows = fgList.Rows + 1
                fgList.TopRow = fgList.Rows - 1
                fgList.Row = fgList.Rows - 1

        End Select

    End Sub

    Private Sub fgList_KeyPressEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.KeyPressEditEventArgs) Handles fgList.KeyPressEdit
        If e.Col = clBaseCode Then
            Dim KeyAscii As Integer = AscW(e.KeyChar)
            PrgKeyPress(KeyAscii, KeyMode.Digits)
            ' When PrgKeyPress zeroes KeyAscii the key is swallowed, limiting BaseCode input to
            ' what KeyMode.Digits allows.
            If KeyAscii = 0 Then e.Handled = True
        End If
    End Sub

    Private Sub frmBases_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        CntFrm(Me)
        ReportFG_ThisForm("Select  BaseType,BaseCode,BaseDesc,idBase,idGradCode,Expyear,Descr,Groupcode,cast(MinVal as varchar(10) ) as MinVal,cast(Maxval as varchar(10)) as Maxval,'NOEDIT' as Flag From P_Base", fgList, " BaseType = " & Str(BaseKind))

        With fgList
            .ColHidden(4) = True
            .ColHidden(5) = True
            ' Columns 2 and 3 are MinVal and MaxVal, which are shown only for the Shift kind.
            If BaseKind <> BaseKind.Shift Then
                .ColHidden(2) = True
                .ColHidden(3) = True
            Else
                .ColHidden(2) = False
                .ColHidden(3) = False
            End If

        End With
        ' A BaseKind not listed keeps the caption the form already has.
        Select Case BaseKind
            Case BaseKind.Title : Me.Text = "انواع حكم"
            Case BaseKind.SeparateReason : Me.Text = "علل انفصال"
            Case BaseKind.Bank : Me.Text = "بانكها"
            Case BaseKind.Arank : Me.Text = "رده استخدامي"
            Case BaseKind.Education : Me.Text = "رشته هاى تحصيلى"
            Case BaseKind.Service : Me.Text = "مسير سرويس"
            Case BaseKind.Office : Me.Text = "شناسايي واحدها"
            Case BaseKind.Job : Me.Text = "شناسايي مشاغل"
            Case BaseKind.CostCenter : Me.Text = "شناسايي مراكز هزينه"
            Case BaseKind.FinalDuty : Me.Text = "وضعيت نظام وظيفه"
            Case BaseKind.Certificate : Me.Text = " انواع مدارك تحصيلي"
            Case BaseKind.Shift : Me.Text = "شـيـفـت"
            Case BaseKind.Post : Me.Text = "پست سازماني"
        End Select

    End Sub
 
    ''' <summary>
    ''' Builds a combo list string from a copy of Pub1.ABranch, where each entry is "|  " followed
    ''' by InvCode, "●" and InvName; an empty table gives "".
    ''' </summary>
    Public Function BuildInvCombo() As String
        Dim Ds1 As DataTable
        Dim Dr1 As DataRow

        BuildInvCombo = ""
        Ds1 = Pub1.ABranch.Copy
        If Ds1.Rows.Count > 0 Then
            For Each Dr1 In Ds1.Rows
                BuildInvCombo = BuildInvCombo & "|  " & Dr1("InvCode") & "●" & Dr1("InvName")
            Next
        End If

    End Function

    ''' <summary>
    ''' Runs viewName plus an optional " Where " clause and writes the results into grid columns
    ''' matched by column Name; it returns True on success and False after an error.
    ''' </summary>
    Private Function ReportFG_ThisForm(ByRef viewName As String, ByRef VSList As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic, Optional ByRef Cluase As String = "", Optional ByRef Append As Boolean = False, Optional ByRef TableNameFlag As Boolean = True, Optional ByRef UseSecondCnn As Boolean = False, Optional ByVal pTimeOut As Short = -1, Optional ByRef ErrLevel As Short = 1) As Boolean

        'Input  : viewName   Is the Name Of the view that will create the recordset 
        '         VSList     Is a valid Vsflex grid
        '         Cluase     Is a sql condition that put after the Where Clause if exists.
        '         Append     Append data from last row of grid

        'Output : Return True if Recordset succesfully created and fill Grid 

        On Error GoTo ErrLoad
        Dim MTempRs As DataTable
        Dim StartRow As Short
        Dim mSqlLine As String
        Dim J As Integer
        Dim M As Integer
        Dim MSaveCellVal As String ' Used to save Cell value from database

        If Not Append Then
            StartRow = 0
        Else
            ' In append mode the fill starts on the current last row, just after the previous
            ' data.
            StartRow = VSList.Rows - 1
        End If

        If TableNameFlag Then
            mSqlLine = viewName & IIf(Cluase = "", "", " Where " & Cluase)
        Else
            mSqlLine = viewName & IIf(Cluase = "", "", " Where " & Cluase)
        End If

        If UseSecondCnn Then
            MTempRs = SelectX(mSqlLine, Nothing, "", True, 0, 200, True, False, 3600)
        Else
            MTempRs = SelectX(mSqlLine, Nothing, "", True, 0, 200, False, False, 3600)
        End If
        ' The grid is sized to the header, any kept rows and the fetched rows, e.g. 3 fetched rows
        ' without Append give 4 rows.
        VSList.Rows = MTempRs.Rows.Count + StartRow + 1
        M = 1 + StartRow

        For Each dr As DataRow In MTempRs.Rows
            For J = 0 To VSList.Cols - 1
                ' Columns with a blank Name stay empty, "RowId" gets the grid row number, and any
                ' other Name must exist in the result or the lookup jumps to ErrLoad.
                If Trim(VSList.ColumnCollection(J).Name) <> "" Then
                    If Trim(VSList.ColumnCollection(J).Name) = "RowId" Then
                        VSList(M, J) = M
                    Else
                        If Not IsDBNull(dr(Trim(VSList.ColumnCollection(J).Name))) Then
                            ' Values are trimmed, and DBNull becomes an empty cell.
                            MSaveCellVal = Trim(dr(Trim(VSList.ColumnCollection(J).Name)))
                            VSList.Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpText, M, J, M, J) = MSaveCellVal
                        Else
                            VSList.Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpText, M, J, M, J) = ""
                        End If
                    End If
                End If
            Next
            M = M + 1

        Next


        MTempRs.Dispose()

        ' M now equals StartRow + 1 + the fetched count, which matches the earlier sizing.
        VSList.Rows = M


        ReportFG_ThisForm = True
        Exit Function

ErrLoad:
        ' With ErrLevel above 0, the error goes to CheckAdoErr and then CheckVBErr, a generic
        ' message is pushed if neither accepts it, and a field-not-found message naming column J
        ' is always added; otherwise only Err.Description is shown.
        If ErrLevel > 0 Then
            If Not CheckAdoErr(Err, ErrLevel, False) Then
                If Not CheckVBErr(ErrLevel) Then
                    mSqlLine = "CmdSave: Unknown Error! "
                    PushErr(mSqlLine, ErrLevel)
                End If
            End If
            mSqlLine = "Field ( " & Trim(VSList.ColKey(J)) & " ) not Found "
            PushErr(mSqlLine, ErrLevel)
        Else
            MsgBox(Err.Description)
        End If

    End Function

    Private Sub fgList_AfterRowColChange(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RangeEventArgs) Handles fgList.AfterRowColChange
        ' Only the InvCode column gets the branch drop-down, and every other column has its list
        ' cleared.
        If fgList.ColumnCollection(e.NewRange.c1).Name = "InvCode" Then
            fgList.ComboList = BuildInvCombo()
        Else
            fgList.ComboList = ""
        End If
    End Sub

End Class
