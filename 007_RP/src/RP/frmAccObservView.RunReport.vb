' Runs the ledger query behind this form and shows its result. Pressing Enter in the end-date box,
' or clicking the run button, checks the date and account ranges and fills blank range boxes with
' wide defaults. It then builds an AF15_P1 command string from the form's filters, runs it and
' binds the returned rows to the grid. While reading the rows it sums debit and credit, keeps a
' running balance per row in Remain, and shows the totals, the remaining balance and a side
' marker. SqlText and SqlNumber turn box text into literals for that command string.
Imports JMPUB.Pub1
Imports JMPUB.Message
Imports System.Data
Imports JMPUB.SQLLib
Imports System.Runtime.CompilerServices
Imports JMPUB
Imports JMPUB.DateConvert
Imports Mali
Imports C1.Win.C1Input
Imports ITM
Imports Mali.ClassSearchTafzili
Imports Mali.ClassSearchMarkaz
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports C1.C1Excel


Namespace RP
Partial Friend Class frmAccObservView
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub EDocDate_KeyDown(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles EDocDate.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        ' From here on, a runtime error, such as a failed query or a null price in a row, makes
        ' execution continue at the next statement instead of stopping the handler.
        On Error Resume Next

        Dim Ds1, De1 As Integer

        DevTools.MoveHandleKey((KeyCode))

        If KeyCode = System.Windows.Forms.Keys.Enter Then

            ' The start date is trimmed before the empty check but the end date is not, so an end
            ' date of only spaces gets past this point and is left for DtoN to judge.
            If Len(Trim(SDocDate.Text)) = 0 Then
                JMPUB.Message.Msg("تاريخ ابتداراواردكنيد", MsgBoxStyle.OkOnly)
                SDocDate.Focus()
                Exit Sub
            ElseIf Len(EDocDate.Text) = 0 Then
                JMPUB.Message.Msg("تاريخ انتهاراواردكنيد", MsgBoxStyle.OkOnly)
                EDocDate.Focus()
                Exit Sub
            End If

            ' DtoN turns the date text into a number, and a negative result means the text is not
            ' a valid date. The Ds1 > De1 check below relies on these numbers ordering the same
            ' way as the dates.
            Ds1 = DtoN(SDocDate.Text)
            If Ds1 < 0 Then
                JMPUB.Message.Msg("تاريخ ابتداصحيح نيست", MsgBoxStyle.OkOnly)
                SDocDate.Focus()
                Exit Sub
            End If

            De1 = DtoN(EDocDate.Text)
            If De1 < 0 Then
                JMPUB.Message.Msg("تاريخ انتهاصحيح نيست", MsgBoxStyle.OkOnly)
                EDocDate.Focus()
                Exit Sub
            End If

            If Ds1 > De1 Then
                JMPUB.Message.Msg("تاريخ انتهانبايدازتاريخ ابتداكوچكترباشد", MsgBoxStyle.OkOnly)
                EDocDate.Focus()
                Exit Sub
            End If

            ' Blank bounds get wide defaults so the procedure always receives both ends of every
            ' range. For example, an empty ToTotal becomes 999 and an empty FromDetail becomes 0.
            ' The cost bounds come from TmpFcost and TmpTcost.
            If Len(Trim(FromAsstant.Text)) = 0 Then
                FromAsstant.Text = 1
            End If
            If Len(Trim(ToAsstant.Text)) = 0 Then
                ToAsstant.Text = 99999
            End If
            If Len(Trim(FromTotal.Text)) = 0 Then
                FromTotal.Text = 1
            End If

            If Len(Trim(ToTotal.Text)) = 0 Then
                ToTotal.Text = 999
            End If

            If Len(Trim(FromDetail.Text)) = 0 Then
                FromDetail.Text = 0
            End If

            If Len(Trim(ToDetail.Text)) = 0 Then
                ToDetail.Text = 99999999
            End If
            If Len(Trim(FromCost.Text)) = 0 Then
                FromCost.Text = TmpFcost
            End If

            If Len(Trim(ToCost.Text)) = 0 Then
                ToCost.Text = TmpTcost
            End If
            'systemid
            If Len(Trim(SystemID.Text)) = 0 Then
                ' When nothing is chosen, -1 is sent in place of a system id, and the same holds
                ' for the opcode below.
                SystemID.SelectedValue = -1

            End If
            'opcode

            If Len(Trim(Opcode.Text)) = 0 Then
                Opcode.SelectedValue = -1
            End If

            ' Val compares the ranges as numbers, not text: "9" against "10" gives 9 > 10, which
            ' is false, so that range is accepted.
            If Val(FromTotal.Text) > Val(ToTotal.Text) Then
                JMPUB.Message.Msg("شماره حساب کل ابتدابايدازشماره حساب کل انتها كوچكترباشد", MsgBoxStyle.OkOnly)
                FromTotal.Focus()
                Cursor = System.Windows.Forms.Cursors.Default
                Exit Sub
            ElseIf Val(FromAsstant.Text) > Val(ToAsstant.Text) Then
                JMPUB.Message.Msg("شماره حساب معين ابتدابايدازشماره حساب معين انتها كوچكترباشد", MsgBoxStyle.OkOnly)
                FromAsstant.Focus()
                Cursor = System.Windows.Forms.Cursors.Default
                Exit Sub
            ElseIf Val(FromDetail.Text) > Val(ToDetail.Text) Then
                JMPUB.Message.Msg("شماره حساب تفصيل ابتدابايد ازشماره حساب تفصيل انتها كوچكترباشد", MsgBoxStyle.OkOnly)
                FromDetail.Focus()
                Cursor = System.Windows.Forms.Cursors.Default
                Exit Sub
            ElseIf Val(FromCost.Text) > Val(ToCost.Text) Then
                JMPUB.Message.Msg("شماره مرکز فعالیت ابتدابايد ازشماره مرکز فعالیت انتها كوچكترباشد", MsgBoxStyle.OkOnly)
                FromCost.Focus()
                Cursor = System.Windows.Forms.Cursors.Default
                Exit Sub

            End If

            Dim OP1 As String
            Dim Update As Short

            Dim DT As DataTable

            Dim TDebt_price As Double
            Dim TCred_price As Double

            Dim Mremain_price As Double
            Dim Cremain_price As Double

            Dim ini As Integer
            OP1 = ""

            ' The first option sends -1 and the other option sends 0. The value is concatenated as
            ' text into the command.
            If _ssdoctype_0.Checked = True Then
                Update = -1
            Else
                Update = 0
            End If

            ' All four cases build the same argument list and differ only in the last argument,
            ' which is 1 to 4 to match _pdtype. For any other value OP1 stays empty.
            Select Case _pdtype
                Case 1
                    OP1 = "AF15_P1 "
                    ' The argument order is: start and end date numbers, the Update flag, then the
                    ' total, assistant, cost and detail ranges, the detail text, system and
                    ' opcode, four checkbox flags, the article text and the report kind. Str puts
                    ' a leading space before non-negative numbers.
                    OP1 = OP1 & Str(Ds1) & " , " & Str(De1) & " , " & Update & " , "
                    OP1 = OP1 & SqlNumber(FromTotal.Text) & " , " & SqlNumber(ToTotal.Text) & " , "
                    OP1 = OP1 & SqlNumber(FromAsstant.Text) & " , " & SqlNumber(ToAsstant.Text) & " , "
                    OP1 = OP1 & SqlNumber(FromCost.Text) & " , " & SqlNumber(ToCost.Text) & " , "
                    OP1 = OP1 & SqlNumber(FromDetail.Text) & " , " & SqlNumber(ToDetail.Text)
                    OP1 = OP1 & " , " & SqlText(DetailDesc.Text) & " , "
                    OP1 = OP1 & SystemID.SelectedValue & " , " & Opcode.SelectedValue
                    ' A checkbox counts as 1 when it is checked or indeterminate, and 0 only when
                    ' it is unchecked.
                    OP1 = OP1 & " , " & IIf(ChkFirstDoc.CheckState <> CheckState.Unchecked, 1, 0) ' (بستن سند)
                    OP1 = OP1 & " , " & IIf(ChkEndDoc.CheckState <> CheckState.Unchecked, 1, 0) & " , " & IIf(ChkSodZian.CheckState <> CheckState.Unchecked, 1, 0) '(سندسود و زیان)
                    OP1 = OP1 & " , " & IIf(ChkRemain.CheckState <> CheckState.Unchecked, 1, 0) & " , " & SqlText(ArticleDesc.Text) & " ,1 " '(تراکنش مانده)
                Case 2
                    OP1 = "AF15_P1 "
                    OP1 = OP1 & Str(Ds1) & " , " & Str(De1) & " , " & Update & " , "
                    OP1 = OP1 & SqlNumber(FromTotal.Text) & " , " & SqlNumber(ToTotal.Text) & " , "
                    OP1 = OP1 & SqlNumber(FromAsstant.Text) & " , " & SqlNumber(ToAsstant.Text) & " , "
                    OP1 = OP1 & SqlNumber(FromCost.Text) & " , " & SqlNumber(ToCost.Text) & " , "
                    OP1 = OP1 & SqlNumber(FromDetail.Text) & " , " & SqlNumber(ToDetail.Text)
                    OP1 = OP1 & " , " & SqlText(DetailDesc.Text) & " , "
                    OP1 = OP1 & SystemID.SelectedValue & " , " & Opcode.SelectedValue
                    OP1 = OP1 & " , " & IIf(ChkFirstDoc.CheckState <> CheckState.Unchecked, 1, 0) ' (بستن سند)
                    OP1 = OP1 & " , " & IIf(ChkEndDoc.CheckState <> CheckState.Unchecked, 1, 0) & " , " & IIf(ChkSodZian.CheckState <> CheckState.Unchecked, 1, 0) '(سندسود و زیان)
                    OP1 = OP1 & " , " & IIf(ChkRemain.CheckState <> CheckState.Unchecked, 1, 0) & " , " & SqlText(ArticleDesc.Text) & " ,2 " '(تراکنش مانده)
                Case 3
                    OP1 = "AF15_P1 "
                    OP1 = OP1 & Str(Ds1) & " , " & Str(De1) & " , " & Update & " , "
                    OP1 = OP1 & SqlNumber(FromTotal.Text) & " , " & SqlNumber(ToTotal.Text) & " , "
                    OP1 = OP1 & SqlNumber(FromAsstant.Text) & " , " & SqlNumber(ToAsstant.Text) & " , "
                    OP1 = OP1 & SqlNumber(FromCost.Text) & " , " & SqlNumber(ToCost.Text) & " , "
                    OP1 = OP1 & SqlNumber(FromDetail.Text) & " , " & SqlNumber(ToDetail.Text)
                    OP1 = OP1 & " , " & SqlText(DetailDesc.Text) & " , "
                    OP1 = OP1 & SystemID.SelectedValue & " , " & Opcode.SelectedValue
                    OP1 = OP1 & " , " & IIf(ChkFirstDoc.CheckState <> CheckState.Unchecked, 1, 0) ' (بستن سند)
                    OP1 = OP1 & " , " & IIf(ChkEndDoc.CheckState <> CheckState.Unchecked, 1, 0) & " , " & IIf(ChkSodZian.CheckState <> CheckState.Unchecked, 1, 0) '(سندسود و زیان)
                    OP1 = OP1 & " , " & IIf(ChkRemain.CheckState <> CheckState.Unchecked, 1, 0) & " , " & SqlText(ArticleDesc.Text) & " ,3 " '(تراکنش مانده)
                Case 4
                    OP1 = "AF15_P1 "
                    OP1 = OP1 & Str(Ds1) & " , " & Str(De1) & " , " & Update & " , "
                    OP1 = OP1 & SqlNumber(FromTotal.Text) & " , " & SqlNumber(ToTotal.Text) & " , "
                    OP1 = OP1 & SqlNumber(FromAsstant.Text) & " , " & SqlNumber(ToAsstant.Text) & " , "
                    OP1 = OP1 & SqlNumber(FromCost.Text) & " , " & SqlNumber(ToCost.Text) & " , "
                    OP1 = OP1 & SqlNumber(FromDetail.Text) & " , " & SqlNumber(ToDetail.Text)
                    OP1 = OP1 & " , " & SqlText(DetailDesc.Text) & " , "
                    OP1 = OP1 & SystemID.SelectedValue & " , " & Opcode.SelectedValue
                    OP1 = OP1 & " , " & IIf(ChkFirstDoc.CheckState <> CheckState.Unchecked, 1, 0) ' (بستن سند)
                    OP1 = OP1 & " , " & IIf(ChkEndDoc.CheckState <> CheckState.Unchecked, 1, 0) & " , " & IIf(ChkSodZian.CheckState <> CheckState.Unchecked, 1, 0) '(سندسود و زیان)
                    OP1 = OP1 & " , " & IIf(ChkRemain.CheckState <> CheckState.Unchecked, 1, 0) & " , " & SqlText(ArticleDesc.Text) & " ,4 " '(تراکنش مانده)
            End Select


            DT = SQLLib.SelectX(OP1, Nothing, "", True, 0, 200, False, False, 3600)

            ' The message is only a notice. The code goes on, so the totals come out as 0 and the
            ' grid is bound to the empty table.
            If DT.Rows.Count = 0 Then
                JMPUB.Message.Msg("اطلاعات موجود نيست.", MsgBoxStyle.OkOnly)
            End If
            SumDebtPrice.Text = 0
            SumCredPrice.Text = 0

            ' Remain(ini) receives the running balance of debit minus credit after each row. With
            ' debits 500 and 0 and credits 0 and 200, Remain(0) is 500 and Remain(1) is 300.
            For Each row As DataRow In DT.Rows
                TDebt_price = TDebt_price + row.Item("DebtPrice")
                TCred_price = TCred_price + row.Item("CredPrice")
                ' Remain is enlarged only at the moment ini reaches 10, 100, 1000, 4000, 6000 or
                ' 8000, keeping earlier values. Writing index ini therefore needs Remain to
                ' already hold indices 0 to 9. After the last step its upper bound is 100000.
                If ini = 10 Then
                    ReDim Preserve Remain(100)
                ElseIf ini = 100 Then
                    ReDim Preserve Remain(1000)
                ElseIf ini = 1000 Then
                    ReDim Preserve Remain(4000)
                ElseIf ini = 4000 Then
                    ReDim Preserve Remain(6000)
                ElseIf ini = 6000 Then
                    ReDim Preserve Remain(8000)
                ElseIf ini = 8000 Then
                    ReDim Preserve Remain(100000)

                End If
                Remain(ini) = TDebt_price - TCred_price
                ini = ini + 1
            Next

            SumDebtPrice.Text = FormatNumber(CStr(TDebt_price), 0)
            SumCredPrice.Text = FormatNumber(CStr(TCred_price), 0)
            ' Only one of the two remainders is set and the other stays 0. With debit 1000 and
            ' credit 1500, Cremain_price is 500 and Mremain_price is 0. Both values are already
            ' non-negative, so Abs leaves them unchanged.
            If TDebt_price > TCred_price Then Mremain_price = TDebt_price - TCred_price Else Cremain_price = TCred_price - TDebt_price
            SumDebtRemain.Text = FormatNumber(CStr(System.Math.Abs(Mremain_price)), 0)
            SumCredRemain.Text = FormatNumber(CStr(System.Math.Abs(Cremain_price)), 0)

            ' The first marker appears only when debit exceeds credit. Equal totals get the second
            ' marker.
            If (Mremain_price - Cremain_price) > 0 Then
                txtrs.Text = "بد"
            Else
                txtrs.Text = "بس"
            End If

            ' The grid reads the table through BookSource, so each run replaces what the grid
            ' shows.
            BookSource.DataSource = DT
            AllTotalPageGrid.DataSource = BookSource

        End If

    End Sub

    ''' <summary>
    ''' A blank value becomes the empty literal ''. Otherwise the trimmed text is wrapped as a
    ''' Unicode N'...' literal with each quote doubled, so ab'c becomes N'ab''c'.
    ''' </summary>
    Private Function SqlText(ByVal Value As String) As String
        If Trim(Value) = "" Then Return "''"
        Return "N'" & Replace(Trim(Value), "'", "''") & "'"
    End Function

    ''' <summary>
    ''' Text made only of digits is returned as is. Anything else goes through Val and Str: "12a"
    ''' becomes "12", "" becomes "0" and "-5" stays "-5". Trim removes the leading space that Str
    ''' adds.
    ''' </summary>
    Private Function SqlNumber(ByVal Value As String) As String
        Dim Text As String = Trim(Value)
        If Text = "" OrElse Text Like "*[!0-9]*" Then Return Trim(Str(Val(Text)))
        Return Text
    End Function

    Private Sub SDocDate_KeyPress(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles SDocDate.KeyPress
        ' The character is written back unchanged, and the key is swallowed only when its code is
        ' 0.
        Dim KeyAscii As Short = AscW(eventArgs.KeyChar)
        eventArgs.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub ssdoctype_KeyPress(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles ssdoctype.KeyPress
        Dim KeyAscii As Short = AscW(eventArgs.KeyChar)
        Dim Index As Short = ssdoctype.GetIndex(eventSender)
        ' Enter sends a Tab, so focus moves to the next control. The Enter character itself is not
        ' marked handled.
        If KeyAscii = System.Windows.Forms.Keys.Enter Then
            System.Windows.Forms.SendKeys.Send("{TAB}")
        End If
        eventArgs.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub cmdFieldRet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFieldRet.Click
        ' The button replays an Enter key-down on the end-date box, so it goes through the same
        ' checks and query. The grid then takes focus.
        EDocDate_KeyDown(EDocDate, New System.Windows.Forms.KeyEventArgs(Keys.Enter))
        AllTotalPageGrid.Focus()

    End Sub

    Private Sub Cmdsearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim TDS As String
        Dim TDe As String
        Dim Fas As String
        Dim TAS As String
        Dim Ftol As String
        Dim TTol As String
        Dim RS As New frmSearchDocument()

        TDS = SDocDate.Text
        TDe = EDocDate.Text

        ' The search form gets the dates typed on this form but fixed wide account ranges,
        ' ignoring the range boxes.
        Fas = "1"
        TAS = "9999999"
        Ftol = "0"
        TTol = "99999999"
        RS.outcall(TDS, TDe, Fas, TAS, Ftol, TTol)
    End Sub

    Private Sub FromAsstant_DropDownOpened(ByVal sender As Object, ByVal e As EventArgs) Handles FromAsstant.DropDownOpened
        ' This is set each time the list opens, so the tree form always starts at the assistant
        ' account level.
        FromAsstant.DropDownFormClassName = "Sale.frmAccTreeview"
        With CType(FromAsstant.DropDownForm, frmAccTreeview)
            ._Type = EnmAccLevel.mAsstant
        End With
    End Sub

End Class
End Namespace
