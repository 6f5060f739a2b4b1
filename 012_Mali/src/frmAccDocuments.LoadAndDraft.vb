' Loads an accounting voucher into the form and keeps a single per-user draft of its article grid.
' TempDocNo_Valid checks the typed number and the user's rights, then calls GetData in append or
' browse state. In browse state GetData fills the header and the fgList grid, shades groups of
' rows, and picks an editable or read-only state. TempSave and TempRetreiv write and read the
' draft rows keyed by the current user code. The other handlers update the voucher status in place
' and set the move filter and the FirstLast flag.
Partial Friend Class frmAccDocuments
    Inherits DevExpress.XtraEditors.XtraForm

#Region "  اعلان"

    ''' <summary>
    ''' OLE colour value, turned into a Color through ColorTranslator.FromOle, used for the shaded
    ''' bands in fgList.
    ''' </summary>
    Private Const SkyBlueConstant As Integer = 16777152

#End Region


#Region " حهت نمايش حساب هايي كه اخرين سطع هستند به طريق زير - عدم نمايشن حساب-ساير هزينه هاي تامين مالي "
#End Region
#Region "    بارگذاري اطلعات  "


    Private Sub GetData(ByRef NState As JMPUB.Pub1.enmFormState)
        On Error GoTo L0
        Err.Clear()

        ' Browse state overwrites this with the voucher's owner, so in append state the current
        ' user counts as the owner.
        OldUser = JMPUB.Pub1.MyUserCode

        Select Case NState
            Case JMPUB.Pub1.enmFormState.EnmAppendState

                ' The date is only reset to today when the form's financial year is the current
                ' one; otherwise DocDate keeps its earlier value and is just shown again.
                If Val(FinancYear.Text) = JMPUB.Pub1.objYear.Financyear Then

                    DocDate = JMPUB.DateConvert.DtoN(JMPUB.Pub1.curDate)
                Else

                End If
                SemiDocDate.Text = JMPUB.DateConvert.NtoD(DocDate)
                AutoFlag = False

                UnitName(0, 0)
                SetState(NState)
                RowCounter = 0


            Case JMPUB.Pub1.enmFormState.EnmBrowseState


                JMPUB.Pub1.DocOpCode = JMPUB.Tools.NullCheck(A_AccDocuments.Item(0).Item("DocOpCode"), 0)
                DocDate = A_AccDocuments.Item(0).Item("DocDate")
                DocStatus = A_AccDocuments.Item(0).Item("DocStatus")
                ' DocStatus is set on the line above first, so the SelectedIndexChanged handler
                ' sees equal values and does not write the status back to the database.
                cmbDocStatus.SelectedIndex = A_AccDocuments.Item(0).Item("DocStatus")
                NDate = DocDate
                SemiDocDate.Text = JMPUB.DateConvert.NtoD(NDate)
                AutoFlag = A_AccDocuments.Item(0).Item("AutoFlag")
                UnitName(A_AccDocuments.Item(0).Item("SystemCode"), A_AccDocuments.Item(0).Item("UserCode"))
                OldUser = A_AccDocuments.Item(0).Item("UserCode")
                DocDesc.Text = A_AccDocuments.Item(0).Item("DocDesc")
                ' A stored zero is shown as an empty box rather than "0"; AlDocNo below follows
                ' the same rule.
                TotalDocNo.Text = IIf(A_AccDocuments.Item(0).Item("TotalDocNo") <> 0, A_AccDocuments.Item(0).Item("TotalDocNo"), "")
                AlDocNo.Text = IIf(A_AccDocuments.Item(0).Item("AlDocNo") <> 0, A_AccDocuments.Item(0).Item("AlDocNo"), "")
                cond = " FinancYear = '" & Replace(FinancYear.Text, "'", "''") & "' And TempDocNo = " & TempDocNo.Text
                cond = cond & " order by idrow asc "
                ' The grid rows come from the view for this year and voucher number, ordered by
                ' idrow, so a group's rows stay next to each other for the banding below.
                JMPUB.Tools.ReportFGOLE("A_vwAccDocuments", fgList, cond, False, True, False, -1, 1, Nothing, "")

                Dim row As Short
                Dim color As Boolean
                Dim firstColumn, currentColumn As String
                color = False
                With fgList
                    .Redraw = C1.Win.C1FlexGrid.Classic.RedrawSettings.flexRDNone
                    ' Bands rows by column 15: each change of value flips the colour, and equal
                    ' neighbours keep it. For values A,A,B,B,C: row 2 is white, rows 3-4 are
                    ' shaded and row 5 is white. Row 1 only seeds the key and is not painted here.
                    For row = 1 To .Rows - 1
                        If row = 1 Then
                            firstColumn = Trim(.TextMatrix(row, 15))
                        Else
                            currentColumn = Trim(.TextMatrix(row, 15))
                            If currentColumn = firstColumn Then
                                If color Then
                                    PaintC(fgList, row, System.Drawing.ColorTranslator.FromOle(SkyBlueConstant))
                                Else
                                    PaintC(fgList, row, WhiteConstant)
                                End If
                            Else
                                color = Not color
                                firstColumn = Trim(.TextMatrix(row, 15))
                                If color Then
                                    PaintC(fgList, row, System.Drawing.ColorTranslator.FromOle(SkyBlueConstant))

                                Else
                                    PaintC(fgList, row, WhiteConstant)
                                End If

                            End If
                        End If
                        ' RowData keeps the band (1 shaded, 0 white) for use after the grid is
                        ' redrawn.
                        .RowData(row) = IIf(color = True, 1, 0)
                        If Trim(.TextMatrix(row, 1)) = "0" Then
                            .TextMatrix(row, 1) = ""
                        End If
                    Next row
                    .Redraw = C1.Win.C1FlexGrid.Classic.RedrawSettings.flexRDDirect
                End With

                ' Row 0 is the header, so this is the count of data rows.
                RowCounter = fgList.Rows - 1
                fgList.Col = 2
                calcSum()
                ' A voucher with a final number, or one made automatically, opens read-only in
                ' navigate state; any other voucher stays editable.
                If (Val(AlDocNo.Text) <> 0) Or AutoFlag Then
                    DocModFlag = False
                    SetState(JMPUB.Pub1.enmFormState.EnmNavigateState)
                Else
                    DocModFlag = True
                    SetState(JMPUB.Pub1.enmFormState.EnmBrowseState)
                End If

        End Select
        Exit Sub
