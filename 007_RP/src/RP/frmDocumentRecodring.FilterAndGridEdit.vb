' Keeps a document's stored status in step with its combo box, sets or clears the document move
' filter, and validates rows typed into the fgList grid. Grid codes are checked against lookup
' tables as each cell is edited. Each row's three detail-condition flags go into grid columns
' 18–20 and into the Detail1Flag, Detail2Flag and Detail3Flag fields. AfterRowColChange reloads
' those fields when the cursor moves to another row, and BeforeEdit queries the conditions again
' to cancel edits of blocked columns. Every grid or textbox value put into SQL text goes through
' SqlNumber first.
Imports JMPUB
Imports LANMEDOR.frmGenInviceDetail
Imports C1.Win.C1FlexGrid
Imports C1.C1Excel
Imports JMPUB.Pub1
Imports C1.Win.C1FlexGrid.Classic
Imports Telerik.WinControls.UI

Namespace RP
Partial Class frmDocumentRecodring
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Index of the status last saved to A_AccDocuments; the combo handler compares against it to
    ''' skip saving a status that is already stored.
    ''' </summary>
    Public DocStatus As Short
    ''' <summary>
    ''' Set when the user lacks read rights while changing the status.
    ''' </summary>
    Private ExitForm As Boolean
    Private activefilter As Boolean

    ''' <summary>
    ''' Reused for both the account lookup and the allowance check in fgList_AfterEdit, so it holds
    ''' whichever query ran last.
    ''' </summary>
    Private rsAst As DataView
    Private eventFlag As Boolean
    ''' <summary>
    ''' Flags of the current row, read from grid columns 18–20: nonzero means that detail level is
    ''' fixed by the account and its cell is cleared or locked.
    ''' </summary>
    Private Detail1Flag As Boolean
    Private Detail2Flag As Boolean
    Private Detail3Flag As Boolean

    ''' <summary>
    ''' Turns text into an invariant-culture integer literal for SQL, or the word NULL when it does
    ''' not parse. Surrounding spaces and a sign are accepted, so " 1402 " gives "1402" and "-5"
    ''' gives "-5". "12a" or "3.5" give "NULL", so the value never reaches the statement as raw
    ''' text.
    ''' </summary>
    Private Function SqlNumber(ByVal Value As String) As String
        Dim Number As Long
        If Long.TryParse(Trim(Value), System.Globalization.NumberStyles.Integer, System.Globalization.CultureInfo.InvariantCulture, Number) Then
            Return Number.ToString(System.Globalization.CultureInfo.InvariantCulture)
        End If
        Return "NULL"
    End Function

    Private Sub cmbDocStatus_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbDocStatus.SelectedIndexChanged
        Dim UserRight As typAccess
        ' Both the form-wide UserAcR and this specific right must allow reading before the status
        ' can be written.
        UserRight = UserAccess.AccessRight(CShort(MyUserCode), 20, 13)

        If UserAcR.IsRead = False Or UserRight.IsRead = False Then
            ExitForm = True
            Exit Sub
        End If

        ' Reselecting the stored status writes nothing.
        If cmbDocStatus.SelectedIndex = DocStatus Then
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor
        Dim strSQL As String
        Dim R As Integer
        ' The new status is the combo's index itself, so the combo's item order must match the
        ' stored status codes.
        strSQL = " Update A_AccDocuments set DocStatus = " & cmbDocStatus.SelectedIndex & " WHERE FinancYear = " & SqlNumber(Me.FinancYear.Text) & _
                 "   AND TempDocNo  = " & SqlNumber(Me.TempDocNo.Text)
        R = SQLLib.ExecuteX(strSQL, False, 200, False, True, 0, Nothing)
        ' A positive result from ExecuteX is taken as success; only then is DocStatus moved to the
        ' new index and the document table reset.
        If R > 0 Then

            Beep()
            DocStatus = CShort(cmbDocStatus.SelectedIndex)
            A_AccDocuments.Table.Reset()
        Else
            MsgBox(Err().Description)
        End If
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub cmdMoveFilter_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdMoveFilter.Click
        ' The form is disabled before the report generator opens, and the generator gets this form
        ' through callerForm.
        Me.Enabled = False
        activefilter = True
        ' Cleared first, so after outcall an empty fvpDesc means no filter was chosen.
        Dsc_Srch.fvpDesc = ""
        Dim frmRep As New frmReportGenerator
        frmRep.callerForm = Me
        frmRep.outcall(311, True, "فيلتر سندها", Nothing, "", True, "", False)
        If Dsc_Srch.fvpDesc = "" Then
            Exit Sub
        Else

        End If
    End Sub

    Private Sub Command1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdRmvFilter.Click
        ' Dropping the filter resets the move query to every document of the financial year in the
        ' textbox, with no extra condition.
        activefilter = False
        Dsc_Srch.strMoveFilterRet = " select * from A_accDocuments where FinancYear = " & SqlNumber(Me.FinancYear.Text)
        Dsc_Srch.condRet = ""
        Me.Tag = Nothing
    End Sub

    Private Sub fgList_AfterEdit(ByVal eventSender As System.Object, ByVal eventArgs As C1.Win.C1FlexGrid.RowColEventArgs) Handles fgList.AfterEdit
        Dim rs As DataView
        With fgList
            ' Columns 7 and 8 hold the two amounts. Cells failing Tools.IsNormal become "0".
            ' Column 13 is then the nonzero amount divided by column 15, rounded to two places,
            ' with 1 as the divisor when column 15 is empty. For example, 1000 with 400 gives
            ' Str(2.5), which is " 2.5" with a leading space. If both amounts are nonzero, column
            ' 8 is computed last and wins.
            If eventArgs.Col = 7 Or eventArgs.Col = 8 Then
                If Not Tools.IsNormal(fgList.TextMatrix(eventArgs.Row, 7)) Then fgList.TextMatrix(eventArgs.Row, 7) = "0"
                If Not Tools.IsNormal(fgList.TextMatrix(eventArgs.Row, 8)) Then fgList.TextMatrix(eventArgs.Row, 8) = "0"
                If fgList.TextMatrix(eventArgs.Row, 7) <> "0" And fgList.TextMatrix(eventArgs.Row, 7) <> "" Then _
                    fgList.TextMatrix(eventArgs.Row, 13) = Str(Math.Round(IIf(fgList.TextMatrix(eventArgs.Row, 7) = "", 0, fgList.TextMatrix(eventArgs.Row, 7)) / IIf(fgList.TextMatrix(eventArgs.Row, 15) = "", 1, fgList.TextMatrix(eventArgs.Row, 15)), 2))
                If fgList.TextMatrix(eventArgs.Row, 8) <> "0" And fgList.TextMatrix(eventArgs.Row, 8) <> "" Then _
                    fgList.TextMatrix(eventArgs.Row, 13) = Str(Math.Round(IIf(fgList.TextMatrix(eventArgs.Row, 8) = "", 0, fgList.TextMatrix(eventArgs.Row, 8)) / IIf(fgList.TextMatrix(eventArgs.Row, 15) = "", 1, fgList.TextMatrix(eventArgs.Row, 15)), 2))

            End If
            ' A column-4 code fills column 14 (AName) and column 15 (APrice, the divisor used
            ' above) from A_DAI_ArzName. A code that does not parse becomes NULL in the query.
            If eventArgs.Col = 4 And fgList.TextMatrix(eventArgs.Row, 4) <> "" Then
                rs = New DataView(SQLLib.UseX("A_DAI_ArzName", "DetailAccCode = " & SqlNumber(fgList.TextMatrix(eventArgs.Row, 4)), Nothing, "", 0, 200, False, 3600))
                If rs.Count <> 0 Then
                    fgList.TextMatrix(eventArgs.Row, 14) = rs(0).Item("AName")
                    fgList.TextMatrix(eventArgs.Row, 15) = rs(0).Item("APrice")
                End If
            End If
            If eventArgs.Col = 13 Then
                If Not IsNumeric(fgList.TextMatrix(eventArgs.Row, 13)) Then fgList.TextMatrix(eventArgs.Row, 13) = ""
            End If
            ' Tests the cursor row, not the edited row. Editing the last row with non-blank text
            ' appends a row, and the last row's column 0 gets its index. For example, Rows = 5
            ' with text typed in row 4 gives Rows = 6 and "5" in row 5.
            If fgList.Row = fgList.Rows - 1 Then

                If Trim(fgList.TextMatrix(eventArgs.Row, eventArgs.Col)) <> "" Then
                    .Rows = fgList.Rows + 1
                End If
                .TextMatrix(.Rows - 1, 0) = .Rows - 1
            End If

            Select Case eventArgs.Col

                ' Column 1 holds the account code. Codes whose AutoDocflag is set are rejected
                ' with a message. Otherwise the account's three conditions decide which of detail
                ' columns 3, 4 and 5 are cleared, unhidden or locked.
                Case 1
                    ShowAstant()

                    .TextMatrix(eventArgs.Row, eventArgs.Col) = Trim(.TextMatrix(eventArgs.Row, eventArgs.Col))

                    If .TextMatrix(eventArgs.Row, eventArgs.Col) <> "" Then
                        rsAst = New DataView(JMPUB.SQLLib.UseX("A_AstDsc", " AstAccCode = " & SqlNumber(.TextMatrix(eventArgs.Row, eventArgs.Col)), Nothing, "", 0, 200, False, 3600))
                        If rsAst.Count <> 0 Then
                            If rsAst(0).Item("AutoDocflag") = True Then
                                JMPUB.Message.Msg("امكان صدور سند دستي براي اين معين وجود ندارد.", MsgBoxStyle.OkOnly)
                                .TextMatrix(eventArgs.Row, 1) = ""
                                .Col = eventArgs.Col
                                Exit Sub
                            End If

                            ' Any nonzero condition is stored as "1". Column 19 is overwritten
                            ' further down with the raw AccCondition2 value.
                            .TextMatrix(eventArgs.Row, 18) = IIf(rsAst(0).Item("AccCondition") = 0, "0", "1")
                            .TextMatrix(eventArgs.Row, 19) = IIf(rsAst(0).Item("AccCondition2") = 0, "0", "1")
                            .TextMatrix(eventArgs.Row, 20) = IIf(rsAst(0).Item("AccCondition3") = 0, "0", "1")

                            Detail1Flag = IIf(Trim(.TextMatrix(eventArgs.Row, 18)) = "0", False, True)
                            Detail2Flag = IIf(Trim(.TextMatrix(eventArgs.Row, 19)) = "0", False, True)
                            Detail3Flag = IIf(Trim(.TextMatrix(eventArgs.Row, 20)) = "0", False, True)
                            ' When the second condition is off, hidden columns 4 and 5 are shown
                            ' again for details the account leaves free, and detail cells the
                            ' account fixes are emptied. When it is on, columns 3, 4 and 5 are
                            ' emptied as their flags say.
                            If Detail2Flag = False Then
                                If Detail1Flag = False And .ColHidden(4) Then
                                    .ColHidden(4) = False
                                Else
                                    If Detail1Flag = True Then
                                        .TextMatrix(eventArgs.Row, 4) = ""
                                    End If

                                    If Detail3Flag = True Then
                                        .TextMatrix(eventArgs.Row, 5) = ""
                                    End If
                                End If
                                If Detail3Flag = False And .ColHidden(5) Then
                                    .ColHidden(5) = False
                                ElseIf Detail3Flag = True Then
                                    .TextMatrix(eventArgs.Row, 5) = ""
                                End If
                            Else
                                If Detail2Flag = True Then
                                    .TextMatrix(eventArgs.Row, 3) = ""
                                End If

                                If Detail1Flag = True Then
                                    .TextMatrix(eventArgs.Row, 4) = ""
                                End If

                                If Detail3Flag = True Then
                                    .TextMatrix(eventArgs.Row, 5) = ""
                                End If

                            End If
                            ' Columns 3–5 are locked together by the second condition alone; the
                            ' other two conditions only clear cells above.
                            If rsAst(0).Item("AccCondition2") = 0 Then
                                collock(4) = False
                                collock(3) = False
                                collock(5) = False
                            Else
                                collock(4) = True
                                collock(3) = True
                                collock(5) = True
                            End If

                            .TextMatrix(eventArgs.Row, 19) = rsAst(0).Item("AccCondition2")

                            .TextMatrix(eventArgs.Row, 10) = rsAst(0).Item("TotalAccDesc")
                            .TextMatrix(eventArgs.Row, 2) = rsAst(0).Item("AstAccDesc")
                        Else
                            ' An unknown code locks all three detail columns, marks column 19 as
                            ' "1" and clears both descriptions.
                            collock(4) = True
                            collock(3) = True
                            collock(5) = True
                            .TextMatrix(eventArgs.Row, 19) = 1
                            .TextMatrix(eventArgs.Row, 10) = ""
                            .TextMatrix(eventArgs.Row, 2) = ""

                        End If
                    End If

                    ' Only on the row just above the trailing blank row is an empty description
                    ' copied from the row above; row 1 has nothing above it to copy.
                    If Trim(fgList.TextMatrix(eventArgs.Row, 6)) = "" And eventArgs.Row <> 1 And eventArgs.Row = fgList.Rows - 2 Then fgList.TextMatrix(eventArgs.Row, 6) = fgList.TextMatrix(eventArgs.Row - 1, 6)
                    ' Pre-fills the new row with the amount that balances the document. The Remain
                    ' text is unformatted by Tools.PriceUnFormat and read with Val. For example,
                    ' -1500 puts 1500 in column 8 and 0 in column 7, while 0 leaves both cells
                    ' untouched.
                    If eventArgs.Row = fgList.Rows - 2 Then
                        Dim Lahzeii As Double
                        Lahzeii = Val(JMPUB.Tools.PriceUnFormat(Me.Remain.Text))
                        If Lahzeii < 0 Then

                            fgList.TextMatrix(eventArgs.Row, 8) = Math.Abs(Lahzeii)
                            fgList.TextMatrix(eventArgs.Row, 7) = 0
                        ElseIf Lahzeii > 0 Then
                            fgList.TextMatrix(eventArgs.Row, 7) = Math.Abs(Lahzeii)
                            fgList.TextMatrix(eventArgs.Row, 8) = 0
                        End If
                    End If

                    If fgList.TextMatrix(eventArgs.Row, 1) <> "" And fgList.TextMatrix(eventArgs.Row, 4) <> "" Then
                        ' The WHERE tests A_AstDetAllow.AstAccCode, so detail classes with no
                        ' allowance row for this account are filtered out. Both "no row" and
                        ' "AllowFlag 0 or null" therefore reject the pairing: the account code is
                        ' cleared and editing restarts.
                        rsAst = New DataView(JMPUB.SQLLib.SelectX("SELECT isnull(A_AstDetAllow.AllowFlag,0) as Allow FROM  A_AstDetAllow RIGHT OUTER JOIN  A_DetailAccIdent ON A_AstDetAllow.ClassCode = A_DetailAccIdent.DetailClass WHERE A_DetailAccIdent.DetailAccCode = " & SqlNumber(fgList.TextMatrix(eventArgs.Row, 4)) & " AND A_AstDetAllow.AstAccCode = " & SqlNumber(fgList.TextMatrix(eventArgs.Row, 1)), Nothing, "", True, 0, 200, False, False, 3600))
                        If rsAst.Count = 0 Then
                            MsgBox(" معين " & fgList.TextMatrix(eventArgs.Row, 1) & " به طبقه تفصيل " & fgList.TextMatrix(eventArgs.Row, 4) & " دسترسى ندارد.")
                            fgList.TextMatrix(eventArgs.Row, 1) = ""
                            fgList.EditCell()
                            Exit Sub
                        Else
                            If rsAst(0).Item("Allow") = 0 Then
                                MsgBox(" معين " & fgList.TextMatrix(eventArgs.Row, 1) & " به طبقه تفصيل " & fgList.TextMatrix(eventArgs.Row, 4) & " دسترسى ندارد.")
                                fgList.TextMatrix(eventArgs.Row, 1) = ""
                                fgList.EditCell()
                                Exit Sub
                            End If
                        End If
                    End If

                ' The autocomplete editor may show "code | name"; only the part before the first
                ' bar is kept, in both editor and cell. For example, "1203 | Name" becomes "1203".
                Case 4
                    Dim cmbxx As RadAutoCompleteBox

                    cmbxx = CType(fgList.ColumnCollection(4).Editor, RadAutoCompleteBox)

                    If Not cmbxx Is Nothing Then
                        If cmbxx.Text <> "" And cmbxx.Text.Contains("|") Then
                            cmbxx.Text = cmbxx.Text.Split("|")(0).Trim
                            fgList.TextMatrix(eventArgs.Row, 4) = cmbxx.Text
                        End If

                    End If

                    ' Column 5 is unlocked only when the first detail is valid and the account
                    ' does not fix the third detail.
                    If IsDetailValid(eventArgs.Row, mduParameter.enmDocumentDetails.enm_1_Detaile1) = True And Detail3Flag = False Then
                        collock(5) = False
                    End If

                    ShowDetail()
                ' Unlike column 4, only the cell gets the code. The part after the bar is passed
                ' to ShowDetail2, so "77 | X" stores "77" and shows "X". Column 5 is always locked
                ' here, and column 4 is unlocked only for a valid second detail with Detail1Flag
                ' off.
                Case 3
                    Dim ss As RadAutoCompleteBox

                    ss = CType(fgList.ColumnCollection(3).Editor, RadAutoCompleteBox)

                    If Not ss Is Nothing Then
                        If ss.Text <> "" And ss.Text.Contains("|") Then
                            fgList.TextMatrix(eventArgs.Row, 3) = ss.Text.Split("|")(0).Trim
                        End If
                    End If

                    collock(5) = True
                    If IsDetailValid(eventArgs.Row, mduParameter.enmDocumentDetails.enm_2_Detaile2) = True And Detail1Flag = False Then
                        collock(4) = False
                    Else
                        collock(4) = True
                    End If

                    If ss.Text.Contains("|") Then
                        ShowDetail2((ss.Text.Split("|"c)(1)).Trim)
                    Else
                        ShowDetail2(ss.Text)
                    End If

                Case 5

                    ' A valid third detail moves the cursor straight to the description column.
                    If IsDetailValid(eventArgs.Row, mduParameter.enmDocumentDetails.enm_3_Detaile3) = True Then .Col = 6
                    ShowDetail3(fgList.TextMatrix(eventArgs.Row, 5).ToString)
                ' An empty description stops here, before nextCol. Otherwise ColFlags opens column
                ' 7 when the previous row's column-8 amount is zero, and column 8 when it is not.
                Case 6

                    If Trim(fgList.TextMatrix(eventArgs.Row, 6)) = "" Then
                        JMPUB.Message.Msg(".شرح آرتيكل را وارد كنيد", MsgBoxStyle.OkOnly)
                        Exit Sub
                    ElseIf Val(fgList.TextMatrix(eventArgs.Row - 1, 8)) = 0 Then
                        ColFlags(7) = True
                        ColFlags(8) = False
                    Else
                        ColFlags(7) = False
                        ColFlags(8) = True
                    End If
                ' Columns 7 and 8 exclude each other: a nonzero amount zeroes the other column and
                ' sets its ColFlags entry False. A zero amount leaves the other one open, and
                ' calcSum runs after either change. Non-numeric input is blanked and skips the
                ' totals.
                Case 7
                    If Not (IsNumeric(fgList.TextMatrix(eventArgs.Row, eventArgs.Col))) Then
                        fgList.TextMatrix(eventArgs.Row, eventArgs.Col) = ""
                        Exit Sub
                    End If


                    If Val(Trim(fgList.TextMatrix(eventArgs.Row, eventArgs.Col))) = 0 Then
                        ColFlags(8) = True

                    Else
                        ColFlags(8) = False
                        fgList.TextMatrix(eventArgs.Row, 8) = "0"
                    End If

                    calcSum()
                Case 8
                    If Not (IsNumeric(fgList.TextMatrix(eventArgs.Row, eventArgs.Col))) Then
                        fgList.TextMatrix(eventArgs.Row, eventArgs.Col) = ""
                        Exit Sub
                    End If

                    If Val(Trim(fgList.TextMatrix(eventArgs.Row, eventArgs.Col))) = 0 Then
                        ColFlags(7) = True

                    Else
                        ColFlags(7) = False
                        fgList.TextMatrix(eventArgs.Row, 7) = "0"
                    End If


                    calcSum()
            End Select
            ' Reached only by paths that did not leave early, so rejected input keeps the cursor
            ' on the same cell.
            nextCol(fgList.Row, fgList.Col)
        End With

    End Sub

    ''' <summary>
    ''' Joins the account descriptions of a row. Column 21 is appended only inside the column-11
    ''' branch, so "A - B - C - D" needs column 11 filled, and an empty column 11 drops column 21
    ''' from AccDesc. Column 21 still reaches LblCost.
    ''' </summary>
    Sub FillDesc(ByVal Row As Integer)

        AccDesc.Text = fgList.TextMatrix(Row, 10) & " - " & fgList.TextMatrix(Row, 2) & _
                     IIf(fgList.TextMatrix(Row, 11) = "", "", " - " & fgList.TextMatrix(Row, 11) & _
                     IIf(fgList.TextMatrix(Row, 21) = "", "", " - " & fgList.TextMatrix(Row, 21)))

        LblKol.Value = fgList.TextMatrix(Row, 10)

        LblAst.Value = fgList.TextMatrix(Row, 2)
        LblDet.Value = IIf(fgList.TextMatrix(Row, 11) = "", "", fgList.TextMatrix(Row, 11))
        LblCost.Value = IIf(fgList.TextMatrix(Row, 21) = "", "", fgList.TextMatrix(Row, 21))
        lblDetailCode3.Value = IIf(fgList.TextMatrix(Row, 22) = "", "", fgList.TextMatrix(Row, 22))

    End Sub

    Private Sub fgList_AfterRowColChange(ByVal sender As Object, ByVal EventArgs As C1.Win.C1FlexGrid.RangeEventArgs) Handles fgList.AfterRowColChange
        ' Works only on row changes between two valid ranges; column moves within a row only reset
        ' eventFlag.
        If EventArgs.NewRange.IsValid And EventArgs.OldRange.IsValid Then
            With fgList

                If EventArgs.OldRange.r1 <> EventArgs.NewRange.r1 Then

                    FillDesc(EventArgs.NewRange.r1)

                    ' Detail2Flag still holds the flag of the row being left here, because the new
                    ' row's flags are loaded further down.
                    If Detail2Flag = False Then
                        collock(4) = False
                        collock(3) = False
                        collock(5) = False
                    Else
                        collock(4) = True
                        collock(3) = True
                        collock(5) = True
                    End If
                    ' Leaving a row with no account code renumbers the grid and recomputes totals.
                    ' If that row was the grid's last, its cells are blanked first.
                    If Trim(fgList.TextMatrix(EventArgs.OldRange.r1, 1)) = "" Then


                        If EventArgs.OldRange.r1 = fgList.Rows - 1 Then
                            fgList.Cell(CellPropertySettings.flexcpText, EventArgs.OldRange.r1, 1, EventArgs.OldRange.r1, fgList.Cols - 1) = ""
                        Else
                        End If
                        JMPUB.Tools.insertRowNumberOLE(fgList)
                        calcSum()
                    End If

                    If EventArgs.NewRange.r1 < .Rows Then


                        Detail1Flag = IIf(Trim(.TextMatrix(EventArgs.NewRange.r1, 18)) = "0", False, True)
                        Detail2Flag = IIf(Trim(.TextMatrix(EventArgs.NewRange.r1, 19)) = "0", False, True)
                        Detail3Flag = IIf(Trim(.TextMatrix(EventArgs.NewRange.r1, 20)) = "0", False, True)

                    End If
                End If
                eventFlag = False
            End With
        End If
    End Sub

    Private Sub fgList_BeforeEdit(ByVal sender As Object, ByVal EventArgs As C1.Win.C1FlexGrid.RowColEventArgs) Handles fgList.BeforeEdit
        ' Rows without an account code allow every edit.
        If fgList.TextMatrix(EventArgs.Row, 1) = "" Then Exit Sub
        Dim rsCheckSource As DataView
        rsCheckSource = New DataView(SQLLib.SelectX("select  AccCondition, AccCondition2, AccCondition3 " & _
                                                          " FROM A_AstAccIdent " & _
                                                          " WHERE " & _
                                                          " AstAccCode =" & SqlNumber(fgList.TextMatrix(EventArgs.Row, 1)), Nothing, "", True, 0, 200, False, False, 3600))
        ' Conditions are read again from A_AstAccIdent for each edit. The second condition blocks
        ' columns 3–5, the first blocks 4–5 and the third blocks 5. Only a value of exactly 1
        ' cancels an edit here, whereas AfterEdit stores any nonzero value as "1".
        If rsCheckSource.Count > 0 Then
            If rsCheckSource(0).Item("AccCondition2") = 1 Then
                If EventArgs.Col = 3 Or EventArgs.Col = 5 Or EventArgs.Col = 4 Then
                    EventArgs.Cancel = True
                End If
            End If


            If rsCheckSource(0).Item("AccCondition") = 1 Then
                If EventArgs.Col = 4 Or EventArgs.Col = 5 Then
                    EventArgs.Cancel = True
                End If
            End If
            If rsCheckSource(0).Item("AccCondition3") = 1 Then
                If EventArgs.Col = 5 Then
                    EventArgs.Cancel = True
                End If
            End If
        End If

    End Sub

End Class
End Namespace
