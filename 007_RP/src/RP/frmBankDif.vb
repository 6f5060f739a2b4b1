' Lists receipt and payment records for a chosen bank within a cheque-date range, shows their
' receipt and payment totals, and lets the user set each row's bank-difference flag and bank date
' in the grid. The bank list is loaded once, on the first activation after Load sets FLoad.
' cmdRet_Click builds one filter that both fills fgList and drives the totals query, then selects
' the first data row so lblType shows its name. BeforeEdit allows edits in only two columns, and
' AfterEdit writes each edit back to RecPay using the row's hidden key columns.
Option Strict Off
Option Explicit On
Imports JMPUB
Imports C1.win.C1FlexGrid
Imports C1.Win.C1FlexGrid.Classic
Namespace RP
Friend Class frmBankDif
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Column indexes into fgList; columns 6 to 9 are hidden on load and hold the row's record key
    ''' (year, device, receive number) and the name shown in lblType.
    ''' </summary>
    Const clCheqNo As Short = 1
    Const clstrCheqDate As Short = 2
    Const clPrice As Short = 3

    Const clBankDate As Short = 4
    Const clBankDif As Short = 5

    Const clFinancYear As Short = 6
    Const clDevID As Short = 7
    Const clReceiveNo As Short = 8
    Const clDevName As Short = 9
    ''' <summary>
    ''' Set True in Load and cleared on the first Activated, so the bank list query runs once per
    ''' form instance.
    ''' </summary>
    Dim FLoad As Boolean

    Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub
    Private Sub cmdRet_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRet.Click
        Dim sSQL As String
        Dim DtX As DataTable

        ' Without a selected bank the filter would have no DetailCode2 value, so the search stops
        ' here.
        If Bank.SelectedIndex = -1 Then
            Message.Msg("نام بانك را مشخص كنيد", MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        ' Rows with a null dateName pass whatever their cheque date; the others must fall between
        ' the two typed dates, compared as the numbers DtoN returns. For example, with
        ' SelectedValue 12 the filter begins "DetailCode2 = 12 and BankFlag = 1".
        cond = "DetailCode2 = " & Bank.SelectedValue & " and BankFlag = 1 and " & _
            "(dateName is null or CheqDate Between " & Str(DateConvert.DtoN(StrCheqDate1.Text)) & " and " & Str(DateConvert.DtoN(StrCheqDate2.Text)) & ")"
        ' Option 2 applies no flag filter; otherwise option 0 selects flagged rows (1) and option
        ' 1 unflagged rows (0), with ISNULL letting a null flag count as 0.
        If Not BankDif.Item(2).Checked Then 'همه
            cond = cond & " AND ISNULL(BankDif , 0 ) = " & IIf(BankDif.Item(0).Checked, 1, 0)
        End If

        Call Tools.ReportFGOLE("RecPayHV", fgList, cond, False, True, False, -1, 1, Nothing, "")

        sSQL = "SELECT SUM(CASE RPCode WHEN 1 THEN 1 ELSE 0 - 1 END * Price ) FROM RecPay WHERE " & cond
        ' The CASE splits Price by RPCode: code 1 adds to RecSum and any other code to PaySum, so
        ' rows (1, 500) and (2, 200) give 500 and 200.
        sSQL = "SELECT SUM(CASE RPCode WHEN 1 THEN 1 ELSE 0 END * Price ) AS RecSum , SUM( CASE RPCode WHEN 1 THEN 0 ELSE 1 END * Price ) AS PaySum FROM RecPayHV WHERE " & cond
        DtX = SQLLib.SelectX(sSQL, Nothing, "", True, 0, 200, False, False, 3600)

        If DtX.Rows.Count > 0 Then
            ' A sum over no matching rows comes back as DBNull and is shown as empty text before
            ' formatting.
            txtSum.Text = IIf(IsDBNull(DtX.Rows(0).Item(0)), "", DtX.Rows(0).Item(0))
            txtSum.Text = Tools.PriceFormat(txtSum.Text)

            txtPaySum.Text = IIf(IsDBNull(DtX.Rows(0).Item(1)), "", DtX.Rows(0).Item(1))
            txtPaySum.Text = Tools.PriceFormat(txtPaySum.Text)
        End If

        ' Row 0 is the header, so more than one row means at least one record was found.
        If fgList.Rows > 1 Then
            fgList.Col = 1
            fgList.Row = 1
            ' The handler is called directly with old row 0 and new row 1, so the row test inside
            ' it passes and lblType is filled for the first record.
            fgList_AfterRowColChange(fgList, New C1.Win.C1FlexGrid.RangeEventArgs(fgList.GetCellRange(0, 0), _
                                                                    fgList.GetCellRange(1, 1)))

            fgList.Focus()
        End If
    End Sub
    Private Sub DataGrid1_DblClick()
        Update_()
    End Sub

    Private Sub DataGrid1_KeyDown(ByRef KeyCode As Short, ByRef Shift As Short)
        If KeyCode = System.Windows.Forms.Keys.Return Or KeyCode = 32 Then Update_()
    End Sub

    Private Sub fgList_AfterEdit(ByVal sender As System.Object, ByVal eventArgs As C1.Win.C1FlexGrid.RowColEventArgs) Handles fgList.AfterEdit

        Dim SqlStr As String
        Dim SqlWhere As String
        Dim DtX As DataTable

        With fgList
            If eventArgs.Col = clBankDif Then
                ' The hidden columns identify the edited row's RecPay record for both the update
                ' and any reload.
                SqlWhere = " FinancYear = " & .get_TextMatrix(eventArgs.Row, clFinancYear) & _
                             " and DevID = " & .get_TextMatrix(eventArgs.Row, clDevID) & _
                             " and ReceiveNo = " & .get_TextMatrix(eventArgs.Row, clReceiveNo)

                ' A cell value of 0 stores 0; any other numeric value stores 1.
                SqlStr = "update RecPay set BankDif = " & _
                              IIf(.get_TextMatrix(eventArgs.Row, eventArgs.Col) = 0, 0, 1) & " where " & _
                              SqlWhere

                ' A negative result is taken as failure; the cell is then reloaded from the stored
                ' record so the grid shows what the table actually holds.
                If SQLLib.ExecuteX(SqlStr, False, 200, False, True, 0, Nothing) < 0 Then
                    Message.Msg("خطا در ثبت", MsgBoxStyle.OkOnly)
                    DtX = SQLLib.UseX("recpay", SqlWhere, Nothing, "", 0, 200, False, 3600)

                    If DtX.Rows.Count > 0 Then
                        .set_TextMatrix(eventArgs.Row, clBankDif, DtX.Rows(0).Item("BankDif").ToString())
                    Else
                        Message.Msg("ركورد مروبوطه در جدول دريافت پرداختها پيدا نمي شود", MsgBoxStyle.OkOnly)
                    End If
                End If

            ElseIf eventArgs.Col = clBankDate Then
                ' The bank date is kept as typed and as its day number, as frmBankDiffNew keeps it.
                DevTools.ParamExec("update RecPay set BankDifDateStr = @p0 , BankDifDate = @p1 where FinancYear = @p2 and DevID = @p3 and ReceiveNo = @p4", _
                                   .get_TextMatrix(eventArgs.Row, clBankDate), DateConvert.DtoN(.get_TextMatrix(eventArgs.Row, clBankDate)), _
                                   .get_TextMatrix(eventArgs.Row, clFinancYear), CInt(.get_TextMatrix(eventArgs.Row, clDevID)), CInt(.get_TextMatrix(eventArgs.Row, clReceiveNo)))
            End If
        End With
    End Sub
    Private Sub fgList_AfterRowColChange(ByVal sender As Object, ByVal eventArgs As C1.Win.C1FlexGrid.RangeEventArgs) Handles fgList.AfterRowColChange
        ' lblType changes only when the row changes; moving between columns of the same row leaves
        ' it as it is.
        If eventArgs.OldRange.r1 <> eventArgs.NewRange.r1 Then
            lblType.Text = fgList.get_TextMatrix(eventArgs.NewRange.r1, clDevName)
        End If
    End Sub
    Private Sub fgList_BeforeEdit(ByVal sender As System.Object, ByVal eventArgs As C1.Win.C1FlexGrid.RowColEventArgs) Handles fgList.BeforeEdit
        ' Only the flag and bank-date columns are editable, which also keeps the key columns used
        ' by AfterEdit unchanged.
        If eventArgs.Col <> clBankDif And eventArgs.Col <> clBankDate Then eventArgs.Cancel = True
    End Sub
    Private Sub frmBankDif_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        If FLoad Then
            FLoad = False

            ' The data source is set on adcBankSource first and the combo box is then bound to it,
            ' so Bank's values are the bank codes used in the filter.
            adcBankSource.DataSource = SQLLib.UseX("R_vwBanksDetCode", "", Nothing, "", 0, 200, False, 3600)
            Bank.DataSource = adcBankSource
        End If
    End Sub
    Private Sub frmBankDif_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Load
        Dim Frm As System.Windows.Forms.Form

        Frm = Me
        Tools.CFP(Frm)

        FLoad = True

        ' The default range runs from the financial year's start date to the date returned by
        ' sdate.
        StrCheqDate1.Text = DateConvert.NtoD(objYear.StartDate)
        StrCheqDate2.Text = DateConvert.sdate()

        fgList.set_ColHidden(clFinancYear, True)
        fgList.set_ColHidden(clDevID, True)
        fgList.set_ColHidden(clDevName, True)
        fgList.set_ColHidden(clReceiveNo, True)
    End Sub
    Private Sub Update_()
    End Sub
    Private Sub StrCheqDate1_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles StrCheqDate1.Enter
        StrCheqDate1.SelectAll()
    End Sub
    Private Sub StrCheqDate1_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles StrCheqDate1.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        ' Only the key code is passed on to MoveHandle.
        Tools.MoveHandle(KeyCode)
    End Sub
    Private Sub StrCheqDate1_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles StrCheqDate1.Leave
        ' A date that DtoN converts to zero or less is treated as invalid and replaced with the
        ' year's start date.
        If DateConvert.DtoN(StrCheqDate1.Text) <= 0 Then
            StrCheqDate1.Text = DateConvert.NtoD(objYear.StartDate)
        End If
    End Sub


    Private Sub StrCheqDate2_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles StrCheqDate2.Enter
        StrCheqDate2.SelectAll()
    End Sub
    Private Sub StrCheqDate2_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles StrCheqDate2.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        Tools.MoveHandle(KeyCode)
    End Sub
    Private Sub StrCheqDate2_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles StrCheqDate2.Leave
        ' An invalid end date is replaced with the date returned by sdate.
        If DateConvert.DtoN(StrCheqDate2.Text) <= 0 Then
            StrCheqDate2.Text = DateConvert.sdate()
        End If
    End Sub

End Class
End Namespace
