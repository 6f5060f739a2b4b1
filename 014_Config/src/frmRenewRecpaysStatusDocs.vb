' Reruns the server procedure R_RenewStatusChangeDocs for a date range and a chosen set of
' devices. Load fills the two date boxes from objYear and binds the device picker. cmdOk_Click
' checks the range and asks for confirmation. It then locks both buttons and shows a wait cursor
' during the long call, and restores them on both the success and the error path. Errors go onto
' the JMPUB.SQLLib error stack and are shown through DevTools.QueryErrors. ExecuteX is a separate
' command runner that picks an ODBC or SqlClient connection and maps failures to negative codes.
Imports JMPUB.Pub1
Imports JMPUB.UserPriv
Imports DevExpress.XtraEditors.Repository

Public Class frmRenewRecpaysStatusDocs

    Private Sub cmdOk_Click(sender As Object, e As EventArgs) Handles cmdOk.Click

        Dim ErrLevel As Integer
        Dim RetCode As Integer
        Dim ErrBuf As String = ""
        Dim Cmd As String

        ' DtoN gives a negative value for text it cannot convert, so each box is checked before
        ' the two numeric values are compared.
        If JMPUB.DateConvert.DtoN(BaseDate1.Text) < 0 Then
            MsgBox("تاریخ شروع صحیح نمی باشد")
            BaseDate1.Focus()
            Exit Sub
        End If
        If JMPUB.DateConvert.DtoN(BaseDate2.Text) < 0 Then
            MsgBox("تاریخ انتها صحیح نمی باشد")
            BaseDate2.Focus()
            Exit Sub
        End If
        ' Equal dates pass, so a one-day range is allowed.
        If JMPUB.DateConvert.DtoN(BaseDate1.Text) > JMPUB.DateConvert.DtoN(BaseDate2.Text) Then
            MsgBox("تاریخ شروع بزرگتر می باشد")
            BaseDate1.Focus()
            Exit Sub
        End If
        ' Nothing runs unless the user answers Yes; No leaves the form as it was, with both
        ' buttons still enabled.
        If MsgBox("در صورت ثبت کلیه اسناد تغییر وضعیتی دریافت و پرداخت حذف و دوباره صادر می گردددر صورت بروز خطا با زدن دکمه جزییات شرح خطا را به مدیر سیستم اطلاع دهید به دلیل زمان بر بودن عملیات لطفا در هنگام نداشتن عملیات سرور این عملیات انجام شود و تا انتهای عملیات صبور باشید آیا مایل به ادامه هستید؟", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            Me.Cursor = Cursors.WaitCursor
            ' Disabling both buttons stops a second start or a close while the procedure runs;
            ' each exit path below enables them again.
            cmdOk.Enabled = False
            cmdCancel.Enabled = False
            ' Dates are passed as their numeric DtoN values and the device selection as one quoted
            ' string with single quotes doubled, so an EditValue of O'X is sent as 'O''X'; a
            ' Nothing EditValue becomes '' through Convert.ToString.
            Cmd = "R_RenewStatusChangeDocs " & JMPUB.DateConvert.DtoN(BaseDate1.Text).ToString & "," & JMPUB.DateConvert.DtoN(BaseDate2.Text).ToString & " , " & "'" + Convert.ToString(CmbDeviceMulti.EditValue).Replace("'", "''") + "'"
            RetCode = JMPUB.SQLLib.ExecuteXWithMsg(Cmd, True, 0, False, True, ErrLevel + 1, Nothing, ErrBuf)
            ' A return of -1 is accepted; only values below -1, or any text left in ErrBuf, count
            ' as failure.
            If RetCode < -1 Or ErrBuf.Trim() <> "" Then
                ' The fixed context line is pushed before the detail in ErrBuf, both at ErrLevel.
                Cmd = "CmdSave: خطا در ثبت سند ! " : JMPUB.SQLLib.PushErr(Cmd, ErrLevel)
                JMPUB.SQLLib.PushErr(ErrBuf, ErrLevel)
                GoTo L5
            End If
        Else
            Exit Sub
        End If

        Me.Cursor = Cursors.Default
        cmdOk.Enabled = True
        cmdCancel.Enabled = True
        MsgBox("اتمام عملیات")
        Exit Sub

' The error path restores the cursor, shows the pushed errors with QueryErrors, and re-enables the
' buttons, but skips the completion message.
L5:

        Me.Cursor = Cursors.Default
        DevTools.QueryErrors(False)
        cmdOk.Enabled = True
        cmdCancel.Enabled = True
        Me.Cursor = Cursors.Default

    End Sub

    Private Sub frmRenewRecpaysStatusDocs_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Dim tblYearList As DataTable
        ' The default range is the whole of objYear, turned from numbers into display text with
        ' NtoD.
        BaseDate1.Text = JMPUB.DateConvert.NtoD(objYear.StartDate)
        BaseDate2.Text = JMPUB.DateConvert.NtoD(objYear.EndDate)


        ' The inner join keeps only devices that have at least one row in R_StatusType, and
        ' DISTINCT lists each device once. The label suffix depends on whether RPCode is 1.
        Dim Query As String = "( " & _
                   "SELECT DISTINCT rd.DevId,(rd.DevName + ' - ' + CASE WHEN rd.RPCode = 1 THEN ' دریافتی ' ELSE ' پرداختی ' END) as DevName " & _
                   " FROM R_Device rd INNER  JOIN R_StatusType rst ON rd.DevId = rst.DevId " & _
                   " ) ORDER BY devid"

        tblYearList = JMPUB.SQLLib.SelectX(Query, Nothing, "", True, 0, 200, False, False, 3600)
        ' With no rows the picker gets no data source.
        If tblYearList.Rows.Count > 0 Then
            CmbDeviceMulti.Properties.DisplayMember = "DevName"
            CmbDeviceMulti.Properties.ValueMember = "DevId"
            CmbDeviceMulti.Properties.DataSource = tblYearList
        End If
    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Returns the affected row count on success. On failure it returns -2, the negated
    ''' SqlException.Number (547 becomes -547), or OdbcException.ErrorCode (a negative HRESULT). UseSecondCnn selects
    ''' the ODBC connection MyCn2; otherwise the SqlClient connection MyCn is used.
    ''' </summary>
    Private Function ExecuteX(ByRef cmd As String, Optional ByRef MsgFlag As Boolean = False, Optional ByRef pTimeOut As Integer = 200, Optional ByRef UseSecondCnn As Boolean = False, Optional ByRef cmdMsgFlag As Boolean = True, Optional ByRef ErrLevel As Short = 0, Optional ByRef OwnTrans As System.Data.IDbTransaction = Nothing) As Integer

        ' Clearing the shared SqlError state first means a successful call leaves no stale failure
        ' behind; On Error sends any exception below to ErrL.
        JMPUB.SQLLib.SqlError = 0
        JMPUB.SQLLib.SqlErrorDesc = ""
        Err.Clear()
        On Error GoTo ErrL

        Dim Result As Integer

        Dim TmpDataAdapter1 As System.Data.Odbc.OdbcDataAdapter
        Dim TmpCommand1 As System.Data.Odbc.OdbcCommand
        Dim TmpCn1 As System.Data.Odbc.OdbcConnection

        Dim TmpDataAdapter2 As SqlClient.SqlDataAdapter
        Dim TmpCommand2 As SqlClient.SqlCommand
        Dim TmpCn2 As SqlClient.SqlConnection

        ' CreateTemporaries runs only when this call had to open the connection, so on first use
        ' or after a reconnect, not on every call.
        If UseSecondCnn Then
            If Not JMPUB.Pub1.MyCn2.State = ConnectionState.Open Then
                JMPUB.Pub1.MyCn2.Open()
                JMPUB.CreateDoc.CreateTemporaries()
            End If

            TmpCn1 = JMPUB.Pub1.MyCn2
            TmpDataAdapter1 = New System.Data.Odbc.OdbcDataAdapter()
            ' With OwnTrans given, the command joins that transaction; committing or rolling it
            ' back stays with the caller.
            If OwnTrans Is Nothing Then
                TmpCommand1 = New System.Data.Odbc.OdbcCommand(cmd, TmpCn1)
            Else
                TmpCommand1 = New System.Data.Odbc.OdbcCommand(cmd, TmpCn1, OwnTrans)
            End If

            ' pTimeOut is in seconds, and 0 means no limit for both providers.
            TmpCommand1.CommandTimeout = pTimeOut

            Result = TmpCommand1.ExecuteNonQuery()

            TmpDataAdapter1.Dispose()
            TmpCommand1.Dispose()

        Else

            If Not JMPUB.Pub1.MyCn.State = ConnectionState.Open Then
                JMPUB.Pub1.MyCn.Open()
                JMPUB.CreateDoc.CreateTemporaries()
            End If

            TmpCn2 = JMPUB.Pub1.MyCn
            TmpDataAdapter2 = New System.Data.SqlClient.SqlDataAdapter()
            If OwnTrans Is Nothing Then
                TmpCommand2 = New SqlClient.SqlCommand(cmd, TmpCn2)
            Else
                TmpCommand2 = New SqlClient.SqlCommand(cmd, TmpCn2, OwnTrans)
            End If

            TmpCommand2.CommandTimeout = pTimeOut

            Result = TmpCommand2.ExecuteNonQuery()

            TmpCommand2.Dispose()
            TmpDataAdapter2.Dispose()

        End If

        JMPUB.SQLLib.SqlError = 0
        Return Result

ErrL:

        ' Result starts at -2 here and stays so for errors that are not provider exceptions.
        JMPUB.SQLLib.SqlError = -1
        JMPUB.SQLLib.SqlErrorDesc = Err.Description

        Result = -2
        If UseSecondCnn Then
            ' The adapter and command are disposed only when both were created.
            If Not (TmpDataAdapter1 Is Nothing Or TmpCommand1 Is Nothing) Then
                TmpDataAdapter1.Dispose()
                TmpCommand1.Dispose()

            End If
            If (TypeOf Err.GetException() Is Odbc.OdbcException) Then
                Result = DirectCast(Err.GetException(), Odbc.OdbcException).ErrorCode
            End If
        Else
            If Not (TmpDataAdapter2 Is Nothing Or TmpCommand2 Is Nothing) Then
                TmpDataAdapter2.Dispose()
                TmpCommand2.Dispose()
            End If

            If (TypeOf Err.GetException() Is SqlClient.SqlException) Then
                Result = -1 * DirectCast(Err.GetException(), SqlClient.SqlException).Number
            End If

        End If

        Dim ErrStr As String

        If MsgFlag Then
            ' With cmdMsgFlag False the box shows only the description, without the command text
            ' or Err.Number.
            ErrStr = Err.Description & IIf(cmdMsgFlag = False, "", vbCr & vbCr & " Command : " & cmd & vbCr & " Errore Code : " & CStr(Err.Number))
            MsgBox(ErrStr, MsgBoxStyle.OkOnly, "Errore in ExecuteX ")
        End If

        ' The error is recorded one level deeper than ErrLevel. The ADO check is tried first, then
        ' the VB check. If neither recognises it, an "Unknown Error!" line and a blank line are
        ' pushed.
        If Not JMPUB.SQLLib.CheckAdoErr(Err, ErrLevel + 1, False) Then
            If Not JMPUB.SQLLib.CheckVBErr(ErrLevel + 1) Then
                JMPUB.SQLLib.PushErr("Unknown Error! ", ErrLevel + 1) : JMPUB.SQLLib.PushErr("", ErrLevel + 1)
            End If
        End If
        ExecuteX = Result

    End Function

End Class
