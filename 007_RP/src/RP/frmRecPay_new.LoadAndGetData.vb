' Looks up a record by fiscal year, device type and number, then fills the header controls and an
' item grid from the database, or switches the form to a blank new-entry state. When Enter is
' pressed in ReceiveNo_KeyDown, the record query runs into the shared RecPay table, and GetData
' then reads that table, so the query has to come before the call to GetData. GetData ends with
' SetState in both modes. While Cstate is 2, the grid supports deleting rows and importing rows
' from accounting documents, and both actions rebuild the totals from grid columns 5 and 7. The
' code shares strSQL, idRP, modifyFlag and Cstate across these steps instead of passing them as
' arguments.
Namespace RP
    Partial Friend Class frmRecPay_new
        Inherits DevExpress.XtraEditors.XtraForm

        ''' <summary>
        ''' Cheque status of the loaded record; it is changed only when the stored column is not
        ''' null, so a null leaves the previous value in place.
        ''' </summary>
        Private CheqStatus As Short
        ''' <summary>
        ''' User code stored on the loaded record, or -1 when that column is null.
        ''' </summary>
        Private UserCode As Integer
        ''' <summary>
        ''' Tax account code read from the first configuration row in the Load handler, defaulting
        ''' to 0 when the value is null.
        ''' </summary>
        Private TaxAst As Short

        ''' <summary>
        ''' Operation code given to AccessRight in the Load handler to compute UserAcR, so it must
        ''' be set before the form loads.
        ''' </summary>
        Public accessOpCode As Short
        Private RPDescLostTest As Boolean
        Private filterTable As String

        ''' <summary>
        ''' Both actions below run only while Cstate is 2, which the Load handler sets.
        ''' </summary>
        Private Sub fgList_KeyDown(ByVal sender As Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles fgList.KeyDown
            Dim KeyCode As Short = eventArgs.KeyCode
            Dim Shift As Short = eventArgs.KeyData \ &H10000
            Dim I As Short
            If Cstate = 2 And (KeyCode = System.Windows.Forms.Keys.Delete Or KeyCode = System.Windows.Forms.Keys.Back) Then
                If fgList.Selection.IsValid Then
                    Dim bottomrow As Short = fgList.Selection.BottomRow
                    Dim toprow As Short = fgList.Selection.TopRow
                    ' Rows are removed from the bottom of the selection upward, so removing one
                    ' row does not shift the indexes of the rows still waiting to be removed.
                    For I = bottomrow To toprow Step -1
                        fgList.RemoveItem(I)
                    Next

                End If

                ' If only the header row is left, a blank row is added so the grid always keeps an
                ' editable line.
                If fgList.Rows = 1 Then fgList.AddItem("")
                ' Refreshes the dependent controls for the current cell, because the row that was
                ' shown may have been deleted.
                fgList_AfterRowColChange(fgList, New C1.Win.C1FlexGrid.RangeEventArgs(fgList.GetCellRange(-1, -1), fgList.GetCellRange(fgList.Row, fgList.Col)))

                txtTotal.Text = "0"
                txtdiffTotalcreditdays.Text = "0"
                ' Rebuilds both totals from scratch using only rows whose column 5 is positive.
                ' For example, rows (100, 10 days) and (50, 20 days) give a total of 150 and a
                ' weighted sum of 100*10 + 50*20 = 2000. The weighted sum is rounded to a whole
                ' number at every step.
                For I = 1 To fgList.Rows - 1
                    If Val(fgList.ValueMatrix(I, 5)) > 0 Then
                        txtTotal.Text = JMPUB.Tools.PriceFormat(CStr(Val(txtTotal.Text) + fgList.ValueMatrix(I, 5)))
                        txtdiffTotalcreditdays.Text = Math.Round(Val(txtdiffTotalcreditdays.Text) + (fgList.ValueMatrix(I, 5) * fgList.ValueMatrix(I, 7)), 0)
                    End If
                Next I
            End If
            If Cstate = 2 And KeyCode = System.Windows.Forms.Keys.F2 Then
                Dim FrmImportRecPayItems1 As New FrmImportRecPayItems
                Dim BaseReport As String = ""
                ' Query template for importing document lines. RPCode is inserted here, while the
                ' placeholders {0}, {1} and {2} (year, temporary document number and account code)
                ' are left unformatted for OutCall to fill in.
                BaseReport = "SELECT A.FinancYear AS BaseYear ,RPID,AI.AstAccCode AS AstCode,MaliatAstCode, BaseType,BaseTypeNo,0 AS BaseNo,AI.DetailAccCode AS DetailCode1,Amount AS RowPrice,0 AS RowTax,ArticleDesc AS RowDesc,0 AS Creditdays,D1.DetailAccDesc,RPDsc,'' AS BaseTypeDsc,AST.AccCondition,DetailAccCode3 As BranchItem  FROM " &
                            "dbo.A_AccDocuments A INNER JOIN dbo.A_AccDocItems AI ON A.FinancYear = AI.FinancYear AND A.TempDocNo = AI.TempDocNo INNER JOIN " &
                            "dbo.RecPayType RPT ON AI.AstAccCode = RPT.AstCode LEFT OUTER JOIN dbo.A_AstAccIdent AST ON AI.AstAccCode = AST.AstAccCode LEFT OUTER JOIN " &
                            "dbo.A_AstAccIdent ASTTAX ON RPT.MaliatAstCode=ASTTAX.AstAccCode LEFT OUTER JOIN dbo.A_DetailAccIdent D1 ON D1.DetailAccCode= AI.DetailAccCode   " &
                            "WHERE RPT.RPCode = " & CStr(RecOrPay) & " AND   A.FinancYear = {0} AND A.TempDocNo = {1} AND AI.AstAccCode = {2} "

                Call FrmImportRecPayItems1.OutCall(Me, fgList, 1, BaseReport)

                ' Refreshes the current-cell controls and the totals after the import, in the same
                ' way as the delete path.
                fgList_AfterRowColChange(fgList, New C1.Win.C1FlexGrid.RangeEventArgs(fgList.GetCellRange(-1, -1), fgList.GetCellRange(fgList.Row, fgList.Col)))

                txtTotal.Text = "0"
                txtdiffTotalcreditdays.Text = "0"
                For I = 1 To fgList.Rows - 1
                    If Val(fgList.ValueMatrix(I, 5)) > 0 Then
                        txtTotal.Text = JMPUB.Tools.PriceFormat(CStr(Val(txtTotal.Text) + fgList.ValueMatrix(I, 5)))
                        txtdiffTotalcreditdays.Text = Math.Round(Val(txtdiffTotalcreditdays.Text) + (fgList.ValueMatrix(I, 5) * fgList.ValueMatrix(I, 7)), 0)
                    End If

                Next I

            End If
        End Sub

        Private Sub FinancYear_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles FinancYear.TextChanged
            ' Flags that the fiscal year changed, so the data tied to it needs loading again.
            Reload = True
        End Sub

        Private Sub frmRecPay_new_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
            filterTable = ""
            ' Access rights depend on accessOpCode, which the caller must set before the form is
            ' shown.
            UserAcR = JMPUB.UserAccess.AccessRight(CInt(JMPUB.Pub1.MyUserCode), JMPUB.Pub1.objConnect.SystemCode, accessOpCode)
            Cstate = 2

            ReceiveDate.Text = JMPUB.Pub1.curDate
            CheqStatus = 0
            modifyFlag = False
            fgList.Row = 1
            ' A null configuration value becomes 0 instead of raising a conversion error.
            TaxAst = IIf(IsDBNull(JMPUB.Pub1.rsConfig(0).Item("TaxAst")), 0, JMPUB.Pub1.rsConfig(0).Item("TaxAst"))

            txtBaseYear.Text = JMPUB.Pub1.objYear.Financyear
            RPDescLostTest = True
            If JMPUB.Pub1.SystemID = 4 Then

                RPDsc.DropDownFormClassName = "Sale.frmAccTreeview"
                CmbCheqGrp.DropDownFormClassName = "RP.frmCheqDef"

            ElseIf JMPUB.Pub1.SystemID = 1 Then

            End If

            Dim WhereStr As String
            WhereStr = "RPCode = " & CStr(RecOrPay) & " AND RPID = " & CStr(RPID)
            ' Columns 6 and 15 stay in the grid but are hidden, so their values remain available
            ' to code.
            fgList.ColHidden(6) = True
            fgList.ColHidden(15) = True
        End Sub

        Private Sub frmRecPay_new_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
            Dim KeyCode As Short = eventArgs.KeyCode
            Dim Shift As Short = eventArgs.KeyData \ &H10000
            ' Turns Enter into Tab so that pressing Enter moves focus to the next control.
            If KeyCode = System.Windows.Forms.Keys.Enter Then
                System.Windows.Forms.SendKeys.SendWait("{TAB}")
            End If
        End Sub

        ''' <summary>
        ''' Shared by both numeric editors; the sender is cast so the editor that received focus
        ''' selects its own text, and typing then replaces the old value.
        ''' </summary>
        Private Sub price_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ntxtPrice.Enter, MaliatPrice.Enter
            Dim ctltemp As System.Windows.Forms.Control = CType(eventSender, System.Windows.Forms.Control)
            Dim num As C1.Win.C1Input.C1NumericEdit = CType(ctltemp, C1.Win.C1Input.C1NumericEdit)
            num.SelectAll()
        End Sub

        Private Sub RowDesc_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles RowDesc.Enter
            ' An empty row description defaults to the header description before it is selected
            ' for editing.
            If RowDesc.Text = "" Then RowDesc.Text = Description.Text
            RowDesc.SelectAll()
        End Sub

        Private Sub RowPrice_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles RowPrice.Leave
            Dim tmpVisible As System.Windows.Forms.BindingSource
            tmpVisible = adcRecPayType
            If RowTax.Visible = True Then

            Else

            End If
        End Sub

        Private Sub CheqNo_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CheqNo.Enter
            CheqNo.SelectAll()
        End Sub

        Private Sub ReceiveDate_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ReceiveDate.Enter
            ReceiveDate.SelectAll()
        End Sub

        Private Sub ReceiveNo_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ReceiveNo.Enter
            ReceiveNo.SelectAll()
        End Sub

        Private Sub FinancYear_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles FinancYear.Enter
            FinancYear.SelectAll()
        End Sub

        Private Sub ReceiveNo_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles ReceiveNo.KeyDown
            Dim KeyCode As Short = eventArgs.KeyCode
            Dim Shift As Short = eventArgs.KeyData \ &H10000
            ' Enter either loads an existing record (GetData 3) or, when no usable number is given
            ' or nothing matches, prepares a new one (GetData 2).
            If KeyCode = System.Windows.Forms.Keys.Enter Then

                Dim Out As String
                Dim NState As Short
                Dim msgtitr As MsgBoxStyle
                ' A fiscal year is required; without one the user gets a message and focus returns
                ' to the year box.
                If Not IsNumeric(FinancYear.Text) Or Trim(FinancYear.Text) = "" Then
                    Out = ".سال مالي را وارد كنيد"
                    msgtitr = MsgBoxStyle.OkOnly
                    JMPUB.Message.Msg(Out, msgtitr)
                    FinancYear.Focus()
                    Exit Sub
                End If
                ' A number that is blank, "0", not numeric or rejected by IsNormal is treated as a
                ' request for a new record rather than a lookup.
                If Not JMPUB.Tools.IsNormal(ReceiveNo.Text) Or Not IsNumeric(ReceiveNo.Text) Or Trim(ReceiveNo.Text) = "" Or Trim(ReceiveNo.Text) = "0" Then

                    ReceiveNo.Text = ""
                    NState = 2
                    Call GetData(NState)
                    Exit Sub
                End If
                Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
                ' Numbers are formatted with the invariant culture so the SQL always uses a dot as
                ' the decimal separator. The user-access condition is added only when
                ' DeveloperFlag is off.
                strSQL = " FinancYear = " & CDbl(FinancYear.Text).ToString(System.Globalization.CultureInfo.InvariantCulture) & " And DevID = " & DeviceType.SelectedValue & " And ReceiveNo = " & CDbl(ReceiveNo.Text).ToString(System.Globalization.CultureInfo.InvariantCulture) & IIf(Not JMPUB.Pub1.objConnect.DeveloperFlag, " And " & GetUserAccess(), "")
                RecPay = JMPUB.SQLLib.UseX("RecPay", strSQL, Nothing, "", 0, 200, False, 3600)

                ' GetData(3) reads row 0 of RecPay, so an empty result has to go to the new-record
                ' path.
                If RecPay.Rows.Count = 0 Then
                    NState = 2
                    Call GetData(NState)
                Else
                    If status.Visible Then
                        ' Status types depend on the device type, so they are reloaded for every
                        ' lookup; with none defined, the load stops after a message and the cursor
                        ' is reset.
                        rsStatus.DataSource = JMPUB.SQLLib.UseX("R_StatusType", "DevID = " & DeviceType.SelectedValue, Nothing, "", 0, 200, False, 3600)
                        If rsStatus.Count = 0 Then
                            Out = ".براي اين نوع وسيله هيچ وضعيتي تعريف نشده است"
                            msgtitr = MsgBoxStyle.OkOnly
                            JMPUB.Message.Msg(Out, msgtitr)
                            Me.Cursor = System.Windows.Forms.Cursors.Default
                            Exit Sub
                        End If

                        ' Keeps the previously selected status (-1 when none) so it can be
                        ' restored after the list is rebound.
                        Dim LastStatus As Short = IIf(status.SelectedIndex = -1, -1, status.SelectedValue)
                        status.DataSource = rsStatus
                        status.SelectedValue = CStr(LastStatus)


                    End If
                    NState = 3
                    Call GetData(NState)
                End If
                Me.Cursor = System.Windows.Forms.Cursors.Default
                modifyFlag = False
                ' RecPay is released only after GetData has finished reading it.
                RecPay.Dispose()

            End If
        End Sub

        ''' <summary>
        ''' NState 2 prepares a new entry and NState 3 fills the form from row 0 of RecPay; any
        ''' other value skips both branches and only calls SetState.
        ''' </summary>
        Private Sub GetData(ByRef NState As Short)
            'NState=2 ChkRecord is False
            'NState=3 ChkRecord is True
            Dim rsItems As New BindingSource

            If NState = 2 Then
                ReceiveDate.Text = JMPUB.Pub1.curDate
                If rsCurDevice.Rows(0)("DevType") = 1 Then
                    StrCheqDate.Text = JMPUB.Pub1.curDate
                End If
                ReceiveDate.Enabled = True
                ReceiveDate.Focus()
            ElseIf NState = 3 Then

                With RecPay
                    idRP = .Rows(0)("idRP")
                    If Arz.Visible Then Arz.SelectedValue = .Rows(0)("Arz")
                    txtGrpRecNo.Text = IIf(IsDBNull(.Rows(0)("grpRecNo")), "", .Rows(0)("grpRecNo"))
                    Description.Text = .Rows(0).Item("Description")
                    Desc2.Text = IIf(IsDBNull(.Rows(0).Item("Desc2")), "", .Rows(0).Item("Desc2"))
                    ReceiveDate.Text = CStr(.Rows(0)("StrReceiveDate"))
                    SerialNo.Text = CStr(.Rows(0).Item("serialNo"))
                    ' Cheque status 4 (with null read as 0) ticks the cheque-type box.
                    ChkCheqType.Checked = IIf(JMPUB.Tools.NullCheck(.Rows(0)("CheqStatus"), 0) = 4, True, False)
                    UserCode = IIf(IsDBNull(.Rows(0)("UserCode")), -1, .Rows(0)("UserCode"))
                    MaliatPrice.Value = .Rows(0)("MaliatPrice")
                    ntxtPrice.Value = .Rows(0)("price")
                    TempDocNo.Text = IIf(IsDBNull(.Rows(0)("TempDocNo")), "", .Rows(0)("TempDocNo"))
                    idAutoDoc = IIf(IsDBNull(.Rows(0)("idAutoDoc")), 0, .Rows(0)("idAutoDoc"))
                    If DetailCode2.Visible Then
                        DetailCode2.Text = .Rows(0)("DetailCode2")
                        ' Keeps the description combo in step with the code text by selecting its
                        ' numeric value.
                        DetailDesc2.SelectedValue = CInt(Trim(DetailCode2.Text))
                    End If
                    If Account.Visible Then Account.Text = .Rows(0)("Account")
                    If RPPerson.Visible Then
                        Dim T As Integer
                        T = CmbRPPerson.Items.IndexOf(.Rows(0)("RPPerson"))
                        ' Clears the previous selection before setting the value, and sets the
                        ' text directly, so the stored person still shows even if the list does
                        ' not select it.
                        CmbRPPerson.SelectedIndex = -1
                        CmbRPPerson.SelectedValue = .Rows(0)("RPPerson")
                        RPPerson.Text = .Rows(0)("RPPerson")

                    End If

                    If StrCheqDate.Visible Then StrCheqDate.Text = .Rows(0)("StrCheqDate")

                    If BankName.Visible Then BankName.Text = .Rows(0)("BankName")

                    If CheqNo.Visible Then CheqNo.Text = .Rows(0)("CheqNo")
                    If Not IsDBNull(.Rows(0)("CheqStatus")) Then CheqStatus = .Rows(0)("CheqStatus")

                    ' This idRP filter is shared by the status history query and the item grid
                    ' query below.
                    strSQL = " idRP = " & idRP

                    If rsCurDevice.Rows(0)("DevType") = 1 Then
                        ' For device type 1 the status history is read in idStatus order, and the
                        ' last entry is made current.
                        rsItems.DataSource = JMPUB.SQLLib.UseX("R_RPStatus", strSQL, Nothing, "idStatus", 0, 200, False, 3600)
                        rsItems.MoveLast()

                        ' With more than one status entry, the document number and auto-document
                        ' id come from the latest status and override the header values set above.
                        If rsItems.Count > 1 Then
                            TempDocNo.Text = IIf(IsDBNull(rsItems.Current("TempDocNo")), 0, rsItems.Current("TempDocNo"))
                            idAutoDoc = CInt(IIf(IsDBNull(rsItems.Current("idAutoDoc")), 0, rsItems.Current("idAutoDoc")))
                        End If
                    End If

                    If status.Visible Then status.SelectedValue = .Rows(0)("lastStatus")


                    ' A branch is selected only when the control is visible and the stored value
                    ' (null read as 0) is positive; otherwise the selection is cleared.
                    If Branch.Visible And JMPUB.Tools.NullCheck(.Rows(0)("Branch"), 0) > 0 Then
                        Branch.SelectedValue = .Rows(0)("Branch")
                    Else
                        Branch.SelectedIndex = -1
                        Branch.SelectedIndex = -1
                    End If


                End With
                ' Fills the item grid from the view, using the same idRP filter.
                JMPUB.Tools.ReportFGOLE("R_vwRecPayItemV", fgList, strSQL, False, True, False, -1, 1, Nothing, "")

                If fgList.Rows > 1 Then
                    fgList.Row = 1
                End If
                ' Refreshes the current-cell controls for the newly loaded grid.
                fgList_AfterRowColChange(fgList, New C1.Win.C1FlexGrid.RangeEventArgs(fgList.GetCellRange(0, 0), fgList.GetCellRange(1, 1)))
            End If
            ' Runs in both modes, so the form state and focus on cmdNew are always updated after a
            ' load or a reset.
            SetState(NState)
            cmdNew.Focus()
        End Sub

        ''' <summary>
        ''' Resets the header fields, the item grid and modifyFlag so the form shows no data from a
        ''' previous record.
        ''' </summary>
        Private Sub clrForm()
            txtGrpRecNo.Text = ""
            ReceiveNo.Text = ""
            Description.Text = ""
            Desc2.Text = ""
            ReceiveDate.Text = "____/__/__"
            DetailCode1.Text = ""
            DetailDesc1.Text = ""
            ntxtPrice.Value = Nothing
            Account.Text = ""
            RPPerson.Text = ""
            CmbRPPerson.SelectedIndex = -1
            CheqNo.Text = ""
            TempDocNo.Text = ""
            ' When visible, the cheque date defaults to the date from sdate instead of being left
            ' blank.
            If StrCheqDate.Visible Then StrCheqDate.Text = JMPUB.DateConvert.sdate()
            BankName.Text = ""
            BankName.SelectedIndex = -1
            SerialNo.Text = ""
            txtBaseNo.Text = ""
            ' Setting Rows to 1 drops every data row, and setting it to 2 then adds one empty row,
            ' leaving a single blank line to edit.
            fgList.Rows = 1
            fgList.Rows = 2
            fgList.Row = 1
            fgList_AfterRowColChange(fgList, New C1.Win.C1FlexGrid.RangeEventArgs(fgList.GetCellRange(0, 0), fgList.GetCellRange(1, 1)))

            Arz.SelectedIndex = -1
            DetailCode2.Text = ""
            DetailDesc2.SelectedIndex = -1
            ArzUnitFee.Text = ""
            modifyFlag = False
        End Sub

    End Class
End Namespace
