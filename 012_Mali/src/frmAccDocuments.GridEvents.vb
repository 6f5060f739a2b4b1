' Handles editing and navigation in the article grid fgList and the two document-stepping buttons.
' AfterEdit reacts by column. For column 1 it looks up a currency name and rate, and for column 2
' it fills account descriptions and the column-1 lock. It checks the column 1/column 2 pair
' against an allowance table and keeps the amount columns 4 and 5 mutually exclusive before
' calling calcSum and nextCol to move the cursor. The handlers share form-level state: collock and
' ColFlags decide where editing and nextCol may stop, eventFlag and HelpFlag guard nested calls,
' and adcdoc with FirstLast holds the document-number list the buttons walk through.
Imports System.Drawing.Drawing2D
Imports C1.Win.C1FlexGrid
Imports JMPUB
Imports JMPUB.Pub1
Imports JMPUB.SqlLib
Imports DevTools

Partial Friend Class frmAccDocuments
    Inherits DevExpress.XtraEditors.XtraForm

#Region "اطلاعات داخلي"

	'UPGRADE_WARNING: آرایه دارای ديد مبنای صفر است. برای اطلاعات بيشتر کلیک کنید: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="0F1C9BE1-40F8-4BB5-A9B2-A25FDFA8C0FD"'

	'UPGRADE_WARNING: آرایه دارای ديد مبنای صفر است. برای اطلاعات بيشتر کلیک کنید: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="0F1C9BE1-40F8-4BB5-A9B2-A25FDFA8C0FD"'
	'UPGRADE_WARNING: آرایه دارای ديد مبنای صفر است. برای اطلاعات بيشتر کلیک کنید: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="0F1C9BE1-40F8-4BB5-A9B2-A25FDFA8C0FD"'

#End Region

