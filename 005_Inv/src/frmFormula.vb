' Lets the user edit the I_GoodSource table in a grid. Load fills the grid and appends a blank
' entry row. Starting an edit in column 1 of that last row appends another blank row and gives the
' edited row the next ID. Save writes back every row except the trailing blank one. The NewRow
' flags, keyed by the ID in column 6, decide between UPDATE and INSERT; StartEdit sets them and
' Save resets them. Delete removes a row from the table at once, not at Save.
Imports JMPUB

Friend Class frmFormula
	Inherits DevExpress.XtraEditors.XtraForm
    ''' <summary>
    ''' Flags rows added in this session, indexed by the row's ID from column 6; it grows past 1000
    ''' when a new row's ID needs it.
    ''' </summary>
    Private NewRow(1000) As Boolean
    Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSave.Click
        Dim i As Integer
        Dim cmd As String
        Dim Name1 As String
        Dim strVaule As String
        Dim r As Integer
        ' Column names used to build the SQL. The UPDATE loop stops at index 4, so ID is written
        ' only by inserts.
        Dim A(5) As String
        Dim j As Short
        Dim failedIds As New System.Collections.Generic.List(Of Short)

        A(0) = "description"
        A(1) = "PreparWeek"
        A(2) = "AddPreparWeek"
        A(3) = "cof"
        A(4) = "PrepareDif"
        A(5) = "ID"

        ' Row 0 is the header, and Rows - 1 is the trailing blank entry row, so neither is saved.
        For i = 1 To fg_I_GoodSource.Rows - 2
            ' An ID above the array bound, or one not flagged, is an existing record. For example,
            ' ID 7 with NewRow(7) False becomes UPDATE ... WHERE ID=7.
            If CInt(Trim(fg_I_GoodSource.get_TextMatrix(i, 6))) > UBound(NewRow) OrElse NewRow(CShort(Trim(fg_I_GoodSource.get_TextMatrix(i, 6)))) = False Then

                strVaule = " SET "
                For j = 0 To 4
                    If (A(j) <> "") And Not IsDBNull((A(j))) Then
                        If IsNothing((fg_I_GoodSource.get_TextMatrix(i, fg_I_GoodSource.get_ColIndex(A(j))))) Then Continue For
                        ' The first column is added without a comma, giving " SET description='x'
                        ' , PreparWeek=3".
                        strVaule = strVaule & IIf(strVaule = " SET ", "", " , ") & A(j) & "="
                        If Type.GetTypeCode(fg_I_GoodSource.get_ColDataType(fg_I_GoodSource.get_ColIndex(A(j)))) = TypeCode.String Then
                            ' Apostrophes are doubled so that a'b becomes 'a''b' inside the
                            ' literal.
                            strVaule = strVaule & "'" & IIf(IsDBNull((fg_I_GoodSource.get_TextMatrix(i, fg_I_GoodSource.get_ColIndex(A(j))))), " ", Replace(fg_I_GoodSource.get_TextMatrix(i, fg_I_GoodSource.get_ColIndex(A(j))), "'", "''")) & "' "
                        Else
                            strVaule = strVaule & NumericLiteral(fg_I_GoodSource.get_TextMatrix(i, fg_I_GoodSource.get_ColIndex(A(j))))
                        End If
                    End If
                Next j
                cmd = "UPDATE I_GoodSource " & strVaule & " WHERE ID=" & NumericLiteral(fg_I_GoodSource.get_TextMatrix(i, 6))
                r = SQLLib.ExecuteX(cmd, False, 200, False, True, 0, Nothing)
                ' ExecuteX gives the rows changed, or below 0 on an error.
                If r < 0 Then
                    MsgBox(" ثبت نشد.سطر " & CStr(i))
                End If
            ElseIf Trim(fg_I_GoodSource.get_TextMatrix(i, 1)) <> "" Then
                Name1 = ""
                strVaule = ""
                For j = 0 To 5
                    If (A(j) <> "") And Not IsDBNull((A(j))) Then
                        If IsNothing((fg_I_GoodSource.get_TextMatrix(i, fg_I_GoodSource.get_ColIndex(A(j))))) Then Continue For
                        Name1 = Name1 & IIf(Name1 = "", "", " , ") & A(j)
                        If Type.GetTypeCode(fg_I_GoodSource.get_ColDataType(fg_I_GoodSource.get_ColIndex(A(j)))) = TypeCode.String Then
                            ' Trim drops the leading space of " , '" and the trailing space, so
                            ' values join as 'x' ,'y'.
                            strVaule = strVaule & Trim(IIf(strVaule = "", "'", " , '") & IIf(IsDBNull((fg_I_GoodSource.get_TextMatrix(i, fg_I_GoodSource.get_ColIndex(A(j))))), " ", Replace(fg_I_GoodSource.get_TextMatrix(i, fg_I_GoodSource.get_ColIndex(A(j))), "'", "''")) & "' ")
                        Else
                            strVaule = strVaule & IIf(strVaule = "", "", " , ") & NumericLiteral(fg_I_GoodSource.get_TextMatrix(i, fg_I_GoodSource.get_ColIndex(A(j))))
                        End If
                    End If
                Next j
                cmd = "Insert Into I_GoodSource ( " & Name1 & " )  Values ( " & strVaule & " ) "
                r = SQLLib.ExecuteX(cmd, False, 200, False, True, 0, Nothing)
                If r < 0 Then
                    MsgBox(" ثبت نشد.سطر " & CStr(i))
                    ' Only failed inserts are kept; a failed update is reported but not retried as
                    ' new.
                    failedIds.Add(CShort(Trim(fg_I_GoodSource.get_TextMatrix(i, 6))))
                End If
            End If
        Next i
        cmdSave.Enabled = False
        ' All flags are cleared so saved rows update next time. Failed inserts are then
        ' re-flagged, so the next Save retries them as inserts and Save stays enabled.
        For j = 0 To UBound(NewRow)
            NewRow(j) = False
        Next j
        For Each failedId As Short In failedIds
            NewRow(failedId) = True
        Next
        If failedIds.Count > 0 Then cmdSave.Enabled = True
    End Sub
    Private Sub fg_I_GoodSource_KeyDown(ByVal sender As Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles fg_I_GoodSource.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' Only rows with text in column 1 can be deleted.
        If KeyCode = System.Windows.Forms.Keys.Delete And (fg_I_GoodSource.get_TextMatrix(fg_I_GoodSource.Row, 1) <> "") Then
            If MsgBox("اين سطر حذف شود؟  ", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                fg_I_GoodSource.Focus()
                Exit Sub
            End If
            Dim SSql As String
            Dim r As Integer
            ' A row without an ID exists only in the grid, so no DELETE is sent.
            If fg_I_GoodSource.get_TextMatrix(fg_I_GoodSource.Row, 6) <> "" Then
                SSql = "DELETE FROM I_GoodSource WHERE ID=" & NumericLiteral(fg_I_GoodSource.get_TextMatrix(fg_I_GoodSource.Row, 6))
                r = SQLLib.ExecuteX(SSql, False, 200, False, True, 0, Nothing)
                If r < 0 Then
                    MsgBox("عمليات حذف از روي SqlServer انجام نشد")
                End If
            End If
            ' With only the header and one row, shrinking to 1 and growing back to 2 leaves one
            ' emptied row. The grid row is removed even when the DELETE failed.
            If fg_I_GoodSource.Rows = 2 Then
                fg_I_GoodSource.Rows = 1
                fg_I_GoodSource.Rows = 2
            ElseIf fg_I_GoodSource.Rows > 2 Then
                fg_I_GoodSource.RemoveItem(fg_I_GoodSource.Row)
                fg_I_GoodSource.Focus()
            End If
        End If
    End Sub
    Private Sub fg_I_GoodSource_StartEdit(ByVal sender As Object, ByVal eventArgs As C1.Win.C1FlexGrid.RowColEventArgs) Handles fg_I_GoodSource.StartEdit
        Dim Row As Integer = eventArgs.Row
        Dim Col As Integer = eventArgs.Col
        ' Any edit makes Save available.
        cmdSave.Enabled = True
        Dim m_ID As Short = 0
        ' Typing in column 1 of the trailing blank row turns it into a new record and adds a fresh
        ' blank row below.
        If Row = fg_I_GoodSource.Rows - 1 And Col = 1 Then
            fg_I_GoodSource.Rows = fg_I_GoodSource.Rows + 1
            Dim j As Integer
            ' After the Rows increase, rows 1 to Rows - 3 are those above the edited row. For
            ' example, Rows 5 becomes 6, rows 1 to 3 are scanned, and row 4 gets max + 1.
            For j = 1 To fg_I_GoodSource.Rows - 3
                If CDbl(fg_I_GoodSource.get_TextMatrix(j, 6)) > m_ID Then
                    m_ID = fg_I_GoodSource.get_TextMatrix(j, 6)
                End If
            Next j
            fg_I_GoodSource.set_TextMatrix(Row, 6, CStr(m_ID + 1))
            ' Grows the flag array so the new ID can index it.
            If m_ID + 1 > UBound(NewRow) Then ReDim Preserve NewRow(m_ID + 1)
            NewRow(CShort(fg_I_GoodSource.get_TextMatrix(Row, 6))) = True
        End If
    End Sub
    Private Function NumericLiteral(ByVal Text As String) As String
        ' Val reads the leading number, skips blanks and gives 0 if there is none. "R" with the
        ' invariant culture always writes '.' as the decimal point. For example, "2.5kg" gives
        ' "2.5" and "" gives "0".
        Return Val(Text).ToString("R", System.Globalization.CultureInfo.InvariantCulture)
    End Function
    Private Sub Command2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command2.Click
        Me.Close()
    End Sub
    Private Sub frmFormula_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        cmdSave.Enabled = False
        Tools.CFP(Me)

        ' If the fill fails, no blank entry row is added.
        If Not Tools.ReportFGOLE("I_GoodSource", fg_I_GoodSource, "", False, True, False, -1, 1, Nothing, "") Then
            MsgBox("ERROR in fill grid")
            Exit Sub
        End If
        ' Adds the blank entry row that StartEdit and Save treat as the last row.
        fg_I_GoodSource.Rows = fg_I_GoodSource.Rows + 1
    End Sub
End Class
