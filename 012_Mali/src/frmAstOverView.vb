' Shows per-account balances under one total account for a financial year and date range, with
' summed debit, credit and remaining balance. The form opens either directly, where Load fills the
' year and dates from the current year, or through outcall. Outcall presets the fields, runs
' TotalAccCode_valid and shows the form modally. TotalAccCode_valid checks that the total account
' exists, runs A_BalAstShow, totals the rows and binds them to the grid through adcAstSource. The
' grid keys and buttons pass the current row or the total account on to detail, intermediate,
' search and report forms.
Option Strict Off
Option Explicit On
Imports JMPUB
Friend Class frmAstOverView
    Inherits DevExpress.XtraEditors.XtraForm
    Dim FLoad As Boolean
    Dim LastPos As Integer
    ''' <summary>
    ''' Holds 4321 only between outcall and Load, telling Load to keep the preset field values.
    ''' </summary>
    Dim Rand As Short
    Dim UserAcR As Pub1.typAccess
    ''' <summary>
    ''' Set by Load when the user lacks read access; the Activated handler then shows a message and
    ''' closes the form.
    ''' </summary>
    Dim ExitForm As Boolean

    ''' <summary>
    ''' Fields are filled and the query runs before ShowDialog, so the grid is already bound when
    ''' Load runs. The integer account code reaches Text through implicit conversion.
    ''' </summary>
    Sub outcall(ByRef pFinancYear As String, ByRef pSDocDate As String, ByRef pEDocDate As String, ByRef pTotalAccCode As Integer, ByRef pAccDesc As String)
        Rand = 4321
        FinancYear.Text = pFinancYear
        SDocDate.Text = pSDocDate
        EDocDate.Text = pEDocDate
        TotAccCode.Text = pTotalAccCode
        TotAccDesc.Text = pAccDesc
        TotalAccCode_valid()
        Me.ShowDialog()
    End Sub

    Private Sub cmdChap_Click(sender As Object, e As EventArgs) Handles cmdChap.Click
        Dim frmReportGenerator As New InvAcc.frmReportGenerator

        ' The same total account is both the lower and upper bound, so the report covers only this
        ' one total account.
        frmReportGenerator.outcall(520006, True, "گزارش تراز معین", Me, "@@Fdate = " & DateConvert.DtoN(SDocDate.Text) & " And @@TDate = " & DateConvert.DtoN(EDocDate.Text) & " And @@FTotAccCode = " & TotAccCode.Text & " And @@TTotAccCode = " & TotAccCode.Text & " and @@DocType = " & Pub1.SendReportGenerator_DocType, True, "", False)
        frmReportGenerator.RunRep()
    End Sub

    Private Sub frmAstOverView_Activated(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Me.Activated
        ' Load cannot finish the denial itself, so the close happens here on activation.
        If ExitForm = True Then
            Message.eMsg(Message.enmMssg.NoEnoughFacility, MsgBoxStyle.OkOnly)
            Me.Close()
        End If
    End Sub

    Private Sub frmAstOverView_KeyDown(ByVal eventSender As Object, ByVal eventArgs As KeyEventArgs) Handles Me.KeyDown
    End Sub

    Private Sub frmAstOverView_Load(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Me.Load
        Dim LastAst As String
        ExitForm = False
        ' Without read rights, Load exits before any field setup.
        UserAcR = UserAccess.AccessRight(Pub1.MyUserCode, 20, 6)
        If UserAcR.IsRead = False Then
            ExitForm = True
            Exit Sub
        End If

        LastPos = 0
        CFP(Me)
        If Not (Rand = 4321) Then
            FinancYear.Text = Trim(objYear.Financyear)
            SDocDate.Text = DateConvert.NtoD(objYear.StartDate)
            ' End date combines the start year's first four characters with the last six of
            ' curDate, so "1402/01/01" and "1403/05/12" give "1402/05/12".
            EDocDate.Text = Strings.Left(DateConvert.NtoD(objYear.StartDate), 4) & Strings.Right(curDate, 6)
            TotAccCode.Enabled = True
            FinancYear.Enabled = True
            SDocDate.Enabled = True
            EDocDate.Enabled = True


        End If

        ' Cleared after use so the preset marker affects only the load that follows outcall.
        Rand = 0


    End Sub

    Private Sub cmdDetOverView_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles cmdDetOverView.Click
        ' Both guards ensure a current row exists before its AccCode and AccDesc are read.
        If adcAstSource.IsBindingSuspended = True Then Exit Sub
        If adcAstSource.Count = 0 Then Exit Sub
        Dim frmDetOverView As New Mali.frmDetOverView
        frmDetOverView.outcall(FinancYear.Text, SDocDate.Text, EDocDate.Text, adcAstSource.Current("AccCode"), adcAstSource.Current("AccDesc"))
    End Sub

    Private Sub cmdExit_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub

    Private Sub cmdIntAst_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles cmdIntAst.Click
        If adcAstSource.IsBindingSuspended = True Then Exit Sub
        If adcAstSource.Count <= 0 Then Exit Sub
        Dim frmObsrvIntAsstant As New frmObsrvIntAsstant
        frmObsrvIntAsstant.outcall(FinancYear.Text, SDocDate.Text, EDocDate.Text, adcAstSource.Current("AccCode"), adcAstSource.Current("AccDesc"), -1, "0", "99999")


    End Sub

    Private Sub dgBallance_Enter(sender As Object, e As EventArgs) Handles dgBallance.Enter
        If adcAstSource.IsBindingSuspended = True Then Exit Sub
        If adcAstSource.Count <= 0 Then Exit Sub
        ' Only rows whose AccCondition is 0 offer the detail view; RowColChange and the Enter key
        ' apply the same rule.
        If adcAstSource.Current("AccCondition") = 0 Then
            cmdDetOverView.Visible = True
        Else
            cmdDetOverView.Visible = False
        End If


    End Sub

    Private Sub dgBallance_KeyDown(sender As Object, e As KeyEventArgs) Handles dgBallance.KeyDown
        If adcAstSource.IsBindingSuspended = True Then Exit Sub
        If adcAstSource.Count <= 0 Then Exit Sub
        Select Case e.KeyCode
            Case Keys.Enter
                If adcAstSource.Current("AccCondition") = 0 Then
                    Dim FrmDetOverView As New Mali.frmDetOverView
                    FrmDetOverView.outcall(FinancYear.Text, SDocDate.Text, EDocDate.Text, adcAstSource.Current("AccCode"), adcAstSource.Current("AccDesc"))
                End If
            Case Keys.Space
                ' Space reuses the intermediate-account button handler, including its guards.
                cmdIntAst_Click(cmdIntAst, New System.EventArgs)
        End Select
    End Sub

    Private Sub dgBallance_Leave(sender As Object, e As EventArgs) Handles dgBallance.Leave
        ' Restores the main form's status bar text when focus leaves the grid.
        CType(Application.OpenForms("frmMain"), frmMain).SetsbMain(Pub1.Buyer_Company)
    End Sub

    Private Sub dgBallance_RowColChange(sender As Object, e As EventArgs) Handles dgBallance.RowColChange
        If adcAstSource.Current("AccCondition") = 0 Then
            cmdDetOverView.Visible = True
        Else
            cmdDetOverView.Visible = False
        End If
    End Sub

    Private Sub frmAstOverView_FormClosed(eventSender As Object, eventArgs As FormClosedEventArgs) Handles Me.FormClosed
        CType(Application.OpenForms("frmMain"), frmMain).SetsbMain(Pub1.Buyer_Company)
    End Sub

    Private Sub TotAccCode_KeyDown(eventSender As Object, eventArgs As KeyEventArgs) Handles TotAccCode.KeyDown
        Dim KeyAscii As Short = CShort(eventArgs.KeyCode)
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        Select Case KeyAscii
            Case Keys.F2
                Dsc_Srch.DscSrch(Pub1.enmSearchCode.Accounting, TotAccCode, Nothing, Pub1.CallTypeEnum.Normal, "", Pub1.enmSystemCode.None, 0, 0, DevTools.DataLoadType.Common)
            Case Keys.Enter
                TotalAccCode_valid()
        End Select
    End Sub

    Sub TotalAccCode_valid()
        Dim TotalAccIdentView As DataView, TotalAccCode As String
        Dim strSQl As String
        Dim dtbl As DataTable

        ' Loads the total-account definitions, which are needed to check the code and fetch its
        ' description.
        TotalAccIdentView = New DataView(UseX("A_TotalAccIdent", "", Nothing, "", 0, 200, False, 3600))
        If TotalAccIdentView.Count = 0 Then 'Recordset is Empty
            MsgBox("error open A_TotalAccIdent")
            Exit Sub
        End If

        With TotalAccIdentView
            .Sort = "TotalAccCode"
            ' An empty code filters on 0. A non-numeric code such as "1a" makes an invalid
            ' expression, which is reported below as an undefined account.
            TotalAccCode = "TotalAccCode = " & IIf(Trim(TotAccCode.Text) = "", "0", Trim(TotAccCode.Text))
            Try
                .RowFilter = TotalAccCode
            Catch ex As InvalidExpressionException
                Message.Msg("اين حساب تعريف نشده است", MsgBoxStyle.OkOnly)
                Exit Sub
            End Try
            If .Count = 0 Then  'Record Not Found
                Message.Msg("اين حساب تعريف نشده است", MsgBoxStyle.OkOnly)
                Exit Sub
            Else
                ' The description comes from the first matching row.
                TotAccDesc.Text = TotalAccIdentView.Item(0).Item("TotalAccDesc")
            End If
            .Dispose()
        End With

        ' Accounts failing IsNormal are rejected before the balance query runs.
        If IsNormal(TotAccCode.Text) = False Then
            Message.eMsg(Message.enmMssg.Under_General_Accounts, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        ' Builds a procedure call: the year is quoted with single quotes doubled, and the dates
        ' and account are numeric. Str adds a leading space to positive values, so account "12"
        ' appends " ,  12".
        strSQl = "A_BalAstShow '"
        strSQl = strSQl & FinancYear.Text.Replace("'", "''") & "' , "
        strSQl = strSQl & Str(DateConvert.DtoN(SDocDate.Text)) & " , " & Str(DateConvert.DtoN(EDocDate.Text))
        strSQl = strSQl & " , " & Str(Val(TotAccCode.Text))

        dtbl = SelectX(strSQl, Nothing, "", True, 0, 200, False, False, 3600)
        ' An empty result leaves the previous totals and grid unchanged.
        If dtbl.Rows.Count = 0 Then Exit Sub
        SumDebtPrice.Text = 0
        SumCredPrice.Text = 0
        For Each DataRow As DataRow In dtbl.Rows
            ' Each running total is read back from the formatted text and added to the row value,
            ' relying on implicit conversion.
            SumDebtPrice.Text = FormatNumber(CStr(SumDebtPrice.Text + Val(DataRow("DebtPrice"))), 0)
            SumCredPrice.Text = FormatNumber(CStr(SumCredPrice.Text + Val(DataRow("CredPrice"))), 0)
        Next
        SumRemain.Text = FormatNumber(CStr(SumDebtPrice.Text - SumCredPrice.Text), 0)
        ' A negative remainder is shown as a positive amount, and RS gets the label for credits
        ' exceeding debits; otherwise RS gets the other label.
        If SumRemain.Text < 0 Then
            SumRemain.Text = SumRemain.Text * -1
            RS.Text = "بس"
        Else
            RS.Text = "بد"

        End If

        ' The binding source sits between the table and the grid, so the handlers above read the
        ' current row through adcAstSource.
        adcAstSource.DataSource = dtbl
        dgBallance.DataSource = adcAstSource
        dgBallance.Focus()
        TotalAccIdentView.Dispose()
    End Sub

    Private Sub cmdFieldRet_Click(sender As Object, e As EventArgs) Handles cmdFieldRet.Click
        ' The retrieve button simulates Enter on the account field, rerunning validation and the
        ' query with the current inputs.
        TotAccCode_KeyDown(EDocDate, New KeyEventArgs(Keys.Enter))
    End Sub

    Private Sub Cmdsearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmdsearch.Click
        Dim frmSearchDocument As New RP.frmSearchDocument
        ' The account range is formed by appending "00" and "99", so total account 12 searches
        ' 1200 to 1299.
        frmSearchDocument.outcall(SDocDate.Text, EDocDate.Text, TotAccCode.Text & "00", TotAccCode.Text & "99", "000000", "999999999")
    End Sub
End Class
