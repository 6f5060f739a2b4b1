' Moves the receipt/payment form between saved vouchers and resets it for a new entry or a lookup.
' The four navigation handlers each build a query for the lowest, highest, next or previous
' ReceiveNo within the chosen financial year and device type. They read from RecPay, or from the
' query text in Tag when a filter is active, and add the user-access condition unless the
' developer flag is set. Each handler then calls cmdRet_Click, which may ask whether to discard
' edits in MODI state. Only after that does it fill FinancYear and ReceiveNo and fire
' ReceiveNo_KeyDown to load the voucher.
Imports JMPUB
Imports System.Data.SqlClient
Imports System
Imports HogrBar
Namespace RP
Partial Friend Class frmRecPay_new
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' cmdNew_Click fills the cheque date with the current date only when this is 1.
    ''' </summary>
    Public PriceType As Byte  '2/15/2012
    ''' <summary>
    ''' cmdRowSave_Click and cmdSave_Click load their duplicate-cheque lookups into this table and
    ''' dispose it after each check.
    ''' </summary>
    Dim RecPay As DataTable '2/26/2012

    ''' <summary>
    ''' Jumps to the lowest ReceiveNo for the year and device type.
    ''' </summary>
    Private Sub cmdFirst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFirst.Click

        ' With no device type selected there is no DevID to filter on, so nothing happens.
        If DeviceType.SelectedIndex = -1 Then Exit Sub

        Dim RecYear As String
        Dim iOrName As String
        ' A blank year falls back to objYear.Financyear, which is also the year written to the
        ' form later.
        RecYear = IIf(Trim(FinancYear.Text) = "", objYear.Financyear, FinancYear.Text)

        ' When a filter is active, Tag holds query text that is wrapped as the derived table
        ' TempRecPay. Navigation then stays inside the filtered set.
        If activefilter And Not (Tag Is Nothing) Then '2/26/2012
            iOrName = "select isnull(min(ReceiveNo),0) as ReceiveNo from (" & Tag.ToString & ") TempRecPay where FinancYear = '" & Replace(RecYear, "'", "''") & "' and DevID = " & DeviceType.SelectedValue '2/26/2012
        Else
            iOrName = "select isnull(min(ReceiveNo),0) as ReceiveNo from RecPay where FinancYear = '" & Replace(RecYear, "'", "''") & "' and DevID = " & DeviceType.SelectedValue
        End If

        ' For non-developers, the GetUserAccess condition is appended, which limits the result to
        ' rows the user may see.
        If objConnect.DeveloperFlag = False Then
            iOrName = iOrName & " and " & GetUserAccess()
        End If

        Dim dcAllItem As DataTable = SQLLib.SelectX(iOrName, Nothing, " ReceiveNo ", True, 0, 200, False, False, 3600)
        ' isnull(min(...),0) returns one row even when nothing matches, so 0 is what signals that
        ' there is no voucher.
        If dcAllItem.Rows(0)("ReceiveNo") = 0 Then Exit Sub

        ' cmdRet_Click clears the form into Ret state. If the user refuses to discard edits,
        ' Cstate stays MODI and navigation stops here.
        cmdRet_Click()
        If Cstate = ((Pub1.RecState.MODI)) Then Exit Sub

        FinancYear.Text = RecYear '2/7/2012

        ReceiveNo.Text = dcAllItem.Rows(0).Item("ReceiveNo")

        ' Sends a synthetic Enter with Shift to ReceiveNo, so ReceiveNo_KeyDown does the actual
        ' loading.
        ReceiveNo_KeyDown(ReceiveNo, New KeyEventArgs(Keys.Enter Or Keys.Shift))

    End Sub
    Private Sub cmdHelp1_Click()
        Dsc_Srch.DscSrch(Pub1.enmSearchCode.AccID, DetailCode1, DetailDesc1, Pub1.CallTypeEnum.csSearch, "", Nothing, 0, 0, DevTools.DataLoadType.Common)
        DetailCode1.Focus()
    End Sub
    ''' <summary>
    ''' Same flow as cmdFirst_Click, but uses max to reach the highest ReceiveNo.
    ''' </summary>
    Private Sub cmdLast_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLast.Click

        If DeviceType.SelectedIndex = -1 Then Exit Sub

        Dim RecYear As String
        Dim iOrName As String
        RecYear = IIf(Trim(FinancYear.Text) = "", objYear.Financyear, FinancYear.Text)

        If activefilter And Not (Tag Is Nothing) Then '3/6/2012
            iOrName = "select isnull(max(ReceiveNo),0) as ReceiveNo from (" & Tag.ToString & ") TempRecPay where FinancYear = '" & Replace(RecYear, "'", "''") & "' and DevID = " & DeviceType.SelectedValue '2/26/2012
        Else
            iOrName = "select isnull(max(ReceiveNo),0) as ReceiveNo from RecPay where FinancYear = '" & Replace(RecYear, "'", "''") & "' and DevID = " & DeviceType.SelectedValue
        End If
        If objConnect.DeveloperFlag = False Then
            iOrName = iOrName & " and " & GetUserAccess()
        End If

        Dim dcAllItem As DataTable = SQLLib.SelectX(iOrName, Nothing, " ReceiveNo ", True, 0, 200, False, False, 3600)
        If dcAllItem.Rows(0)("ReceiveNo") = 0 Then Exit Sub

        cmdRet_Click()
        If Cstate = ((Pub1.RecState.MODI)) Then Exit Sub

        FinancYear.Text = RecYear '2/7/2012

        ReceiveNo.Text = dcAllItem.Rows(0).Item("ReceiveNo")

        ReceiveNo_KeyDown(ReceiveNo, New KeyEventArgs(Keys.Enter Or Keys.Shift))


    End Sub
    Private Sub cmdNew_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdNew.Click

        Dim qus As String
        Dim style As MsgBoxStyle
        Dim response As MsgBoxResult
        ' Editing in progress: message 7 asks for confirmation, and No keeps the unsaved changes.
        If Cstate = ((Pub1.RecState.MODI)) Then

            qus = 7
            style = MsgBoxStyle.YesNo
            response = Message.Msg(qus, style)
            If response = MsgBoxResult.No Then
                Exit Sub
            End If
        End If


        clrForm()
        ReceiveDate.Text = Pub1.curDate '3/1/2012
        If PriceType = 1 Then StrCheqDate.Text = Pub1.curDate '2/15/2012
        ' ADD state is set after clrForm and the date fill, and the totals are zeroed afterwards.
        SetState(Pub1.RecState.ADD)

        txtTotal.Text = "0" '3/4/2012
        txtdiffTotalcreditdays.Text = "0" '9/2/2012

        ReceiveDate.Focus() '3/1/2012



    End Sub
    ''' <summary>
    ''' Shared reset used by every navigation handler. Callers check Cstate afterwards to learn
    ''' whether the user declined.
    ''' </summary>
    Private Sub cmdRet_Click()


        Dim qus As String
        Dim style As MsgBoxStyle
        Dim response As MsgBoxResult
        If Cstate = ((Pub1.RecState.MODI)) Then

            qus = 7
            style = MsgBoxStyle.YesNo
            response = Message.Msg(qus, style)
            If response = MsgBoxResult.No Then
                Exit Sub
            End If
        End If


        clrForm()
        SetState(Pub1.RecState.Ret)
        ReceiveNo.Focus()


    End Sub
    ''' <summary>
    ''' Finds the first ReceiveNo above the current one in the same year and device type.
    ''' </summary>
    Private Sub cmdNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNext.Click

        If DeviceType.SelectedIndex = -1 Then Exit Sub


        Dim RecYear As String
        Dim currentno, iOrName As String
        RecYear = IIf(Trim(FinancYear.Text) = "", objYear.Financyear, FinancYear.Text)
        ' A blank number becomes -1, so the condition ReceiveNo > -1 accepts every voucher and the
        ' lowest one comes back.
        currentno = IIf(Trim(ReceiveNo.Text) = "", "-1", ReceiveNo.Text)

        If activefilter And Not (Tag Is Nothing) Then '3/6/2012
            iOrName = "select top 1 * from (" & Tag.ToString & ") TempRecPay  where FinancYear = '" & Replace(RecYear, "'", "''") & "' and DevID = " & DeviceType.SelectedValue & " and " & " ReceiveNo > " & Val(currentno) '2/26/2012
        Else
            iOrName = "select top 1 * from RecPay where FinancYear = '" & Replace(RecYear, "'", "''") & "' and DevID = " & DeviceType.SelectedValue & " and " & " ReceiveNo > " & Val(currentno)
        End If

        If objConnect.DeveloperFlag = False Then
            iOrName = iOrName & " and " & GetUserAccess()
        End If
        Dim dcAllItem As DataTable = SQLLib.SelectX(iOrName, Nothing, " ReceiveNo ", True, 0, 200, False, False, 3600)
        If dcAllItem.Rows.Count = 0 Then Exit Sub
        cmdRet_Click()
        If Cstate = ((Pub1.RecState.MODI)) Then Exit Sub
        ' The year is taken from the returned row, not from RecYear.
        FinancYear.Text = dcAllItem.Rows(0)("Financyear")
        ReceiveNo.Text = dcAllItem.Rows(0)("ReceiveNo")
        ReceiveNo_KeyDown(ReceiveNo, New KeyEventArgs(Keys.Enter Or Keys.Shift))

    End Sub

    ''' <summary>
    ''' Finds the nearest ReceiveNo below the current one.
    ''' </summary>
    Private Sub cmdPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrevious.Click

        If DeviceType.SelectedIndex = -1 Then Exit Sub


        Dim RecYear As String
        Dim currentno, iOrName As String
        RecYear = IIf(Trim(FinancYear.Text) = "", objYear.Financyear, FinancYear.Text)
        ' A blank number becomes 999999, so every voucher numbered below that qualifies. For
        ' example, with 500 and 700 saved, 700 is returned.
        currentno = IIf(Trim(ReceiveNo.Text) = "", "999999", ReceiveNo.Text)

        If activefilter And Not (Tag Is Nothing) Then '3/6/2012
            iOrName = "select top 1 * from (" & Tag.ToString & ") TempRecPay  where FinancYear = '" & Replace(RecYear, "'", "''") & "' and DevID = " & DeviceType.SelectedValue & " and " & " ReceiveNo < " & Val(currentno) '2/26/2012
        Else
            iOrName = "select top 1 * from RecPay where FinancYear = '" & Replace(RecYear, "'", "''") & "' and DevID = " & DeviceType.SelectedValue & " and " & " ReceiveNo < " & Val(currentno)
        End If


        If objConnect.DeveloperFlag = False Then
            iOrName = iOrName & " and " & GetUserAccess()
        End If
        ' Unlike cmdNext_Click, this passes ReceiveNo DESC, so top 1 is meant to be the closest
        ' lower number.
        Dim dcAllItem1 As DataTable = SQLLib.SelectX(iOrName, Nothing, " ReceiveNo DESC ", True, 0, 200, False, False, 3600)

        If dcAllItem1.Rows.Count = 0 Then Exit Sub
        cmdRet_Click()
        If Cstate = ((Pub1.RecState.MODI)) Then Exit Sub
        FinancYear.Text = dcAllItem1.Rows(0)("Financyear")
        ReceiveNo.Text = dcAllItem1.Rows(0)("ReceiveNo")
        ReceiveNo_KeyDown(ReceiveNo, New KeyEventArgs(Keys.Enter Or Keys.Shift))
    End Sub

End Class

End Namespace
