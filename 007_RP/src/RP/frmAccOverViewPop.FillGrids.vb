' On Enter in the end-date box, the form checks the dates and code ranges held in its underscore
' fields and fills in blank bounds. It then runs one stored procedure, chosen by the selected tab
' of C1DockingTab2, and binds the returned table to that tab's grid along with summed debit,
' credit and remainder totals. The same fields are passed on to frmAccObservView when a book
' button opens a ledger for the focused row. The fields must therefore be set before Enter is
' pressed, and the tab must be selected before the query runs. A separate handler copies the
' chosen document-type radio button into JMPUB.Pub1.SendReportGenerator_DocType.
Option Strict Off
Option Explicit On
Imports C1.Win.C1FlexGrid
Imports C1.Win.C1Input
Namespace RP
    Partial Friend Class frmAccOverViewPop
        Inherits C1.Win.C1Input.DropDownForm
#Region "Event Handler"

        Private Sub EDocDate_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs)
            Dim KeyCode As Short = eventArgs.KeyCode
            Dim Shift As Short = eventArgs.KeyData \ &H10000
            Dim TDate As Integer
            Dim FDate As Integer
            Dim docType As Short
            ' Err.Clear and On Error Resume Next cover only the MoveHandleKey call. Once Enter is
            ' confirmed, On Error GoTo ErrHandler takes over, so any later failure stops the run
            ' and jumps to ErrHandler.
            Err.Clear()

            On Error Resume Next
            Call DevTools.MoveHandleKey(KeyCode)

            If KeyCode = 13 Then
                On Error GoTo ErrHandler

                ' The start date is trimmed before its length check, but the end date is checked
                ' as it stands.
                If Len(Trim(_SDocDate)) = 0 Then
                    Dim pContext As String = "تاريخ ابتداراواردكنيد"
                    Dim pStyle As MsgBoxStyle = MsgBoxStyle.OkOnly
                    JMPUB.Message.Msg(pContext, pStyle)
                    Exit Sub
                End If
                If Len(_EDocDate) = 0 Then
                    Dim pContext As String = "تاريخ انتهاراواردكنيد"
                    Dim pStyle As MsgBoxStyle = MsgBoxStyle.OkOnly
                    JMPUB.Message.Msg(pContext, pStyle)
                    Exit Sub
                End If

                ' DtoN turns each date into a number, and a negative result means the date is
                ' invalid. The two numbers are compared directly, so equal start and end dates are
                ' accepted.
                FDate = JMPUB.DateConvert.DtoN(_SDocDate)

                If FDate < 0 Then
                    Dim pContext As String = "تاريخ ابتداصحيح نيست"
                    Dim pStyle As MsgBoxStyle = MsgBoxStyle.OkOnly
                    JMPUB.Message.Msg(pContext, pStyle)
                    Exit Sub
                End If

                TDate = JMPUB.DateConvert.DtoN(_EDocDate)

                If TDate < 0 Then
                    Dim pContext As String = "تاريخ انتهاصحيح نيست"
                    Dim pStyle As MsgBoxStyle = MsgBoxStyle.OkOnly
                    JMPUB.Message.Msg(pContext, pStyle)
                    Exit Sub
                End If

                If FDate > TDate Then
                    Dim pContext As String = "تاريخ انتهانبايدازتاريخ ابتداكوچكترباشد"
                    Dim pStyle As MsgBoxStyle = MsgBoxStyle.OkOnly
                    JMPUB.Message.Msg(pContext, pStyle)
                    Exit Sub
                End If

                ' Blank bounds are written back into the fields as open ranges: total 1 to 999,
                ' assistant 1 to 9999, detail 0 to 9999999, and cost from TmpFcost to TmpTcost.
                ' Because the fields themselves change, the book buttons later pass these filled
                ' values on.
                If Len(Trim(_FromAsstant)) = 0 Then _FromAsstant = 1
                If Len(Trim(_ToAsstant)) = 0 Then _ToAsstant = 9999
                If Len(Trim(_FromTotal)) = 0 Then _FromTotal = 1
                If Len(Trim(_ToTotal)) = 0 Then _ToTotal = 999
                If Len(Trim(_FromDetail)) = 0 Then _FromDetail = 0
                If Len(Trim(_ToDetail)) = 0 Then _ToDetail = 9999999
                If Len(Trim(_FromCost)) = 0 Then _FromCost = TmpFcost
                If Len(Trim(_ToCost)) = 0 Then _ToCost = TmpTcost

                ' Val compares the bounds as numbers, so a from-value of "10" is greater than a
                ' to-value of "9". Because the checks are an ElseIf chain, only the first reversed
                ' range is reported, and no query runs.
                If Val(_FromTotal) > Val(_ToTotal) Then
                    Dim pContext As String = "شماره حساب کل ابتدابايدازشماره حساب کل انتها كوچكترباشد"
                    Dim pStyle As MsgBoxStyle = MsgBoxStyle.OkOnly
                    JMPUB.Message.Msg(pContext, pStyle)
                    Me.Cursor = System.Windows.Forms.Cursors.Default
                    Exit Sub
                ElseIf Val(_FromAsstant) > Val(_ToAsstant) Then
                    Dim pContext As String = "شماره حساب معين ابتدابايدازشماره حساب معين انتها كوچكترباشد"
                    Dim pStyle As MsgBoxStyle = MsgBoxStyle.OkOnly
                    JMPUB.Message.Msg(pContext, pStyle)
                    Me.Cursor = System.Windows.Forms.Cursors.Default
                    Exit Sub
                ElseIf Val(_FromDetail) > Val(_ToDetail) Then
                    Dim pContext As String = "شماره حساب تفصيل ابتدابايد ازشماره حساب تفصيل انتها كوچكترباشد"
                    Dim pStyle As MsgBoxStyle = MsgBoxStyle.OkOnly
                    JMPUB.Message.Msg(pContext, pStyle)
                    Me.Cursor = System.Windows.Forms.Cursors.Default
                    Exit Sub
                ElseIf Val(_FromCost) > Val(_ToCost) Then
                    Dim pContext As String = "شماره مرکز ابتدابايد ازشماره مرکز انتها كوچكترباشد"
                    Dim pStyle As MsgBoxStyle = MsgBoxStyle.OkOnly
                    JMPUB.Message.Msg(pContext, pStyle)
                    Me.Cursor = System.Windows.Forms.Cursors.Default
                    Exit Sub
                Else

                    docType = _docType

                    ' Tab index 0 runs A_BalTot, 1 runs A_BalAstShow, 2 runs AF25_P1 and 3 runs
                    ' AF26_P1; any other index runs nothing. Every branch builds the same argument
                    ' list and differs only in the procedure name, the grid and the total boxes it
                    ' fills.
                    If C1DockingTab2.SelectedIndex = 0 Then

                        ' The loading label is shown and the grid unbound, and DoEvents lets both
                        ' repaint before the blocking database call starts.
                        LblLoadDataKol.Visible = True
                        TotalGrid.DataSource = Nothing
                        System.Windows.Forms.Application.DoEvents()

                        Dim cmd As String
                        ' Arguments are positional and must stay in this order: quoted year, start
                        ' and end date numbers, document type, then total, assistant, cost and
                        ' detail ranges, an empty string, system id, op code, two 1s and another
                        ' empty string. Only the year is quoted; every other value goes in as raw
                        ' text, so it must read as a number. Str adds a leading space to
                        ' non-negative numbers, which is harmless inside the list.
                        cmd = "A_BalTot '"
                        cmd = cmd & _FinancYear & "' , "
                        cmd = cmd & Str(FDate) & " , " & Str(TDate) & " , " & docType & " , "
                        cmd = cmd & _FromTotal & " , " & _ToTotal & " , "
                        cmd = cmd & _FromAsstant & " , " & _ToAsstant & " , "
                        cmd = cmd & _FromCost & " , " & _ToCost & " , "
                        cmd = cmd & _FromDetail & " , " & _ToDetail
                        cmd = cmd & " , '' , "
                        cmd = cmd & _SystemID & " , " & _Opcode
                        cmd = cmd & " , 1"
                        cmd = cmd & " , 1"
                        cmd = cmd & " , ''"

                        '--------------- Set Parameter
                        Dim oTransaction As System.Data.IDbTransaction = Nothing
                        Dim cError As String = ""
                        Dim cIsStoredProcedure As Boolean = True
                        Dim nTimeOut As Short = 0
                        Dim nPagingCount As Integer = 200
                        Dim cIsPaging As Boolean = False
                        ' The command is run with the stored-procedure flag set and paging
                        ' switched off.
                        Dim dt1 As System.Data.DataTable = JMPUB.SQLLib.SelectX(cmd, oTransaction, cError, cIsStoredProcedure, nTimeOut, nPagingCount, cIsPaging, False, 3600)
                        ' Only this tab reports an empty result. The empty table is still bound
                        ' below, which clears the grid and leaves every total at 0.
                        If dt1.Rows.Count = 0 Then
                            Dim pContext1 As String = "اطلاعات موجود نيست."
                            Dim pStyle1 As MsgBoxStyle = MsgBoxStyle.OkOnly
                            JMPUB.Message.Msg(pContext1, pStyle1)
                        End If

                        Dim DebtPriceTotal As Double
                        Dim CredPriceTotal As Double
                        Dim RemainDebtTotal As Double
                        Dim RemainCredTotal As Double

                        SumDebtPriceTotal.Text = 0
                        SumCredPriceTotal.Text = 0

                        System.Windows.Forms.Application.DoEvents()

                        ' Each row adds four columns into running sums, which works through late
                        ' binding because Option Strict is Off. A DBNull in any of these columns
                        ' raises an error, which jumps to ErrHandler. For example, RemainDebt
                        ' values of 500 and 200 with RemainCred values of 300 and 0 give totals of
                        ' 700 and 300.
                        For Each dr As DataRow In dt1.Rows
                            DebtPriceTotal += dr("DebtPrice")
                            CredPriceTotal += dr("CredPrice")
                            RemainDebtTotal += dr("RemainDebt")
                            RemainCredTotal += dr("RemainCred")
                        Next

                        ' FormatNumber with 0 decimals rounds each total and inserts digit
                        ' grouping.
                        SumDebtPriceTotal.Text = FormatNumber(CStr(DebtPriceTotal), 0)
                        SumCredPriceTotal.Text = FormatNumber(CStr(CredPriceTotal), 0)
                        SumDebtRemainTotal.Text = FormatNumber(CStr(RemainDebtTotal), 0)
                        SumCredRemainTotal.Text = FormatNumber(CStr(RemainCredTotal), 0)

                        ' Continuing the example, 700 minus 300 is 400, which is greater than 0,
                        ' so the first label is shown. Equal remainders, or a larger credit
                        ' remainder, show the second label.
                        If RemainDebtTotal - RemainCredTotal > 0 Then
                            txtrstotal.Text = "بد"
                        Else
                            txtrstotal.Text = "بس"
                        End If
                        TotalGrid.DataSource = dt1

                        ' The loading label is hidden here only when the run succeeds. On failure,
                        ' ErrHandler hides all four labels instead.
                        LblLoadDataKol.Visible = False
                    ElseIf C1DockingTab2.SelectedIndex = 1 Then

                        ' This branch follows the tab 0 flow with A_BalAstShow and the assistant
                        ' grid and boxes, except that it shows no message when the result is
                        ' empty.
                        LblLoadDataAst.Visible = True
                        AstGrid.DataSource = Nothing
                        System.Windows.Forms.Application.DoEvents()

                        Dim cmd As String
                        cmd = "A_BalAstShow '"
                        cmd = cmd & _FinancYear & "' , "
                        cmd = cmd & Str(FDate) & " , " & Str(TDate) & " , " & docType & " , "
                        cmd = cmd & _FromTotal & " , " & _ToTotal & " , "
                        cmd = cmd & _FromAsstant & " , " & _ToAsstant & " , "
                        cmd = cmd & _FromCost & " , " & _ToCost & " , "
                        cmd = cmd & _FromDetail & " , " & _ToDetail
                        cmd = cmd & " , '' , "
                        cmd = cmd & _SystemID & " , " & _Opcode
                        cmd = cmd & " , 1"
                        cmd = cmd & " , 1"
                        cmd = cmd & " ,'' "

                        '--------------- Set Parameter
                        Dim oTransaction As System.Data.IDbTransaction = Nothing
                        Dim cError As String = ""
                        Dim cIsStoredProcedure As Boolean = True
                        Dim nTimeOut As Short = 0
                        Dim nPagingCount As Integer = 200
                        Dim cIsPaging As Boolean = False
                        Dim dt As System.Data.DataTable = JMPUB.SQLLib.SelectX(cmd, oTransaction, cError, cIsStoredProcedure, nTimeOut, nPagingCount, cIsPaging, False, 3600)

                        Dim DebtPriceTotal As Double
                        Dim CredPriceTotal As Double
                        Dim RemainDebtTotal As Double
                        Dim RemainCredTotal As Double

                        SumDebtPriceAst.Text = 0
                        SumCredPriceAst.Text = 0

                        System.Windows.Forms.Application.DoEvents()

                        For Each dr As DataRow In dt.Rows
                            DebtPriceTotal += dr("DebtPrice")
                            CredPriceTotal += dr("CredPrice")
                            RemainDebtTotal += dr("RemainDebt")
                            RemainCredTotal += dr("RemainCred")
                        Next

                        SumDebtPriceAst.Text = FormatNumber(CStr(DebtPriceTotal), 0)
                        SumCredPriceAst.Text = FormatNumber(CStr(CredPriceTotal), 0)
                        SumDebtRemainAst.Text = FormatNumber(CStr(RemainDebtTotal), 0)
                        SumCredRemainAst.Text = FormatNumber(CStr(RemainCredTotal), 0)
                        If RemainDebtTotal - RemainCredTotal > 0 Then
                            txtrsast.Text = "بد"
                        Else
                            txtrsast.Text = "بس"
                        End If
                        AstGrid.DataSource = dt
                        LblLoadDataAst.Visible = False
                    ElseIf C1DockingTab2.SelectedIndex = 2 Then
                        ' This branch follows the same flow with AF25_P1, filling DetailGrid and
                        ' the detail total boxes.
                        LblLoadDataDet.Visible = True
                        DetailGrid.DataSource = Nothing
                        System.Windows.Forms.Application.DoEvents()
                        '-------------------- PROCEDURE
                        Dim cmd As String
                        cmd = "AF25_P1 '"
                        cmd = cmd & _FinancYear & "' , "
                        cmd = cmd & Str(FDate) & " , " & Str(TDate) & " , " & docType & " , "
                        cmd = cmd & _FromTotal & " , " & _ToTotal & " , "
                        cmd = cmd & _FromAsstant & " , " & _ToAsstant & " , "
                        cmd = cmd & _FromCost & " , " & _ToCost & " , "
                        cmd = cmd & _FromDetail & " , " & _ToDetail
                        cmd = cmd & " , '' , "
                        cmd = cmd & _SystemID & " , " & _Opcode
                        cmd = cmd & " , 1"
                        cmd = cmd & " ,1 "
                        cmd = cmd & " , ''"
                        '--------------- Set Parameter
                        Dim oTransaction As System.Data.IDbTransaction = Nothing
                        Dim cError As String = ""
                        Dim cIsStoredProcedure As Boolean = True
                        Dim nTimeOut As Short = 0
                        Dim nPagingCount As Integer = 200
                        Dim cIsPaging As Boolean = False
                        Dim dt As System.Data.DataTable = JMPUB.SQLLib.SelectX(cmd, oTransaction, cError, cIsStoredProcedure, nTimeOut, nPagingCount, cIsPaging, False, 3600)

                        Dim DebtPriceTotal As Double
                        Dim CredPriceTotal As Double
                        Dim RemainDebtTotal As Double
                        Dim RemainCredTotal As Double

                        SumDebtPriceDetail.Text = 0
                        SumCredPriceDetail.Text = 0

                        System.Windows.Forms.Application.DoEvents()

                        For Each dr As DataRow In dt.Rows
                            DebtPriceTotal += dr("DebtPrice")
                            CredPriceTotal += dr("CredPrice")
                            RemainDebtTotal += dr("RemainDebt")
                            RemainCredTotal += dr("RemainCred")
                        Next

                        SumDebtPriceDetail.Text = FormatNumber(CStr(DebtPriceTotal), 0)
                        SumCredPriceDetail.Text = FormatNumber(CStr(CredPriceTotal), 0)
                        SumDebtRemainDetail.Text = FormatNumber(CStr(RemainDebtTotal), 0)
                        SumCredRemainDetail.Text = FormatNumber(CStr(RemainCredTotal), 0)
                        If RemainDebtTotal - RemainCredTotal > 0 Then
                            txtrsdetail.Text = "بد"
                        Else
                            txtrsdetail.Text = "بس"
                        End If
                        DetailGrid.DataSource = dt
                        LblLoadDataDet.Visible = False
                    ElseIf C1DockingTab2.SelectedIndex = 3 Then
                        ' This branch follows the same flow with AF26_P1, filling CostGrid and the
                        ' cost total boxes; its label result goes to txtrsdcost.
                        LblLoadDataCost.Visible = True
                        CostGrid.DataSource = Nothing
                        System.Windows.Forms.Application.DoEvents()
                        '-------------------- PROCEDURE
                        Dim cmd As String
                        cmd = "AF26_P1 '"
                        cmd = cmd & _FinancYear & "' , "
                        cmd = cmd & Str(FDate) & " , " & Str(TDate) & " , " & docType & " , "
                        cmd = cmd & _FromTotal & " , " & _ToTotal & " , "
                        cmd = cmd & _FromAsstant & " , " & _ToAsstant & " , "
                        cmd = cmd & _FromCost & " , " & _ToCost & " , "
                        cmd = cmd & _FromDetail & " , " & _ToDetail
                        cmd = cmd & " , '' , "
                        cmd = cmd & _SystemID & " , " & _Opcode
                        cmd = cmd & " , 1"
                        cmd = cmd & " , 1"
                        cmd = cmd & " , ''"
                        '--------------- Set Parameter
                        Dim oTransaction As System.Data.IDbTransaction = Nothing
                        Dim cError As String = ""
                        Dim cIsStoredProcedure As Boolean = True
                        Dim nTimeOut As Short = 0
                        Dim nPagingCount As Integer = 200
                        Dim cIsPaging As Boolean = False
                        Dim dt As System.Data.DataTable = JMPUB.SQLLib.SelectX(cmd, oTransaction, cError, cIsStoredProcedure, nTimeOut, nPagingCount, cIsPaging, False, 3600)

                        Dim DebtPriceTotal As Double
                        Dim CredPriceTotal As Double
                        Dim RemainDebtTotal As Double
                        Dim RemainCredTotal As Double

                        SumDebtPriceCost.Text = 0
                        SumCredPriceCost.Text = 0

                        System.Windows.Forms.Application.DoEvents()

                        For Each dr As DataRow In dt.Rows
                            DebtPriceTotal += dr("DebtPrice")
                            CredPriceTotal += dr("CredPrice")
                            RemainDebtTotal += dr("RemainDebt")
                            RemainCredTotal += dr("RemainCred")
                        Next

                        SumDebtPriceCost.Text = FormatNumber(CStr(DebtPriceTotal), 0)
                        SumCredPriceCost.Text = FormatNumber(CStr(CredPriceTotal), 0)
                        SumDebtRemainCost.Text = FormatNumber(CStr(RemainDebtTotal), 0)
                        SumCredRemainCost.Text = FormatNumber(CStr(RemainCredTotal), 0)
                        If RemainDebtTotal - RemainCredTotal > 0 Then
                            txtrsdcost.Text = "بد"
                        Else
                            txtrsdcost.Text = "بس"
                        End If
                        CostGrid.DataSource = dt
                        LblLoadDataCost.Visible = False
                    End If

                End If

            End If
            Exit Sub