#Region "رخداد ها"

    ''' <summary>
    ''' Runs after a cell edit, whether typed or triggered from the F2 helpers in fgList_KeyUpEdit.
    ''' Most branches end in nextCol, but a failed allowance check, an empty description or a
    ''' non-numeric amount exits first, so the cursor stays where it is.
    ''' </summary>
    Private Sub fgList_AfterEdit(ByVal sender As Object, ByVal eventArgs As C1.Win.C1FlexGrid.RowColEventArgs) Handles fgList.AfterEdit
        If eventArgs.Col = 4 Or eventArgs.Col = 5 Then
            ' Column 11 gets the amount divided by the rate in column 13, rounded to 2 places, and
            ' a blank rate counts as 1. For example, 1500 with a rate of 300 gives " 5"; Str adds
            ' a leading space for positive numbers.
            If fgList.TextMatrix(eventArgs.Row, 4) <> "0" And fgList.TextMatrix(eventArgs.Row, 4) <> "" Then fgList.TextMatrix(eventArgs.Row, 11) = Str(Math.Round(IIf(fgList.TextMatrix(eventArgs.Row, 4) = "", 0, fgList.TextMatrix(eventArgs.Row, 4)) / IIf(fgList.TextMatrix(eventArgs.Row, 13) = "", 1, fgList.TextMatrix(eventArgs.Row, 13)), 2))
            ' Column 5 is checked second, so if both amounts are nonzero, column 11 is computed
            ' from column 5.
            If fgList.TextMatrix(eventArgs.Row, 5) <> "0" And fgList.TextMatrix(eventArgs.Row, 5) <> "" Then fgList.TextMatrix(eventArgs.Row, 11) = Str(Math.Round(IIf(fgList.TextMatrix(eventArgs.Row, 5) = "", 0, fgList.TextMatrix(eventArgs.Row, 5)) / IIf(fgList.TextMatrix(eventArgs.Row, 13) = "", 1, fgList.TextMatrix(eventArgs.Row, 13)), 2))
        End If
        If eventArgs.Col = 1 And fgList.TextMatrix(eventArgs.Row, 1) <> "" Then
            ' Val turns non-numeric text into 0, so the lookup still runs and simply matches code
            ' 0.
            Dim qDtl As New DataView(SQLLib.UseX("A_DAI_ArzName", "DetailAccCode = " & Val(fgList.TextMatrix(eventArgs.Row, 1))))
            If qDtl.Count > 0 Then
                fgList.TextMatrix(eventArgs.Row, 12) = qDtl(0).Item("AName")
                fgList.TextMatrix(eventArgs.Row, 13) = qDtl(0).Item("APrice")
            End If
        End If
        ' A non-numeric value typed into column 11 is cleared rather than kept.
        If eventArgs.Col = 11 And Not IsNumeric(fgList.TextMatrix(eventArgs.Row, 11)) Then fgList.TextMatrix(eventArgs.Row, 11) = ""
        ' Editing a non-empty cell on the last row appends a new empty row, keeping one blank
        ' placeholder row at the bottom. Column 0 of the last row always holds its index.
        If fgList.Row = fgList.Rows - 1 Then
            If Trim(fgList.TextMatrix(eventArgs.Row, eventArgs.Col)) <> "" Then fgList.Rows = fgList.Rows + 1
            fgList.TextMatrix(fgList.Rows - 1, 0) = CStr(fgList.Rows - 1)
        End If
        Select Case eventArgs.Col
            Case 2 'ستون معين
                Call ShowAstant()
                fgList.TextMatrix(eventArgs.Row, eventArgs.Col) = Trim(fgList.TextMatrix(eventArgs.Row, eventArgs.Col))
                If fgList.TextMatrix(eventArgs.Row, eventArgs.Col) <> "" Then
                    rsAst = New System.Data.DataView(SQLLib.UseX("A_AstDsc", " AstAccCode = " & Val(fgList.TextMatrix(eventArgs.Row, eventArgs.Col))))
                    If rsAst.Count > 0 Then
                        If rsAst(0).Item("AccCondition") = 0 Then collock(1) = False Else collock(1) = True
                        fgList.TextMatrix(eventArgs.Row, 6) = rsAst(0).Item("AccCondition")
                        fgList.TextMatrix(eventArgs.Row, 7) = rsAst(0).Item("TotalAccDesc")
                        fgList.TextMatrix(eventArgs.Row, 8) = rsAst(0).Item("AstAccDesc")
                    Else
                        ' An unknown account code is treated like a blank one: column 1 is locked,
                        ' column 6 holds 1 and the descriptions are cleared.
                        collock(1) = True
                        fgList.TextMatrix(eventArgs.Row, 6) = 1
                        fgList.TextMatrix(eventArgs.Row, 7) = ""
                        fgList.TextMatrix(eventArgs.Row, 8) = ""

                    End If
                Else
                    collock(1) = True
                    fgList.TextMatrix(eventArgs.Row, 6) = 1
                    fgList.TextMatrix(eventArgs.Row, 7) = ""
                    fgList.TextMatrix(eventArgs.Row, 8) = ""
                End If
                ' An empty description is copied from the row above only on the row just before
                ' the placeholder row, and never on row 1.
                If Trim(fgList.TextMatrix(eventArgs.Row, 3)) = "" And eventArgs.Row <> 1 Then
                    If eventArgs.Row = fgList.Rows - 2 Then
                        fgList.TextMatrix(eventArgs.Row, 3) = fgList.TextMatrix(eventArgs.Row - 1, 3)
                    End If
                End If
                ' On that same row, the running remainder pre-fills one amount by its sign. If it
                ' parses to -2500, column 5 gets 2500 and column 4 gets 0. A remainder of 0 leaves
                ' both columns untouched.
                If eventArgs.Row = fgList.Rows - 2 Then
                    Dim pRemain As Double = Val(JMPUB.Tools.PriceUnFormat(Me.Remain.Text))
                    If pRemain < 0 Then
                        fgList.TextMatrix(eventArgs.Row, 5) = Math.Abs(pRemain)
                        fgList.TextMatrix(eventArgs.Row, 4) = 0
                    ElseIf pRemain > 0 Then
                        fgList.TextMatrix(eventArgs.Row, 4) = Math.Abs(pRemain)
                        fgList.TextMatrix(eventArgs.Row, 5) = 0
                    End If
                End If
                If fgList.TextMatrix(eventArgs.Row, 2) <> "" And fgList.TextMatrix(eventArgs.Row, 1) <> "" Then
                    Dim query As String = "SELECT isnull(A_AstDetAllow.AllowFlag,0) as Allow FROM  A_AstDetAllow RIGHT OUTER JOIN  A_DetailAccIdent ON A_AstDetAllow.ClassCode = A_DetailAccIdent.DetailClass WHERE A_DetailAccIdent.DetailAccCode = " & Val(fgList.TextMatrix(eventArgs.Row, 1)) & " AND A_AstDetAllow.AstAccCode = " & Val(fgList.TextMatrix(eventArgs.Row, 2))
                    rsAst = New System.Data.DataView(SQLLib.SelectX(query))
                    If rsAst.Count = 0 Then
                        MsgBox(" معين " & fgList.TextMatrix(eventArgs.Row, 2) & " به طبقه تفصيل " & fgList.TextMatrix(eventArgs.Row, 1) & " دسترسى ندارد.")
                        ' On rejection the account cell is cleared and the editor reopened.
                        ' Exiting here skips nextCol.
                        fgList.TextMatrix(eventArgs.Row, 2) = ""
                        fgList.EditCell()
                        Exit Sub
                    End If
                    If rsAst(0).Item("Allow") = 0 Then
                        MsgBox(" معين " & fgList.TextMatrix(eventArgs.Row, 2) & " به طبقه تفصيل " & fgList.TextMatrix(eventArgs.Row, 1) & " دسترسى ندارد.")
                        fgList.TextMatrix(eventArgs.Row, 2) = ""
                        fgList.EditCell()
                        Exit Sub
                    End If
                End If
            Case 1 'ستون طبقه تفصيل'
                ' Same pair check as for column 2, but a rejected pair clears the detail cell,
                ' column 1, instead.
                ShowDetail()
                If fgList.TextMatrix(eventArgs.Row, 2) <> "" And fgList.TextMatrix(eventArgs.Row, 1) <> "" Then
                    Dim query As String = "SELECT isnull(A_AstDetAllow.AllowFlag,0) as Allow FROM  A_AstDetAllow RIGHT OUTER JOIN  A_DetailAccIdent ON A_AstDetAllow.ClassCode = A_DetailAccIdent.DetailClass WHERE A_DetailAccIdent.DetailAccCode = " & Val(fgList.TextMatrix(eventArgs.Row, 1)) & " AND A_AstDetAllow.AstAccCode = " & Val(fgList.TextMatrix(eventArgs.Row, 2))
                    Dim qAlwDtlAsd As New System.Data.DataView(SQLLib.SelectX(query))
                    If qAlwDtlAsd.Count = 0 Then
                        MsgBox(" معين " & fgList.TextMatrix(eventArgs.Row, 2) & " به طبقه تفصيل " & fgList.TextMatrix(eventArgs.Row, 1) & " دسترسى ندارد.")
                        fgList.TextMatrix(eventArgs.Row, 1) = ""
                        fgList.EditCell()
                        Exit Sub
                    End If
                    If qAlwDtlAsd(0).Item("Allow") = 0 Then
                        MsgBox(" معين " & fgList.TextMatrix(eventArgs.Row, 2) & " به طبقه تفصيل " & fgList.TextMatrix(eventArgs.Row, 1) & " دسترسى ندارد.")
                        fgList.TextMatrix(eventArgs.Row, 1) = ""
                        fgList.EditCell()
                        Exit Sub
                    End If
                End If
            Case 3 'ستون شرح'
                If Trim(fgList.TextMatrix(eventArgs.Row, 3)) = "" Then
                    ' An empty description shows a message and exits without moving the cursor.
                    JMPUB.Message.Msg(".شرح آرتيكل را وارد كنيد")
                    Exit Sub
                Else
                    ' The previous row's column 5 decides which amount column nextCol may stop at.
                    ' If it is 0, column 4 is enabled and column 5 skipped; otherwise the reverse.
                    If Val(fgList.TextMatrix(eventArgs.Row - 1, 5)) = 0 Then
                        ColFlags(4) = True
                        ColFlags(5) = False
                    Else
                        ColFlags(4) = False
                        ColFlags(5) = True
                    End If
                End If
            Case 4
                ' A non-numeric amount is blanked and the handler exits before calcSum runs.
                If Not IsNumeric(fgList.TextMatrix(eventArgs.Row, eventArgs.Col)) Then
                    fgList.TextMatrix(eventArgs.Row, eventArgs.Col) = ""
                    Exit Sub
                End If
                ' A nonzero amount zeroes column 5 and removes it from nextCol's stops. A zero
                ' amount makes column 5 reachable again.
                If Val(Trim(fgList.TextMatrix(eventArgs.Row, eventArgs.Col))) = 0 Then
                    ColFlags(5) = True
                Else
                    ColFlags(5) = False
                    fgList.TextMatrix(eventArgs.Row, 5) = "0"
                End If
                calcSum()

            Case 5
                If Not IsNumeric(fgList.TextMatrix(eventArgs.Row, eventArgs.Col)) Then
                    fgList.TextMatrix(eventArgs.Row, eventArgs.Col) = ""
                    Exit Sub
                End If
                ' Mirror of the column 4 case, with the two amount columns swapped.
                If Val(Trim(fgList.TextMatrix(eventArgs.Row, eventArgs.Col))) = 0 Then
                    ColFlags(4) = True
                Else
                    ColFlags(4) = False
                    fgList.TextMatrix(eventArgs.Row, 4) = "0"
                End If
                calcSum()
        End Select
        ' The parentheses pass copies, so nextCol's ByRef parameters cannot write back into
        ' fgList.Row and fgList.Col.
        nextCol((fgList.Row), (fgList.Col))
    End Sub

    ''' <summary>
    ''' Runs when the cursor moves. eventFlag makes any nested call return immediately while this
    ''' handler changes rows, and every exit path resets it to False.
    ''' </summary>
    Private Sub fgList_AfterRowColChange(ByVal sender As Object, ByVal eventArgs As C1.Win.C1FlexGrid.RangeEventArgs) Handles fgList.AfterRowColChange
        If eventFlag Then Exit Sub
        eventFlag = True
        ' All of the work happens only when the row changes, not when only the column changes.
        If eventArgs.OldRange.r1 <> eventArgs.NewRange.r1 Then
            ' A row being left with an account in column 2 and column 14 empty is checked against
            ' AutoDocflag. Accounts flagged for automatic documents have the whole row wiped, and
            ' the handler exits before AccDesc is updated.
            If fgList.TextMatrix(eventArgs.OldRange.r1, 2) <> "" And fgList.TextMatrix(eventArgs.OldRange.r1, 14) = "" Then
                Dim rsAstIdent As New System.Data.DataView(SQLLib.UseX("A_AstAccIdent", "AstAccCode = " & Val(fgList.TextMatrix(eventArgs.OldRange.r1, 2))))
                If rsAstIdent.Count > 0 AndAlso rsAstIdent(0).Item("AutoDocflag") = True Then
                    JMPUB.Message.Msg("امكان صدور سند دستي براي اين معين وجود ندارد.")
                    Dim i As Short
                    For i = 1 To fgList.Cols - 1
                        fgList.TextMatrix(eventArgs.OldRange.r1, i) = ""
                    Next
                    eventFlag = False
                    Exit Sub
                End If
            End If
            ' The description shows columns 7 and 8 joined by " - ", plus column 9 when it is not
            ' empty, for example "A - B - C".
            AccDesc.Text = fgList.TextMatrix(eventArgs.NewRange.r1, 7) & " - " & fgList.TextMatrix(eventArgs.NewRange.r1, 8) & IIf(fgList.TextMatrix(eventArgs.NewRange.r1, 9) = "", "", " - " & fgList.TextMatrix(eventArgs.NewRange.r1, 9))
            If Trim(fgList.TextMatrix(eventArgs.NewRange.r1, 6)) = "0" Then collock(1) = False Else collock(1) = True
            ' A row left without an account is removed, except the last row, which is only blanked
            ' so the placeholder stays. Row numbers and totals are then rebuilt.
            If Trim(fgList.TextMatrix(eventArgs.OldRange.r1, 2)) = "" Then
                If eventArgs.OldRange.r1 = fgList.Rows - 1 Then
                    fgList.Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpText, eventArgs.OldRange.r1, 1, eventArgs.OldRange.r1, fgList.Cols - 1) = ""
                Else
                    fgList.RemoveItem(eventArgs.OldRange.r1)
                End If
                JMPUB.Tools.insertRowNumberOLE((fgList))
                calcSum()
            End If
        End If
        eventFlag = False
    End Sub

    Private Sub fgList_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles fgList.Enter
        ' Restores the column-1 lock from column 6 of the current row when the grid gets focus.
        If Trim(fgList.TextMatrix(fgList.Row, 6)) = "0" Then collock(1) = False Else collock(1) = True
    End Sub

    Private Sub fgList_KeyDown(ByVal sender As Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles fgList.KeyDown
        ' F5 swaps the two amount columns in the Add, Edit and Search states, then recalculates
        ' the totals. Column 11 is not recalculated here.
        If Cstate = enmFormState.Add Or Cstate = enmFormState.Edit Or Cstate = enmFormState.Search Then
            If eventArgs.KeyCode = System.Windows.Forms.Keys.F5 Then
                Dim swapValue As String = fgList.TextMatrix(fgList.Row, 4)
                fgList.TextMatrix(fgList.Row, 4) = fgList.TextMatrix(fgList.Row, 5)
                fgList.TextMatrix(fgList.Row, 5) = swapValue
                calcSum()
            End If
        End If
    End Sub

    ''' <summary>
    ''' F2 opens a lookup helper: an account search for column 2, a detail-level search for column 1
    ''' and article help for column 3. Each helper writes into txtTemp, and HelpFlag stays True
    ''' while it runs.
    ''' </summary>
    Private Sub fgList_KeyUpEdit(ByVal sender As Object, ByVal eventArgs As C1.Win.C1FlexGrid.KeyEditEventArgs) Handles fgList.KeyUpEdit
        If Cstate = enmFormState.Add Or Cstate = enmFormState.Edit Or Cstate = enmFormState.Search Then
            If eventArgs.KeyCode = System.Windows.Forms.Keys.F2 Then
                txtTemp.Text = ""
                HelpFlag = True
                Select Case eventArgs.Col
                    Case 2
                        DscSrch(enmSearchCode.srchAccIdent, txtTemp, AccDesc)
                    Case 1
                        DscSrch(enmSearchCode.srchAccDetailLevel, txtTemp, AccDesc)
                    Case 3
                        ArticleHelp((txtTemp))
                End Select
                ' The result goes into the edited cell. In any other column no helper runs, so the
                ' cell receives the cleared txtTemp text.
                fgList.TextMatrix(eventArgs.Row, eventArgs.Col) = Trim(txtTemp.Text)
                fgList.Row = eventArgs.Row
                fgList.Col = eventArgs.Col
                HelpFlag = False
                ' A non-empty result is passed through fgList_AfterEdit so it gets the same
                ' lookups and checks as typed input.
                If Trim(txtTemp.Text) <> "" Then fgList_AfterEdit(fgList, New C1.Win.C1FlexGrid.RowColEventArgs(eventArgs.Row, eventArgs.Col))
            End If
            If eventArgs.KeyCode = System.Windows.Forms.Keys.F5 Then
                Dim swapValue As String = fgList.TextMatrix(eventArgs.Row, 4)
                fgList.TextMatrix(eventArgs.Row, 4) = fgList.TextMatrix(eventArgs.Row, 5)
                fgList.TextMatrix(eventArgs.Row, 5) = swapValue
                calcSum()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Cancels editing in several cases. Column 11 is blocked when column 12 holds "ريال", and
    ''' column 12 is always blocked. A column locked in collock is blocked, checked by fgList.Col
    ''' rather than eventArgs.Col. Column 1 is blocked until column 2 has a value.
    ''' </summary>
    Private Sub fgList_StartEdit(ByVal sender As Object, ByVal eventArgs As C1.Win.C1FlexGrid.RowColEventArgs) Handles fgList.StartEdit
        If Trim(fgList.TextMatrix(eventArgs.Row, 12)) = "ريال" And eventArgs.Col = 11 Then eventArgs.Cancel = True
        If eventArgs.Col = 12 Then eventArgs.Cancel = True
        If collock(fgList.Col) = True Then eventArgs.Cancel = True
        If eventArgs.Col = 1 And Trim(fgList.TextMatrix(eventArgs.Row, 2)) = "" Then eventArgs.Cancel = True
    End Sub

    ''' <summary>
    ''' Steps to the previous document. The sorted, distinct TempDocNo list is built from
    ''' strMoveFilter only on the first use after FirstLast is set. When the number shows "جديد", it
    ''' jumps to the last entry.
    ''' </summary>
    Private Sub SSCommand1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ssCommand1.Click
        If FirstLast Then
            adcdoc.DataSource = SQLLib.SelectX("select  distinct top 100 percent  tempDocNo from (" & strMoveFilter & ") x order by tempDocNo")
            Debug.Print(strMoveFilter)
            FirstLast = False
        End If
        If TempDocNo.Text = "جديد" Then
            If adcdoc.Count = 0 Then Exit Sub
            adcdoc.MoveLast()
        Else
            If adcdoc.Count > 0 Then adcdoc.GetEnumerator().Reset()
            adcdoc.Find("tempdocno", TempDocNo.Text)
            ' Position 1 is treated as the first stop, so stepping back never moves below it.
            If adcdoc.Position <> 1 Then adcdoc.MovePrevious()
        End If
        If TempDocNo.Text = "جديد" Or (adcdoc.Position <> 1 And adcdoc.Position <> adcdoc.Count - 1) Then
            If WhenExit Then
                ' When WhenExit is set, message 12 asks for confirmation and any answer other than
                ' Yes cancels the move.
                If JMPUB.Message.Msg(12, MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.SystemModal) <> MsgBoxResult.Yes Then Exit Sub
            End If
            ' The item index is adcdoc.Position for the "جديد" case and 0 otherwise.
            ' TempDocNo_Valid then loads the chosen number.
            TempDocNo.Text = Trim(Str(adcdoc(IIf(TempDocNo.Text = "جديد", adcdoc.Position, 0))("TempDocNo")))
            TempDocNo_Valid()
        End If

    End Sub

    ''' <summary>
    ''' Steps to the next document using the same once-built list, and does nothing while the number
    ''' shows "جديد".
    ''' </summary>
    Private Sub SSCommand2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ssCommand2.Click
        If FirstLast Then
            adcdoc.DataSource = SQLLib.SelectX("select distinct tempDocNo from ( " & strMoveFilter & " ) x order by tempDocNo")
            FirstLast = False
        End If
        If TempDocNo.Text = "جديد" Then Exit Sub
        If adcdoc.Count > 0 Then adcdoc.Position = 1
        adcdoc.Find("tempdocno", TempDocNo.Text)
        ' Advances unless already at Count - 1, and loads a document only when the final position
        ' is not Count - 1.
        If adcdoc.Position <> adcdoc.Count - 1 Then adcdoc.MoveNext()
        If adcdoc.Position <> adcdoc.Count - 1 Then
            If WhenExit Then
                If JMPUB.Message.Msg(12, MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.SystemModal) <> MsgBoxResult.Yes Then Exit Sub
            End If
            TempDocNo.Text = Trim(Str(adcdoc(0)("TempDocNo")))
            TempDocNo_Valid()
        End If

    End Sub

