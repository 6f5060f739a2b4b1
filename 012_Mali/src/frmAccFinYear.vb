' Registers an accounting financial year in A_FinancYearInf. Leaving the year box looks that year
' up: an existing row fills the date and document-number fields and disables saving, otherwise
' default dates are proposed and saving is enabled. Saving checks the year and both dates, asks
' for confirmation, then inserts one row.
Option Explicit On
Imports JMPUB.Message
Imports JMPUB.DateConvert
Imports JMPUB.SQLLib
Imports JMPUB.Tools

Friend Class frmAccFinYear
    Inherits DevExpress.XtraEditors.XtraForm
    Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSave.Click
        Dim SQL As String, msgStr As String
        Dim mstyle As MsgBoxStyle
        If dcmFinancYear.Text = "" Then
            msgStr = "سال مالي را وارد كنيد"
            mstyle = MsgBoxStyle.OkOnly
            Msg(msgStr, mstyle)
            dcmFinancYear.Focus()
            dcmFinancYear.Text = ""
            Exit Sub
        End If
        ' A negative DtoN result is treated as an invalid date here and for the end date.
        If DtoN(startDate.Text) < 0 Then
            msgStr = ".تاريخ شروع نادرست است"
            mstyle = MsgBoxStyle.OkOnly
            Msg(msgStr, mstyle)
            startDate.Focus()
            Exit Sub
        End If
        If DtoN(endDate.Text) < 0 Then
            msgStr = ".تاريخ پايان نادرست است"
            mstyle = MsgBoxStyle.OkOnly
            Msg(msgStr, mstyle)
            endDate.Focus()
            Exit Sub
        End If

        msgStr = "آيا مطمئن هستيد؟"
        mstyle = MsgBoxStyle.YesNo
        Select Case Msg(msgStr, mstyle)
            Case MsgBoxResult.Yes
                ' The handler is set only after confirmation, so a failure in the insert reaches
                ' No_so, which re-enables the button and restores the cursor.
                On Error GoTo No_so
                Me.Cursor = Cursors.WaitCursor
                ' After a successful insert the button stays disabled; only the error path turns
                ' it back on.
                cmdSave.Enabled = False
                ' Document numbers and closeFlag start at 0, dates are stored as DtoN numbers, and
                ' FinancRow is Val of the year text, e.g. "1390" gives 1390.
                SQL = " Insert into A_FinancYearInf ( " & _
                    "FinancYear, " & _
                    "StartDocNo, " & _
                    "EndDocNo, " & _
                    "CloseDocNo, " & _
                    "StartDate, " & _
                    "EndDate, " & _
                    "FinancRow, " & _
                    "closeFlag) " & _
                    "values " & _
                    " ('" & Replace(dcmFinancYear.Text, "'", "''") & "' , 0 , 0 , 0  , " & _
                    DtoN(startDate.Text) & " , " & _
                    DtoN(endDate.Text) & " , " & _
                     Val(dcmFinancYear.Text) & ", 0" & _
                    ")"
                Call ExecuteX(SQL, False, 200, False, True, 0, Nothing)
                Me.Cursor = Cursors.Default
                msgStr = ".ثبت انجام شد"
                mstyle = MsgBoxStyle.OkOnly
                Msg(msgStr, mstyle)
                Exit Sub
No_so:
                msgStr = "خطا در ثبت"
                mstyle = MsgBoxStyle.OkOnly
                Msg(msgStr, mstyle)
                cmdSave.Enabled = True
                Me.Cursor = Cursors.Default
        End Select
    End Sub

    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        Me.Close()
    End Sub

    Private Sub dcmFinancYear_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dcmFinancYear.Leave
        ' Any error in the lookup is ignored and execution continues with the next statement.
        On Error Resume Next
        Dim dt As DataTable, tbl As String, _
            whr As String
        tbl = "A_financYearInf"
        ' Val reads the leading number of the text, and empty text gives 0.
        whr = "FinancYear = " & Val(dcmFinancYear.Text)

        dt = UseX(tbl, whr, Nothing, "", 0, 200, False, 3600)
        If dt.Rows.Count > 0 Then
            startDate.Text = NtoD(dt.Rows(0).Item("startDate"))
            endDate.Text = NtoD(dt.Rows(0).Item("endDate"))
            EDocNo.Text = dt.Rows(0).Item("EndDocNo")
            SDocNo.Text = dt.Rows(0).Item("StartDocNo")
            closeDocNo.Text = dt.Rows(0).Item("closeDocNo")
            cmdSave.Enabled = False
        Else
            startDate.Text = Trim(dcmFinancYear.Text) & "/01/01"
            ' The end date is the day before the first day of the next year: for 1390, the DtoN of
            ' 1391/01/01 minus one, converted back with NtoD.
            endDate.Text = NtoD(DtoN(Val(Trim(dcmFinancYear.Text) + 1) & "/01/01") - 1)
            EDocNo.Text = ""
            SDocNo.Text = ""
            closeDocNo.Text = ""
            cmdSave.Enabled = True
        End If
    End Sub


    Private Sub frmAccFinYear_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        ' Only the key code is passed to MoveHandle.
        MoveHandle(KeyCode)
    End Sub


    Private Sub frmAccFinYear_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        CFP(Me)
        ' The year list is bound to the whole table, with no filter.
        Me.dcmFinancYear.DataSource = UseX("A_FinancYearInf", "", Nothing, "", 0, 200, False, 3600)
    End Sub
End Class