' ErrHandler is reached only through the GoTo set after Enter. It hides every tab's loading label,
' because the failing tab is unknown here, and resets the cursor before showing Err.Description.
ErrHandler:
            Dim pErrContext As String = Err.Description
            Dim pErrStyle As MsgBoxStyle = MsgBoxStyle.OkOnly
            LblLoadDataKol.Visible = False
            LblLoadDataAst.Visible = False
            LblLoadDataDet.Visible = False
            LblLoadDataCost.Visible = False
            Me.Cursor = System.Windows.Forms.Cursors.Default
            JMPUB.Message.Msg(pErrContext, pErrStyle)
        End Sub

        ''' <summary>
        ''' KeyChar is written back unchanged, so only a character with code 0 is marked as handled.
        ''' </summary>
        Private Sub SDocDate_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs)
            Dim KeyAscii As Short = AscW(eventArgs.KeyChar)
            eventArgs.KeyChar = ChrW(KeyAscii)
            If KeyAscii = 0 Then
                eventArgs.Handled = True
            End If
        End Sub

        ''' <summary>
        ''' eventSender is read late-bound for Checked. Only the button that becomes checked writes
        ''' the global: index 0 stores -1 and index 1 stores 0. Unchecking writes nothing, so the
        ''' global keeps the last checked button's value.
        ''' </summary>
        Private Sub ssdoctype_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ssdoctype.CheckedChanged
            If eventSender.Checked Then
                Select Case ssdoctype.GetIndex(eventSender)
                    Case 0
                        JMPUB.Pub1.SendReportGenerator_DocType = -1
                    Case 1
                        JMPUB.Pub1.SendReportGenerator_DocType = 0
                End Select
            End If
        End Sub

        ''' <summary>
        ''' Enter queues a Tab keystroke to move focus onward. KeyAscii itself is never changed, so
        ''' only a code-0 character is marked handled.
        ''' </summary>
        Private Sub ssdoctype_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles ssdoctype.KeyPress

            Dim KeyAscii As Short = AscW(eventArgs.KeyChar)
            Dim Index As Short = ssdoctype.GetIndex(eventSender)

            If KeyAscii = 13 Then
                System.Windows.Forms.SendKeys.Send("{TAB}")
            End If

            eventArgs.KeyChar = ChrW(KeyAscii)
            If KeyAscii = 0 Then
                eventArgs.Handled = True
            End If

        End Sub

