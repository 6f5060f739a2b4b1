' Handles record navigation and base-document lookup for the goods receipt/delivery form. The two
' navigation handlers move the adcRDNo binding source and write the chosen document number into
' mseRDNo, left-padded with spaces to six characters. They then call mseRDNo_KeyDown with Enter,
' and that handler loads the record. The next handler first re-queries adcRDNo from GoodRecDlvH
' joined to GoodRecDlv, limited to the current type, inventory, financial year and numbers above
' the one shown. When a filter is active, it is also limited to the ids returned by the query held
' in Me.Tag. RDBaseNo_KeyDown opens a search on F2; on Enter it validates the base year and
' inventory, looks up the base document and copies its detail codes and type group into the form.
Imports JMPUB.SQLLib
Imports JMPUB
Imports JMPUB.Message
Imports JMPUB.Pub1
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.Data
Imports System.Data.SqlClient

Partial Public Class frmGoodInOut
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' PCall 0 steps one row back and any other value jumps to the last row. Only when the
    ''' resulting position is the last row does anything load: the number becomes that row's RDNo
    ''' plus one, so 41 becomes "    42", and the Enter handler runs with it. At any other position
    ''' only the binding moves.
    ''' </summary>
    Private Sub SSCommand1_Click(Optional ByRef PCall As Short = 0)
        With adcRDNo
            If PCall = 0 Then
                .MovePrevious()
            Else
                .MoveLast()
            End If
            If .Position = .Count - 1 Then
                mseRDNo.Text = Space(6 - Len(CStr(.Current("RDNo") + 1))) & .Current("RDNo") + 1
                mseRDNo_KeyDown(mseRDNo, New KeyEventArgs(Keys.Enter))
            End If
        End With

        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Uses the same PCall convention as SSCommand1_Click. Instead of stepping through an existing
    ''' list, it rebuilds adcRDNo's query on every call from the number currently shown.
    ''' </summary>
    Private Sub SSCommand2_Click(Optional ByRef PCall As Short = 0)
        Dim Selstr As String
        Dim mRDNo As String = ""
        Me.Cursor = Cursors.WaitCursor

        'هدف این منطق داشتن رکوردی بعد از رکورد داخل مسته فرم است و باید رکورد با مشخصات فیلتر داده شود
        'لذا شرایط رکورد موردنظر را قرار می دهیم و همزمان اگر فرم در حالت فیلتر شده باشد رکورد دوم نیز در صورت وجود باید نشان داده شود

        mRDNo = IIf(Trim(mseRDNo.Text) = "", "-1", mseRDNo.Text)
        ' The filtered branch needs both activefilter and a Tag. Tag must hold a SELECT that
        ' returns an idRD column, because it is wrapped as a derived table below.
        If activefilter And Me.Tag IsNot Nothing Then
            mainFilter = "SELECT  " & _
                         "GoodRecDlvH.FinancYear , " & _
                         "Min(GoodRecDlvH.RDNO) As RDNO " & _
                         " FROM GoodRecDlvH " & _
                         "INNER JOIN GoodRecDlv ON GoodRecDlv.RDType = GoodRecDlvH.RDType " & _
                         "AND GoodRecDlv.FinancYear = GoodRecDlvH.FinancYear " & _
                         "AND GoodRecDlv.InvCode = GoodRecDlvH.InvCode And GoodRecDlv.RDNo = GoodRecDlvH.RDNo "


            mainFilter = mainFilter & " AND GoodRecDlvH.RDType = " & varRdType
            If dcmInvCode.SelectedIndex <> -1 Then
                mainFilter = mainFilter & " AND GoodRecDlvH.InvCode = " & dcmInvCode.SelectedValue
            End If
            ' Quotes in the year text are doubled. A blank number box was turned into "-1" above,
            ' so every non-negative RDNO qualifies.
            mainFilter = mainFilter & " And GoodRecDlvH.FinancYear = '" & Replace(mseFinancYear.Text, "'", "''") & "' and  GoodRecDlvH.RDNO > " & Val(mRDNo)

            mainFilter = mainFilter & " where GoodRecDlvH.idRD in (select idRD from (" & Me.Tag.ToString & ") tmpTbl) "

            ' Grouping only by the financial year, which the join condition pins to one value,
            ' collapses the result to at most one row. That row holds the smallest RDNO above the
            ' shown one, the next document.
            Selstr = mainFilter & " Group By GoodRecDlvH.FinancYear"

            adcRDNo.DataSource = JMPUB.SQLLib.SelectX(Selstr)

            ' With a blank box, the source is only placed on its first row. Nothing is written to
            ' mseRDNo and no load is triggered.
            If Trim(mseRDNo.Text) = "" Then
                If adcRDNo.Count = 0 Then
                    MsgBox("هيچ ركوردي موجود نيست.")
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If
                adcRDNo.MoveFirst()
            Else
                If adcRDNo.Count = 0 Then
                    MsgBox(".آخرین رکورد", MsgBoxStyle.Information, "توجه")
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If
                ' The shown number is excluded by RDNO > mRDNo, so Find normally returns -1 and
                ' the source stays on its single row. Example: with 40 shown and headers 41 and 45
                ' in the year, the query returns one row with 41 and Count is 1. Find gives -1,
                ' which differs from Count - 1 = 0, so row 41 is loaded.
                Dim FoundPosition As Integer = adcRDNo.Find("RDNo", CInt(mseRDNo.Text))

                If FoundPosition = adcRDNo.Count - 1 Then
                    MsgBox(".آخرین رکورد", MsgBoxStyle.Information, "توجه")
                    Me.Cursor = Cursors.Default
                    Exit Sub
                Else
                    If PCall = 0 Then
                        If FoundPosition > -1 Then
                            adcRDNo.Position = FoundPosition
                            adcRDNo.MoveNext()
                        End If
                    Else
                        adcRDNo.MoveLast()
                    End If
                End If
                ' While a new or edited record is unsaved, a Yes/No question is asked before
                ' leaving it. Any answer but Yes exits and keeps the current record.
                If C_State = enmScreenState.HasAdd Or C_State = enmScreenState.Editing Then
                    Selstr = 12
                    If JMPUB.Message.Msg(Selstr, MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.SystemModal) = MsgBoxResult.Yes Then
                    Else
                        Me.Cursor = Cursors.Default
                        Exit Sub
                    End If
                End If
                ' Writes the same six-character layout SSCommand1_Click uses, then the Enter
                ' handler loads it. Text1 shows position and count, which is 1 of 1 with the
                ' grouped query.
                mseRDNo.Text = Space(6 - Len(CStr(adcRDNo.Current("RDNo")))) & adcRDNo.Current("RDNo")
                Text1.Text = "رديف " & adcRDNo.Position + 1 & " از " & adcRDNo.Count

                mseRDNo_KeyDown(mseRDNo, New KeyEventArgs(Keys.Enter))
            End If
        Else

            ' The unfiltered branch builds the same query without the Me.Tag restriction and
            ' repeats the same navigation steps. A change to one branch needs the matching change
            ' in the other.
            mainFilter = "SELECT  " & _
                         "GoodRecDlvH.FinancYear , " & _
                         "Min(GoodRecDlvH.RDNO) As RDNO " & _
                         "FROM GoodRecDlvH " & _
                         "INNER JOIN GoodRecDlv ON GoodRecDlv.RDType = GoodRecDlvH.RDType " & _
                         "AND GoodRecDlv.FinancYear = GoodRecDlvH.FinancYear " & _
                         "AND GoodRecDlv.InvCode = GoodRecDlvH.InvCode And GoodRecDlv.RDNo = GoodRecDlvH.RDNo "


            mainFilter = mainFilter & " AND GoodRecDlvH.RDType = " & varRdType
            If dcmInvCode.SelectedIndex <> -1 Then
                mainFilter = mainFilter & " AND GoodRecDlvH.InvCode = " & dcmInvCode.SelectedValue
            End If
            mainFilter = mainFilter & " And GoodRecDlvH.FinancYear = '" & Replace(mseFinancYear.Text, "'", "''") & "' and  GoodRecDlvH.RDNO > " & Val(mRDNo)

            Selstr = mainFilter & " Group By GoodRecDlvH.FinancYear "

            adcRDNo.DataSource = JMPUB.SQLLib.SelectX(Selstr)


            If Trim(mseRDNo.Text) = "" Then
                If adcRDNo.Count = 0 Then
                    MsgBox("هيچ ركوردي موجود نيست.")
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If
                adcRDNo.MoveFirst()
            Else
                If adcRDNo.Count = 0 Then
                    MsgBox(".آخرین رکورد", MsgBoxStyle.Information, "توجه")
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If
                Dim FoundPosition As Integer = adcRDNo.Find("RDNo", CInt(mseRDNo.Text))
                If FoundPosition = adcRDNo.Count - 1 Then
                    MsgBox(".آخرین رکورد", MsgBoxStyle.Information, "توجه")
                    Me.Cursor = Cursors.Default
                    Exit Sub
                Else
                    If PCall = 0 Then
                        If FoundPosition > -1 Then
                            adcRDNo.Position = FoundPosition
                            adcRDNo.MoveNext()
                        End If
                    Else
                        adcRDNo.MoveLast()
                    End If
                End If
                If C_State = enmScreenState.HasAdd Or C_State = enmScreenState.Editing Then
                    Selstr = 12
                    If JMPUB.Message.Msg(Selstr, MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.SystemModal) = MsgBoxResult.Yes Then
                    Else
                        Me.Cursor = Cursors.Default
                        Exit Sub
                    End If
                End If
                mseRDNo.Text = Space(6 - Len(CStr(adcRDNo.Current("RDNo")))) & adcRDNo.Current("RDNo")
                Text1.Text = "رديف " & adcRDNo.Position + 1 & " از " & adcRDNo.Count

                mseRDNo_KeyDown(mseRDNo, New KeyEventArgs(Keys.Enter))
            End If
        End If

        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Ignores both keys while RDBaseNo is blank. F2 opens a nested search that fills RDBaseNo;
    ''' Enter checks and loads the base document.
    ''' </summary>
    Private Sub RDBaseNo_KeyDown(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs)
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        Dim strsql As String, BaseTypeGNo As Integer
        Dim enuSRCH_Type1 As enuSRCH_Type
        Dim BaseTypeNo As Short

        If RDBaseNo.Text = "" Then
            Exit Sub
        End If
        If KeyCode = System.Windows.Forms.Keys.F2 Then '113
            ' Row 0 of rsCurRecDlvType drives the search. BaseFlag selects the inventory-document
            ' search; otherwise BaseTypeClass is the search type. DetailNo 1 or 2 sends
            ' txtDetailCode to the matching argument and -1 to the other. When BaseInv is visible,
            ' it is passed in and BaseInv_Leave runs afterwards to process the inventory chosen
            ' there.
            If BaseInv.Visible Then
                With rsCurRecDlvType.Rows(0)
                    enuSRCH_Type1 = IIf(rsCurRecDlvType.Rows(0).Item("BaseFlag"), enuSRCH_Type.SRCH_Invacc, rsCurRecDlvType.Rows(0).Item("BaseTypeClass"))
                    BaseTypeNo = rsCurRecDlvType.Rows(0).Item("BaseTypeNo")
                    Dsc_Srch.NestedBaseSearch(enuSRCH_Type1, BaseTypeNo, (fraList.Text), BaseYear, RDBaseNo, IIf(rsCurRecDlvType.Rows(0).Item("DetailNo") = 1, Val(txtDetailCode.Text), -1), IIf(rsCurRecDlvType.Rows(0).Item("DetailNo") = 2, Val(txtDetailCode.Text), -1), BaseInv, True, 1, False, True, True, txtInvCode.Text)

                    rsCurRecDlvType.Rows(0).Item("BaseTypeNo") = BaseTypeNo
                    BaseInv_Leave(BaseInv, New System.EventArgs())
                End With
            Else
                ' BaseInv is hidden, so Nothing is passed in its place and BaseInv_Leave is not
                ' run.
                With rsCurRecDlvType.Rows(0)
                    enuSRCH_Type1 = IIf(rsCurRecDlvType.Rows(0).Item("BaseFlag"), enuSRCH_Type.SRCH_Invacc, rsCurRecDlvType.Rows(0).Item("BaseTypeClass"))
                    BaseTypeNo = rsCurRecDlvType.Rows(0).Item("BaseTypeNo")
                    Dsc_Srch.NestedBaseSearch(enuSRCH_Type1, BaseTypeNo, (fraList.Text), BaseYear, RDBaseNo, IIf(rsCurRecDlvType.Rows(0).Item("DetailNo") = 1, Val(txtDetailCode.Text), -1), IIf(rsCurRecDlvType.Rows(0).Item("DetailNo") = 2, Val(txtDetailCode.Text), -1), Nothing, True, 1, False, True, True, txtInvCode.Text)
                    rsCurRecDlvType.Rows(0).Item("BaseTypeNo") = BaseTypeNo
                End With
            End If
            Exit Sub
        End If

        If KeyCode = System.Windows.Forms.Keys.Enter Then

            If Trim(BaseYear.Text) = "" Then
                JMPUB.Message.Msg(".سال مبنا را وارد كنيد", MsgBoxStyle.OkOnly)
                BaseYear.Focus()
                Exit Sub
            End If
            ' Documents of this inventory system (BaseFlag set and BaseTypeClass below 3) are also
            ' keyed by inventory, so BaseInv is required for them. The number is cleared so it is
            ' entered again after the inventory.
            If rsCurRecDlvType.Rows(0)("BaseFlag") And rsCurRecDlvType.Rows(0)("BaseTypeClass") < 3 And Trim(BaseInv.Text) = "" Then
                JMPUB.Message.Msg("ابتدا انبار را وارد كنيد", MsgBoxStyle.OkOnly)
                RDBaseNo.Text = ""
                BaseInv.Focus()
                Exit Sub
            End If

            ' The same condition chooses the source: G_GRD_vwBaseRD with InvCode and RDType
            ' filters, or GRDBHeader otherwise. Example: BaseTypeNo 5, year 10, number 17 and
            ' BaseFlag false give "TypeNo = 5 AND FinancYear = 10 AND RDBaseNo = 17" against
            ' GRDBHeader.
            strsql = "TypeNo = " & rsCurRecDlvType.Rows(0)("BaseTypeNo") & " AND FinancYear = " & Val(BaseYear.Text) & " AND RDBaseNo = " & Val(RDBaseNo.Text) & IIf(rsCurRecDlvType.Rows(0)("BaseFlag") And rsCurRecDlvType.Rows(0)("BaseTypeClass") < 3, " and InvCode = " & Val(BaseInv.Text) & " and RDType = " & rsCurRecDlvType.Rows(0)("BaseTypeClass"), "")
            rsTemp = JMPUB.SQLLib.UseX(IIf(rsCurRecDlvType.Rows(0)("BaseFlag") And rsCurRecDlvType.Rows(0)("BaseTypeClass") < 3, "G_GRD_vwBaseRD", "GRDBHeader"), strsql)
            ' A missing base document keeps focus on RDBaseNo with its text selected so it can be
            ' retyped.
            If rsTemp.Rows.Count = 0 Then
                JMPUB.Message.Msg(".اين مبنا وجود ندارد", MsgBoxStyle.OkOnly)
                RDBaseNo.Focus()
                RDBaseNo.SelectAll()
                Exit Sub
            End If

            ' Runs only when the detail label is shown and BHReterive is set. DetailNo picks which
            ' of the base row's two detail code columns fills txtDetailCode, and then its
            ' description is fetched.
            If lblDetailName.Visible And rsCurRecDlvType.Rows(0)("BHReterive") Then
                If rsCurRecDlvType.Rows(0)("DetailNo") = 1 Then txtDetailCode.Text = rsTemp.Rows(0)("DetailCode1") ' فقط برای داده های قبل از نسخه 2.20 از این کد استفاده میشود.
                If rsCurRecDlvType.Rows(0)("DetailNo") = 2 Then txtDetailCode.Text = rsTemp.Rows(0)("DetailCode2")
                Tools.RetDetailDesc((txtDetailCode.Text), txtDetailDesc.Text)
            End If
            ' Does the same for the project detail, with PrjDetailType choosing the column.
            If lblPrjDetailFlag.Visible And rsCurRecDlvType.Rows(0)("BHReterive") Then
                If rsCurRecDlvType.Rows(0)("PrjDetailType") = 1 Then txtPrjDetailCode.Text = rsTemp.Rows(0)("DetailCode1") ' فقط برای داده های قبل از نسخه 2.20 از این کد استفاده میشود.
                If rsCurRecDlvType.Rows(0)("PrjDetailType") = 2 Then txtPrjDetailCode.Text = rsTemp.Rows(0)("DetailCode2")
                Tools.RetDetailDesc((txtPrjDetailCode.Text), txtPrjDetailDesc.Text)
            End If

            ' A positive group number goes to both the code box and the combo. Zero or less leaves
            ' the current group as it is.
            BaseTypeGNo = FindBaseTypeGroup(Trim(BaseYear.Text), Trim(RDBaseNo.Text))
            If BaseTypeGNo > 0 Then
                txtTypeGroups.Text = BaseTypeGNo
                cmbTypeGroups.SelectedValue = CStr(BaseTypeGNo)
            End If

        End If
    End Sub

End Class
