' Saves one receipt or payment entered on this form, and handles the small input events around it.
' The save handler runs a fixed chain of checks: permission, financial year and date, the item
' grid, the rules for each device type (Sayad serial, weighted credit days, duplicate cheque), and
' the total reconciled by calcRem. Any failed check exits early, and only then is a transaction
' begun on Pub1.MyCn and passed to save. On success, tmpIdRP is copied into idRP, the transaction
' is committed and SetState(3) is called; otherwise the ErrHand block rolls back and pushes the
' error. The other handlers reset the form for a new entry, show F2 search hints in the main
' status bar and resolve detail codes to their descriptions.
Imports JMPUB
Imports DevExpress.XtraEditors
Imports DevExpress.XtraPrinting
Imports System.Data.SqlClient


Namespace RP
Partial Friend Class frmRecPay_new
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Set to True by DeviceType_TextChanged whenever the device type text changes; nothing in this
    ''' file resets it.
    ''' </summary>
    Private Reload As Boolean
    ''' <summary>
    ''' Copied into idRP only after save returns True and before the commit.
    ''' </summary>
    Private tmpIdRP As Integer

    ''' <summary>
    ''' Every check below shows a message, usually moves focus to the offending control and exits
    ''' without touching the transaction. Only the Sayad serial and duplicate-cheque lookups query
    ''' the database, and they run before any transaction is begun.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSave.Click
        Dim tmpTrans As System.Data.SqlClient.SqlTransaction
        Dim GoodChar As Boolean
        Dim iRow As Short
        Dim rs1 As DataTable
        Dim strQuery As String
        Dim ErrorClass As Short
        Dim rs As DataTable
        Dim credittime As Integer
        Dim ir As Integer

        If UserAcR.IsWrite = False Then
            Dim msg1 As String = "اجازه ثبت نداريد."
            Dim msg2 As Microsoft.VisualBasic.MsgBoxStyle = MsgBoxStyle.OkOnly
            JMPUB.Message.Msg(msg1, msg2)
            Exit Sub
        End If
        ' Base error class. save and the payment-side duplicate lookup receive ErrorClass + 1 (2),
        ' while PushErr in ErrHand reports class 1.
        ErrorClass = 1


        If Trim(FinancYear.Text) <> Pub1.objYear.Financyear Then
            Dim msg1 As String = "سال جاري با سال روي فرم هماهنگ نيست"
            Dim msg2 As Microsoft.VisualBasic.MsgBoxStyle = MsgBoxStyle.OkOnly
            JMPUB.Message.Msg(msg1, msg2)
            Exit Sub
        End If
        ' A negative result from DateCorrect marks the receive date as invalid for the current
        ' year.
        If Pub1.objYear.DateCorrect((ReceiveDate.Text), True) < 0 Then
            ReceiveDate.Focus()
            Exit Sub
        End If
        ' The account must be numeric only for receipts (RecOrPay = 1) with the cheque number
        ' field visible and a non-blank account.
        If Not (IsNumeric(Account.Text)) And CheqNo.Visible = True And RecOrPay = 1 And Trim(Account.Text) <> "" Then
            MsgBox(("شماره جاری  باید همه عدد باشد "), MsgBoxStyle.OkOnly, Nothing)
            Account.Focus()
            Exit Sub
        End If
        ' The grid keeps a header row and a trailing blank entry row, so 2 rows or fewer means no
        ' items; the row loop further down likewise stops at Rows - 2.
        If fgList.Rows <= 2 Then
            Dim msg1 As String = ".ليست اقلام خالي است"
            Dim msg2 As Microsoft.VisualBasic.MsgBoxStyle = MsgBoxStyle.OkOnly
            JMPUB.Message.Msg(msg1, msg2)
            RPDsc.Focus()
            Exit Sub
        End If

        ' Val returns 0 for non-numeric text, so only an explicitly negative number is rejected
        ' here.
        If Val(txtGrpRecNo.Text) < 0 Then
            MsgBox("لطفا عدد صحیح درخواست چک راوارد نمایید", MsgBoxStyle.Critical, "خطا")
            txtGrpRecNo.Focus()
            Exit Sub
        End If


        ' For payments on a type-1 device whose DateName contains the cheque literal and that has
        ' no CRFileName, a cheque book must be selected.
        If (((CmbCheqGrp).Text.Trim = "") And (RecOrPay = 2) And rsCurDevice.Rows(0)("DevType") = (1)) And (rsCurDevice.Rows(0)("DateName").ToString.Contains("چك") And IsDBNull(rsCurDevice.Rows(0)("CRFileName"))) Then
            MsgBox(" دسته چک مشخص نشده است", MsgBoxStyle.Critical, "خطا")
            CmbCheqGrp.Focus()
            Exit Sub
        End If


        ' A null IsSayad counts as 0 here. For such cheque devices, the serial must be exactly 16
        ' characters and must not already exist on any RecPay row in any year.
        If Tools.NullCheck(rsCurDevice.Rows(0)("IsSayad"), 0) = (0) And rsCurDevice.Rows(0)("DevName").ToString.Contains("چك") Then
            If SerialNo.Text.Length <> 16 Then
                MsgBox("شماره چک صیادی به صورت صحیح وارد گردد", MsgBoxStyle.Critical, "خطا")
                SerialNo.Focus()
                Exit Sub
            End If
            ' Single quotes in the serial are doubled before embedding. The concatenated RSayad
            ' value identifies the earlier record in the message.
            strQuery = String.Format("select TOP 1 CONCAT(RD.DevName,'-',R.FinancYear,'-' ,ReceiveNo,'-',R.CheqNo) AS RSayad  from RecPay R inner JOIN R_Device RD ON  R.DevID = RD.DevId AND  R.RPCode = RD.RPCode  WHERE SerialNo= '{0}' And isnull(RD.IsSayad,1) <> 0", SerialNo.Text.Trim.Replace("'", "''"))
            rs = SQLLib.SelectX(strQuery, Nothing, "", True, 0, 200, False, False, 3600)
            If rs.Rows.Count > 0 Then
                MsgBox(" این چک صیادی در شماره ذیل دریافت شده است تکراری امکان پذیر نیست" & rs.Rows(0)("RSayad").ToString, MsgBoxStyle.Critical, "خطا")
                SerialNo.Focus()
                Exit Sub
            End If
        End If

        ' Device type 2 limits the amount-weighted average credit days. The company's Spec41 value
        ' is used when it is nonzero; otherwise the config MaxCreditCheq applies.
        If DeviceType.SelectedValue = 2 Then
            strQuery = "SELECT CAST( dbo.ExtractInteger (ISNULL (Spec41,'0'))AS INT )AS CMaxCreditCheq FROM dbo.CompanyPersonIdent WHERE CompanyCode =" & Val(DetailCode1.Text)
            rs1 = SQLLib.SelectX(strQuery, Nothing, "", True, 0, 200, False, False, 3600)
            If rs1.Rows.Count = 0 Then
                credittime = Tools.NullCheck(Pub1.rsConfig(0)("MaxCreditCheq"), 0)
            Else
                credittime = IIf(Tools.NullCheck(rs1.Rows(0)("CMaxCreditCheq"), 0) <> 0, Tools.NullCheck(rs1.Rows(0)("CMaxCreditCheq"), 0), Tools.NullCheck(Pub1.rsConfig(0)("MaxCreditCheq"), 0))
            End If

            ' Totals are rebuilt from the grid: txtTotal sums column 5, and txtdiffTotalcreditdays
            ' sums column 5 × column 7. Example: 1000 at 30 days and 3000 at 10 days give 4000 and
            ' 60000, an average of 15, which passes a limit of 20.
            txtTotal.Text = "0"
            txtdiffTotalcreditdays.Text = "0"
            For ir = 1 To fgList.Rows - 1

                ' Rows with no positive price, including the blank entry row, add nothing. Counted
                ' rows get their index written into column 0.
                If Val(fgList.ValueMatrix(ir, 5)) > 0 Then
                    txtTotal.Text = Tools.PriceFormat(CDbl(txtTotal.Text) + fgList.ValueMatrix(ir, 5))

                    txtdiffTotalcreditdays.Text = Math.Round(CDbl(txtdiffTotalcreditdays.Text) + (fgList.ValueMatrix(ir, 5) * fgList.ValueMatrix(ir, 7)), 0)


                    fgList.TextMatrix(ir, 0) = ir

                End If
            Next

            txtdiffTotalcreditdays.Text = Tools.PriceFormat(Math.Round(CDbl(txtdiffTotalcreditdays.Text) / CDbl(txtTotal.Text), 0))
            If Val(txtdiffTotalcreditdays.Text) > credittime Then
                MsgBox("تاخیر بیش از  " & credittime.ToString & "مجاز نیست ", MsgBoxStyle.Critical, "خطا")
                Exit Sub
            End If


        End If

        If (Branch.Visible = True) And (Trim(Branch.Text) = "") Then
            MsgBox("شعبه مشخص شود ")
            Branch.Focus()
            Exit Sub
        End If
        ' Each item row is checked. If column 10 is nonzero, column 4 is forced to 0 and no detail
        ' code is needed; otherwise column 4 must hold one. Column 5 must be positive. When column
        ' 12 is filled, column 2 (the reference number) becomes mandatory.
        For iRow = 1 To fgList.Rows - 2
            If CDbl(fgList.TextMatrix(iRow, 10)) = 0 Then
                If Trim(fgList.TextMatrix(iRow, 4)) = "" Then
                    fgList.ShowCell(iRow, 4)
                    fgList.Row = iRow
                    If DetailCode1.Enabled Then DetailCode1.Focus()
                    Dim msg1 As String = "كد" & lblDetail1.Text & " را وارد كنيد"
                    Dim msg2 As Microsoft.VisualBasic.MsgBoxStyle = MsgBoxStyle.OkOnly
                    JMPUB.Message.Msg(msg1, msg2)

                    Exit Sub
                End If
            Else
                fgList.TextMatrix(iRow, 4) = 0
            End If
            If (Val(fgList.TextMatrix(iRow, 5)) <= 0) Then
                fgList.ShowCell(iRow, 5)
                fgList.Row = iRow
                RowPrice.Focus()
                Dim msg1 As String = "مبلغ را وارد كنيد"
                Dim msg2 As Microsoft.VisualBasic.MsgBoxStyle = MsgBoxStyle.OkOnly
                JMPUB.Message.Msg(msg1, msg2)
                Exit Sub
            End If
            If Trim(fgList.TextMatrix(iRow, 12)) <> "" And Trim(fgList.TextMatrix(iRow, 2)) = "" Then
                Dim msg1 As String = "در سطر " & iRow & " شماره مرجع را وارد كنيد "
                Dim msg2 As Microsoft.VisualBasic.MsgBoxStyle = MsgBoxStyle.OkOnly
                JMPUB.Message.Msg(msg1, msg2)
                fgList.Focus()
                fgList.ShowCell(iRow, 1)
                Exit Sub

            End If
        Next iRow

        ' When visible, the second detail code must be non-empty numeric text.
        If DetailCode2.Visible = True And (Not IsNumeric(DetailCode2.Text) Or DetailCode2.Text = "") Then
            MsgBox(lblDetail2.Text & " را انتخاب كنيد.")
            DetailCode2.Focus()
            Exit Sub
        End If
        ' DtoN returns a negative value for a date string it cannot convert.
        If lblDate.Visible = True And DateConvert.DtoN(StrCheqDate.Text) < 0 Then
            Dim msg1 As String = lblDate.Text & " درست وارد نشده است"
            Dim msg2 As Microsoft.VisualBasic.MsgBoxStyle = MsgBoxStyle.OkOnly
            JMPUB.Message.Msg(msg1, msg2)
            Exit Sub
        End If
        If BankName.Visible = True And (BankName.Text = "") Then

            Dim msg1 As String = ".بانك را وارد كنيد"
            Dim msg2 As Microsoft.VisualBasic.MsgBoxStyle = MsgBoxStyle.OkOnly
            JMPUB.Message.Msg(msg1, msg2)
            Exit Sub
        End If
        ' Type-1 devices require the visible cheque number and account fields, then check for
        ' duplicate cheques.
        If DevType = 1 Then
            If lblDesc1.Visible = True And CheqNo.Text = "" Then
                Dim msg1 As String = lblDesc1.Text & " را وارد كنيد"
                Dim msg2 As Microsoft.VisualBasic.MsgBoxStyle = MsgBoxStyle.OkOnly
                JMPUB.Message.Msg(msg1, msg2)
                Exit Sub
            End If
            If lblDesc2.Visible = True And Account.Text = "" Then
                Dim msg1 As String = lblDesc2.Text & " را وارد كنيد"
                Dim msg2 As Microsoft.VisualBasic.MsgBoxStyle = MsgBoxStyle.OkOnly
                JMPUB.Message.Msg(msg1, msg2)

                Exit Sub
            End If
            If CheqNo.Visible = True Then
                'شماره چك در چك و اسناد دريافت تكراري باشد
                If RecOrPay = 1 Then
                    ' Receipts count as duplicates when the cheque number concatenated with the
                    ' bank name matches on the same device. For example, cheque 123 at bank X
                    ' matches the stored string "123X".
                    strSQL = " RPCode = " & Str(RecOrPay) & " And cast (CheqNo as  varchar(20)) + BankName ='" & Trim(CheqNo.Text).Replace("'", "''") & BankName.Text.Replace("'", "''") & "' AND DevID =" & DeviceType.SelectedValue
                    ' When editing, the record itself is excluded by financial year and receive
                    ' number so it does not match itself.
                    If modifyFlag = True Then strSQL = strSQL & " AND (FinancYear <> " & Val(FinancYear.Text) & " or ReceiveNo <> " & Val(ReceiveNo.Text) & " ) "
                    RecPay = SQLLib.UseX("RecPayV", strSQL, Nothing, "", 0, 200, False, 3600)
                    If RecPay.Rows.Count > 0 Then
                        Dim msg1 As String = "اين چك قبلا دريافت شده است"
                        Dim msg2 As Microsoft.VisualBasic.MsgBoxStyle = MsgBoxStyle.OkOnly
                        JMPUB.Message.Msg(msg1, msg2)
                        CheqNo.Focus()
                        RecPay.Dispose()

                        Exit Sub
                    End If
                    RecPay.Dispose()
                Else
                    'اين شماره چك قبلا پرداخت شده است
                    strSQL = " RPCode = " & Str(RecOrPay) & " And CheqNo = " & Val(CheqNo.Text) & " And DetailCode2 = " & Val(DetailCode2.Text)
                    If modifyFlag = True Then strSQL = strSQL & " AND (FinancYear <> " & Val(FinancYear.Text) & " or ReceiveNo <> " & Val(ReceiveNo.Text) & " ) "
                    ' A Nothing result jumps to ErrHand. There tmpTrans is not yet started and
                    ' GoodChar is False, so the rollback is skipped and only the error is pushed.
                    RecPay = SQLLib.UseX("RecPayV", strSQL, Nothing, "", ErrorClass + 1, 200, False, 3600)
                    If RecPay Is Nothing Then GoTo ErrHand
                    If RecPay.Rows.Count > 0 Then
                        Dim msg1 As String = "اين چك قبلا پرداخت شده است"
                        Dim msg2 As Microsoft.VisualBasic.MsgBoxStyle = MsgBoxStyle.OkOnly
                        JMPUB.Message.Msg(msg1, msg2)

                        CheqNo.Focus()
                        RecPay.Dispose()
                        Exit Sub
                    End If
                End If
            End If

        End If

        ' calcRem sets remPrice, the gap between the header amount and the item sum. Any gap that
        ' does not round to 0 blocks the save.
        Call calcRem()
        If Math.Round(remPrice, 0) <> 0 Then
            Dim msg1 As String = "مبلغ كل با جمع مبالغ اقلام " & " " & Math.Abs(remPrice) & " " & "ريال مغايرت دارد."
            Dim msg2 As Microsoft.VisualBasic.MsgBoxStyle = MsgBoxStyle.OkOnly
            JMPUB.Message.Msg(msg1, msg2)

            Exit Sub
        End If

        ' Drops the trailing entry row when its column 9 is blank, so the blank row does not reach
        ' save.
        If fgList.TextMatrix(fgList.Rows - 1, 9) = "" Then fgList.RemoveItem()

        Cursor = System.Windows.Forms.Cursors.WaitCursor
        tmpTrans = Pub1.MyCn.BeginTransaction
        ' GoodChar marks the transaction as open, so ErrHand rolls back at most once and only
        ' after BeginTransaction has run.
        GoodChar = True

        ' save does all its writes inside tmpTrans. idRP is set before the commit so it reflects
        ' the saved record.
        If save(ErrorClass + 1, tmpTrans) = True Then
            idRP = tmpIdRP
            tmpTrans.Commit()

            If modifyFlag = False Then
                JMPUB.Message.Msg(1, MsgBoxStyle.OkOnly)
            Else
                Dim msg1 As String = ".اصلاح انجام شد"
                Dim msg2 As Microsoft.VisualBasic.MsgBoxStyle = MsgBoxStyle.OkOnly
                JMPUB.Message.Msg(msg1, msg2)
                modifyFlag = False
            End If
            ' Puts the form into state 3 after a successful insert or modification.
            Call SetState(3)
        Else
            Cursor = System.Windows.Forms.Cursors.Default
            GoTo ErrHand
        End If
        Cursor = System.Windows.Forms.Cursors.Default
        Exit Sub
' Reached when save fails or the payment duplicate lookup returns Nothing. It rolls back only an
' open transaction and then reports the queued query errors.
ErrHand:
        If GoodChar Then
            tmpTrans.Rollback()
            GoodChar = False
        End If
        Call SQLLib.PushErr("CmdSAve: Can't Complete The Operations!", ErrorClass)
        DevTools.QueryErrors(False)
    End Sub
    ''' <summary>
    ''' In state 2 the user must first confirm. Identifying fields and the text of the grid's
    ''' scrollable area are cleared, keeping the fixed header cells, so the remaining header data
    ''' can be saved as a new record in state 2.
    ''' </summary>
    Private Sub CmdSaveAs_Click()
        If Cstate = 2 Then
            Dim msg2 As Microsoft.VisualBasic.MsgBoxStyle = MsgBoxStyle.YesNo
            If JMPUB.Message.Msg(7, msg2) = MsgBoxResult.No Then
                Exit Sub
            End If
        End If
        ReceiveNo.Text = ""
        ntxtPrice.Value = Nothing
        TempDocNo.Text = ""
        CheqNo.Text = ""
        fgList.Clear(C1.Win.C1FlexGrid.Classic.ClearWhereSettings.flexClearScrollable, C1.Win.C1FlexGrid.Classic.ClearWhatSettings.flexClearText)
        fgList.Row = 1
        Call SetState(2)

    End Sub

    Private Sub dcmCashDetClass_Change()

    End Sub

    Private Sub Description_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Description.Enter
        Description.SelectAll()

    End Sub

    Private Sub Desc2_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Desc2.Enter
        Desc2.SelectAll()

    End Sub

    ''' <summary>
    ''' Read-only mode skips the hint. Otherwise the main form's status bar advertises F2 search on
    ''' the first detail description.
    ''' </summary>
    Private Sub DetailCode1_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DetailCode1.Enter
        If DetailCode1.ReadOnly Then Exit Sub
        Dim frmMain As frmMain = System.Windows.Forms.Application.OpenForms.Item("frmMain")
        Call frmMain.SetsbMain("F2: جستجو روي شرح " & lblDetail1.Text)
        DetailCode1.SelectAll()
    End Sub

    Private Sub DetailCode1_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles DetailCode1.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode

        If KeyCode = Keys.F2 Then
            Call cmdHelp1_Click()
        End If
    End Sub
    ''' <summary>
    ''' Restores the status bar to the buyer company text and passes the entered code and its
    ''' description box to RetDetailAcc.
    ''' </summary>
    Private Sub DetailCode1_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DetailCode1.Leave
        Dim frmMain As frmMain = System.Windows.Forms.Application.OpenForms.Item("frmMain")
        Call frmMain.SetsbMain(JMPUB.Pub1.Buyer_Company)
        Call JMPUB.Tools.RetDetailAcc(DetailCode1.Text, DetailDesc1.Text)
    End Sub

    ''' <summary>
    ''' KeyPreview is turned off while the duration field has focus; this file does not turn it back
    ''' on.
    ''' </summary>
    Private Sub Duration_GotFocus(ByRef Index As Short)
        Me.KeyPreview = False
    End Sub

    ''' <summary>
    ''' Key code 13 (Enter) moves focus to the cheque date.
    ''' </summary>
    Private Sub Duration_KeyDown(ByRef Index As Short, ByRef KeyCode As Short, ByRef Shift As Short)
        If KeyCode = 13 Then
            StrCheqDate.Focus()
        End If
    End Sub


    ''' <summary>
    ''' F2 opens the account search by code, which fills DetailCode2 and DetailDesc2, then returns
    ''' focus to the code box.
    ''' </summary>
    Private Sub DetailCode2_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As _
		System.Windows.Forms.KeyEventArgs) Handles DetailCode2.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode

        If KeyCode = Keys.F2 Then
            Dsc_Srch.DscSrch(JMPUB.Pub1.enmSearchCode.srchAcc, DetailCode2, DetailDesc2, JMPUB.Pub1.CallTypeEnum.byCode, "", Nothing, 0, 0, DevTools.DataLoadType.Common)
            DetailCode2.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Non-numeric text is cleared. Otherwise the description box is selected by the code, and a
    ''' blank description means the code is not defined, so focus returns to the code.
    ''' </summary>
    Private Sub DetailCode2_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DetailCode2.Leave
        If IsNumeric(DetailCode2.Text) = False Then DetailCode2.Text = "" : Exit Sub
        DetailDesc2.SelectedValue = CInt(Trim(DetailCode2.Text))
        If Trim(DetailDesc2.Text) = "" Then
            MsgBox(lblDetail2.Text & " تعریف نشده است")
            DetailCode2.Focus()

        End If
    End Sub

    ''' <summary>
    ''' Any change of device type marks the form for reload.
    ''' </summary>
    Private Sub DeviceType_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeviceType.TextChanged
        Reload = True
    End Sub

End Class
End Namespace