#End Region
#Region "Method"
        ''' <summary>
        ''' The value is shown through CStr with no number format, so no digit grouping is applied.
        ''' </summary>
        Private Sub FromAsstant_Formatting(ByVal sender As System.Object, ByVal e As C1.Win.C1Input.FormatEventArgs)
            e.Text = CStr(e.Value)
        End Sub
#End Region

        Private Sub cmdChap_Click(ByVal sender As System.Object, ByVal e As EventArgs)
        End Sub

        ''' <summary>
        ''' Pub1.state is set to 2 before the row check, so it changes even when the grid is empty.
        ''' The focused row's AccCode is passed as both assistant bounds, which narrows the ledger
        ''' to that one code, and again in the sixteenth position. Every other filter comes from the
        ''' form's fields, with level 2.
        ''' </summary>
        Private Sub BtnAstBook_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAstBook.Click
            JMPUB.Pub1.state = 2
            If AstView.RowCount > 0 Then
                Dim frmbook As New frmAccObservView
                Call frmbook.outcall(Me, 2, _FinancYear, _SDocDate, _EDocDate, _FromTotal, _ToTotal, AstView.GetFocusedRowCellValue("AccCode"), AstView.GetFocusedRowCellValue("AccCode"), _FromDetail, _ToDetail, _FromCost, _ToCost, _SystemID, _Opcode, AstView.GetFocusedRowCellValue("AccCode"), _docType, "", "", 1, 1, 1)
            End If
        End Sub

        ''' <summary>
        ''' This works like the assistant book but uses level 3 and narrows the detail bounds to the
        ''' focused AccCode. Here the sixteenth argument is the row's AccDesc rather than its
        ''' AccCode.
        ''' </summary>
        Private Sub BtnDetailBook_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDetailBook.Click
            JMPUB.Pub1.state = 2
            If Detailview.RowCount > 0 Then
                Dim frmbook As New frmAccObservView
                Call frmbook.outcall(Me, 3, _FinancYear, _SDocDate, _EDocDate, _FromTotal, _ToTotal, _FromAsstant, _ToAsstant, Detailview.GetFocusedRowCellValue("AccCode"), Detailview.GetFocusedRowCellValue("AccCode"), _FromCost, _ToCost, _SystemID, _Opcode, Detailview.GetFocusedRowCellValue("AccDesc"), _docType, "", "", 1, 1, 1)
            End If
        End Sub

    End Class
End Namespace