#End Region

#Region "توابع"
    ''' <summary>
    ''' Finds tCol's index in colOrder (indices 0 to Cols - 2), then walks colOrder cyclically
    ''' modulo Cols - 1. It stops at the first column that is visible, enabled in ColFlags and not
    ''' locked. If tCol is not found, the walk starts at index 1.
    ''' </summary>
    Private Sub nextCol(ByRef tRow As Integer, ByRef tCol As Integer)
        Dim nCol As Short
        Dim tfill As Boolean
        Dim i As Short

        Dim tmpOrder As Short
        For i = 0 To fgList.Cols - 2
            If colOrder(i) = tCol Then
                tmpOrder = i
            End If
        Next i
        ' For example, with 15 columns there are 14 order slots, so index 13 wraps to (13 + 1) Mod
        ' 14 = 0.
        tmpOrder = ((tmpOrder + 1) Mod (fgList.Cols - 1))
        nCol = colOrder(tmpOrder)
        tfill = False

        While Not tfill
            If (Not fgList.ColHidden(nCol)) And ColFlags(nCol) And Not collock(nCol) Then
                fgList.Col = nCol
                tfill = True
            Else
                tmpOrder = ((tmpOrder + 1) Mod (fgList.Cols - 1))
                nCol = colOrder(tmpOrder)
            End If

            ' Passing order index 0 moves to the next row unless tRow is already the last row.
            If tmpOrder = 0 Then
                If tRow <> fgList.Rows - 1 Then fgList.Row = tRow + 1
            End If
        End While

        ' Landing on column 12 jumps to column 2 of the following row.
        If fgList.Col = 12 Then
            fgList.Col = 2
            fgList.Row += 1
        End If
    End Sub
#End Region

End Class
