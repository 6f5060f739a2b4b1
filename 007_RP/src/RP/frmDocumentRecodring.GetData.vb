' Prepares the form for either a new document or an existing one. For ADD, it checks that the
' form's financial year matches objYear, stamps today's date, resets the counters and switches
' state. For MODIFY, it copies header fields from the first A_AccDocuments row into the controls
' and fills fgList through ReportFGOLE, filtered by year and TempDocNo. It then shades runs of
' rows that share a column-17 value, recomputes the sums and picks a read-only or editable state.
' Any error after On Error is raised jumps to Er, which shows its description.
Option Strict Off
Option Explicit On

Imports JMPUB

Namespace RP
    Partial Friend Class frmDocumentRecodring
        Inherits DevExpress.XtraEditors.XtraForm

        ''' <summary>
        ''' OLE colour for the shaded row groups; it alternates with WhiteConstant.
        ''' </summary>
        Const SkyBlueConstant As Integer = &HFFFFC0

        Private Sub GetData(ByRef NState As enmFormState)

            Dim I As Integer
            Dim Gr As Boolean

            Dim CDocNum As String

            Err.Clear()

            ' This runs before On Error GoTo Er is set, so an exception here does not reach the Er
            ' handler.
            fgList.FinishEditing(True)

            On Error GoTo Er

            OldUser = MyUserCode

            Select Case NState

                Case enmFormState.ADD

                    ' On a year mismatch the message is shown and the method exits before any
                    ' state is changed.
                    If Val(FinancYear.Text) = objYear.Financyear Then
                        DocDate = DateConvert.DtoN(CurDate)
                    Else
                        MsgBox("سال جاری با سال فرم هماهنگ نمیباشد.", MsgBoxStyle.Critical)
                        Exit Sub
                    End If
                    dtpLogin.Text = DateConvert.NtoD(DocDate)
                    AutoFlag = 0
                    Dim Sid As Short = 0
                    Dim Lid As Integer = 0
                    UnitName(Sid, Lid, 0)

                    SetState(NState)

                    ' A new document starts with no grid rows counted.
                    RowCounter = 0

                Case enmFormState.MODIFY

                    DocOpCode = NullCheck(A_AccDocuments(0)("DocOpCode"), 0)

                    DocDate = A_AccDocuments(0)("DocDate")
                    DocStatus = A_AccDocuments(0)("DocStatus")
                    cmbDocStatus.SelectedIndex = A_AccDocuments(0)("DocStatus")

                    NDate = DocDate
                    dtpLogin.Text = DateConvert.NtoD(NDate)
                    AutoFlag = A_AccDocuments(0)("AutoFlag")

                    Dim Sid As Short = A_AccDocuments(0)("SystemCode")
                    Dim Lid As Integer = A_AccDocuments(0)("UserCode")
                    ' Sid and Lid are written back into the row after the call, so any change
                    ' UnitName makes to them is kept.
                    UnitName(Sid, Lid, NullCheck(A_AccDocuments(0)("DocOpCode"), 0))
                    A_AccDocuments(0)("UserCode") = Lid
                    A_AccDocuments(0)("SystemCode") = Sid
                    OldUser = A_AccDocuments(0)("UserCode")
                    DocDesc.Text = A_AccDocuments(0)("DocDesc")
                    ' A zero document number is shown as an empty box.
                    TotalDocNo.Text = IIf(A_AccDocuments(0)("TotalDocNo") <> 0, A_AccDocuments(0)("TotalDocNo"), "")
                    AlDocNo.Text = IIf(A_AccDocuments(0)("AlDocNo") <> 0, A_AccDocuments(0)("AlDocNo"), "")

                    ' Doubled quotes keep the year literal intact, and the invariant culture keeps
                    ' the number's decimal point as '.'. If TempDocNo is not numeric, CDec fails
                    ' and control jumps to Er.
                    cond = " FinancYear = '" & Replace(FinancYear.Text, "'", "''") & "' And TempDocNo = " & CDec(TempDocNo.Text).ToString(System.Globalization.CultureInfo.InvariantCulture)
                    cond = cond & " order by idrow asc "

                    System.Windows.Forms.Application.DoEvents()

                    fgList.Redraw = 0
                    ReportFGOLE("A_vwAccDocuments", fgList, cond, False, True, False, -1, 1, Nothing, "")
                    fgList.Redraw = 1

                    Gr = False

                    With fgList

                        .Redraw = 0
                        For I = 1 To .Rows - 1

                            ' Row 1 only seeds CDocNum and is not painted. For column-17 values A,
                            ' A, B, C, C, row 2 is white, row 3 is sky blue, and rows 4 and 5 are
                            ' white again.
                            If I = 1 Then
                                CDocNum = Trim(.get_TextMatrix(I, 17))
                            Else
                                If Trim(.get_TextMatrix(I, 17)) = CDocNum Then
                                    If Gr Then
                                        PaintC(fgList, I, System.Drawing.ColorTranslator.FromOle(SkyBlueConstant))
                                    Else
                                        PaintC(fgList, I, WhiteConstant)
                                    End If
                                Else
                                    Gr = Not (Gr)
                                    CDocNum = Trim(.get_TextMatrix(I, 17))
                                    If Gr Then
                                        PaintC(fgList, I, System.Drawing.ColorTranslator.FromOle(SkyBlueConstant))
                                    Else
                                        PaintC(fgList, I, WhiteConstant)
                                    End If
                                End If
                            End If

                            ' RowData records the band, 1 for shaded and 0 for white.
                            .set_RowData(I, IIf(Gr, 1, 0))

                            If Trim(.get_TextMatrix(I, 4)) = "0" Then .set_TextMatrix(I, 4, "")

                        Next I
                        .Redraw = 1

                    End With

                    ' The count excludes the header row 0.
                    RowCounter = fgList.Rows - 1

                    FillDesc(1)

                    fgList.Col = 1

                    calcSum()

                    ' A nonzero AlDocNo or a set AutoFlag locks the document into show mode.
                    If CBool(Val(AlDocNo.Text) <> 0) Or AutoFlag Then
                        DocModFlag = False
                        SetState(enmFormState.ShowMode)
                    Else
                        DocModFlag = True
                        SetState(enmFormState.MODIFY)
                    End If

                    ' Both searches start at row 1. If both are set, the _IdRow search runs last
                    ' and decides the selected row.
                    If Trim(_srchArticle) <> "" Then
                        fgList.Focus()
                        fgList.ColSel = 6
                        fgList.Row = fgList.FindRow(Trim(_srchArticle), 1, 6, False, True)
                    End If

                    If _IdRow <> 0 Then
                        fgList.Focus()
                        fgList.ColSel = 0
                        fgList.Row = fgList.FindRow(Trim(_IdRow), 1, 16, False, True)
                    End If

            End Select

            ' Keeps the normal path from falling into the Er handler.
            Exit Sub

Er:
            MsgBox(Err.Description)
        End Sub
    End Class
End Namespace