' Any runtime error in either branch ends the load here and shows its message.
L0:
        MsgBox(Err.Description)
    End Sub

    Private Function TempSave() As Boolean

        Err.Clear()
        TempSave = False
        Dim ListFields As String
        Dim ListValues As String
        Dim DeleteFG As Boolean
        ' A user's draft is all rows of A_preAccDocItems with their preUserCode, so each user has
        ' at most one draft.
        cond = "preUserCode = " & JMPUB.Pub1.MyUserCode
        Dim CTempDocNo As DataView = New DataView(JMPUB.SQLLib.UseX("A_vwpreAccDocItems", cond, Nothing, "", 0, 200, False, 3600))
        If CTempDocNo.Count > 0 Then
            If JMPUB.Message.Msg("آيا اين سند جايگزين پيش نويس قبلي شود؟", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                ' Answering No leaves the existing draft and the grid untouched, and the function
                ' returns False.
                GoTo L1
            End If
        End If
        CTempDocNo.Dispose()

        ' A last row with zero in column 2 is treated as the empty entry row and dropped so it is
        ' not saved. DeleteFG lets both exit paths add it back.
        If Val(fgList.TextMatrix(fgList.Rows - 1, 2)) = 0 Then
            fgList.Rows = fgList.Rows - 1
            DeleteFG = True
        Else
            DeleteFG = False
        End If


        Dim trans As SqlClient.SqlTransaction
        trans = JMPUB.Pub1.MyCn.BeginTransaction()

        ' The old draft is deleted before the save, so the new grid replaces it rather than
        ' merging with it.
        JMPUB.SQLLib.ExecuteX("Delete from A_preAccDocItems where preUserCode = " & JMPUB.Pub1.MyUserCode, False, 200, False, True, 0, Nothing)
        ListFields = "DocDesc , preUserCode "
        ListValues = "'" & Replace(Me.DocDesc.Text, "'", "''") & "' , " & JMPUB.Pub1.MyUserCode
        ' DocDesc and the user code are written to every saved row, next to the listed grid
        ' columns. A False result runs through to L0 and rolls back.
        If JMPUB.SQLLib.SaveFG("A_preAccDocItems", fgList, ListFields, ListValues, "AstAccCode", "DetailAccCode", "ArticleDesc", "DebtPrice", "CredPrice", "AccCondition", "totalAccDesc", "AstAccDesc", "DetailAccDesc", "", "", "", "", "", "", 1, "", "", "", True, False, "", "", 0, "", "", "", "", "", "", Nothing) = False Then

        Else

            If Err.Number > 0 Then
                GoTo L0
            End If

            trans.Commit()
            TempSave = True

            If DeleteFG = True Then
                fgList.Rows = fgList.Rows + 1
            End If
            ' Skips the rollback block once the commit has succeeded.
            GoTo L1
        End If
L0:
        If DeleteFG = True Then
            fgList.Rows = fgList.Rows + 1
        End If
        trans.Rollback()
L1:

    End Function

    Private Function TempRetreiv() As Boolean

        Err.Clear()
        TempRetreiv = False
        Dim cond As String = "preUserCode = " & JMPUB.Pub1.MyUserCode
        Dim CTempDocNo As DataView = New DataView(JMPUB.SQLLib.UseX("A_vwpreAccDocItems", cond, Nothing, "", 0, 200, False, 3600))
        ' With no draft, focus goes back to the voucher number and the function returns False.
        If CTempDocNo.Count = 0 Then
            JMPUB.Message.Msg(" پيش نويسي  موجود نيست", 64 + 4096)
            TempDocNo.Focus()
            Exit Function
        End If
        ' A restored draft is treated as a new manual voucher: today's date, no final or total
        ' number, and no auto flag.
        SemiDocDate.Text = JMPUB.Pub1.curDate
        DocDate = JMPUB.DateConvert.DtoN(JMPUB.Pub1.curDate)
        UnitName(0, 0)
        AutoFlag = False
        AlDocNo.Text = ""
        TotalDocNo.Text = ""
        ' The description is taken from the first draft row, since TempSave wrote the same text to
        ' every row.
        DocDesc.Text = CTempDocNo.Item(0).Item("DocDesc")
        CTempDocNo.Dispose()

        JMPUB.Tools.ReportFGOLE("A_vwpreAccDocItems", fgList, cond, False, True, False, -1, 1, Nothing, "")

        Dim r As Short
        With fgList

            For r = 1 To .Rows - 1
                If Trim(.TextMatrix(r, 1)) = "0" Then
                    .TextMatrix(r, 1) = ""
                End If

            Next r
            ' Row numbers are filled in again after loading, and the totals are recalculated from
            ' the restored amounts.
            JMPUB.Tools.insertRowNumberOLE(fgList)
            calcSum()

        End With
        If Err.Number > 0 Then
            JMPUB.Message.Msg(" عدم بازيابي  پيش نويس", 64 + 4096)
        Else
            TempRetreiv = True
        End If

    End Function


#End Region

    Private Sub TempDocNo_Valid()
        ' An empty box, or the fixed placeholder word, starts a new voucher without querying the
        ' database.
        If Len(TempDocNo.Text) = 0 Or TempDocNo.Text = "جديد" Then
            GetData(JMPUB.Pub1.enmFormState.EnmAppendState)
            Exit Sub
        End If
        If Not JMPUB.Tools.IsNormal(TempDocNo.Text) Then
            JMPUB.Message.Msg("شماره سند بايد عدد صحيح بزرگتر از صفر باشد", 64 + 4096)
            Exit Sub
        End If
        cond = " FinancYear = " & Val(FinancYear.Text) & "  And TempDocNo = " & TempDocNo.Text
        A_AccDocuments = New DataView(JMPUB.SQLLib.UseX("A_AccDocuments", cond, Nothing, "", 0, 200, False, 3600))
        ' An unknown number opens a new voucher under that number, but only for users with write
        ' rights.
        If A_AccDocuments.Count = 0 Then
            If UserAcR.IsWrite = False Then
                JMPUB.Message.Msg("اجازه درج  سند نداريد", MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            GetData(JMPUB.Pub1.enmFormState.EnmAppendState)

        Else
            ' Users without read-all rights may open only their own vouchers.
            If A_AccDocuments.Item(0)("UserCode") <> JMPUB.Pub1.MyUserCode And UserAcR.IsReadAll = False Then
                JMPUB.Message.Msg("اجازه خواندن  سند ديگران را نداريد", MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            GetData(JMPUB.Pub1.enmFormState.EnmBrowseState)
        End If
        ' Reached only when GetData was called; the early exits above leave WhenExit as it was.
        WhenExit = False
    End Sub
    Private Sub SemiDocDate_Valid()
        ' This is the empty input mask, and it stores 0 as the date.
        If SemiDocDate.Text = "/__/__" Then
            DocDate = 0
        Else
            JMPUB.Pub1.objYear.DateCorrect(SemiDocDate.Text, True)
            DocDate = JMPUB.DateConvert.DtoN(SemiDocDate.Text)
        End If

    End Sub


    Private Sub cmbDocStatus_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbDocStatus.SelectedIndexChanged
        ' Equal values mean the change came from loading, not from the user, so nothing is
        ' written.
        If Me.cmbDocStatus.SelectedIndex = DocStatus Then
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        ' The status is saved at once, outside the voucher's save path, for this year and voucher
        ' number.
        Dim iret = JMPUB.SQLLib.ExecuteX(" Update A_AccDocuments set DocStatus = " & cmbDocStatus.SelectedIndex.ToString() & " WHERE FinancYear = " & Val(FinancYear.Text) & "   AND TempDocNo  = " & Val(TempDocNo.Text), False, 200, False, True, 0, Nothing)
        If iret >= 0 Then
            Beep()
            DocStatus = cmbDocStatus.SelectedIndex
            ' The cached voucher rows are reset so older status data is not reused.
            A_AccDocuments.Table.Reset()

        Else
            MsgBox(Err.Description)


        End If
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub cmdMoveFilter_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdMoveFilter.Click
        Dsc_Srch.fvpDesc = ""

        Dim frmReportGenerator As New InvAcc.frmReportGenerator
        frmReportGenerator.callerForm = Me
        ' The report generator writes the chosen filter into Dsc_Srch.fvpDesc, which was cleared
        ' above so a cancelled dialog can be detected.
        frmReportGenerator.outcall(311, True, "فيلتر سندها", Nothing, "", True, "", True)
        ' An empty result keeps the current move filter.
        If Dsc_Srch.fvpDesc = "" Then
            Exit Sub
        End If
        strMoveFilter = Dsc_Srch.fvpDesc : FirstLast = True

    End Sub

    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        ' Sets FirstLast without changing the stored move filter.
        FirstLast = True
    End Sub
End Class
