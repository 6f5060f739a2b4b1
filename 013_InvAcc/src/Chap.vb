' Two dialogs are defined here. frmChangeCurDate edits the shared current date in Pub1.curDate. It
' loads that date on open and checks the text when focus leaves the box. It then writes the date
' back on OK and refreshes the status ribbon. frmCHAP is filled and shown modally by outcall from
' a view through Tools.ReportFGOLE. Picking a row stores its hidden report id in mduRS.ReportId_
' or Dsc_Srch.glbintChapFile, and Cancel stores -1, so callers read those fields after outcall
' returns.
Imports JMPUB
Friend Class frmChangeCurDate
    Inherits DevExpress.XtraEditors.XtraForm
    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
        ' The text is saved without a check of its own here, so this relies on StrDate_Leave
        ' having already put back the current date for invalid input.
        Pub1.curDate = StrDate.Text
        DevTools.RearangeStatusRibbon("")
        Me.Close()
        Me.Dispose()
    End Sub
    Private Sub frmChangeCurDate_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        Tools.MoveHandle(KeyCode)
    End Sub
    Private Sub frmChangeCurDate_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        StrDate.Text = Pub1.curDate

    End Sub
    Private Sub StrDate_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles StrDate.Enter

        StrDate.SelectAll()
    End Sub
    Private Sub StrDate_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles StrDate.Leave
        ' A DtoN result of zero or less counts as an unparsable date. A parsable date is then
        ' compared as a number with the fiscal-year bounds, and both bounds are allowed.
        If DateConvert.DtoN(StrDate.Text) <= 0 Then
            Call Message.Msg("تاريخ صحيح نيست ", MsgBoxStyle.OkOnly)
            StrDate.Text = Pub1.curDate
        ElseIf (DateConvert.DtoN(StrDate.Text) < Pub1.objYear.StartDate) Or (DateConvert.DtoN(StrDate.Text) > Pub1.objYear.EndDate) Then
            Call Message.Msg("تاريخ در محدوده شروع و انتهاي تعريف شده سال مالي " & CStr(Pub1.objYear.Financyear) & " نيست", MsgBoxStyle.OkOnly)
            StrDate.Text = Pub1.curDate
        Else

        End If
    End Sub
End Class
Friend Class frmCHAP
    Inherits DevExpress.XtraEditors.XtraForm
    ''' <summary>
    ''' Column 0 holds row numbers, column 1 the selection flag, column 2 the description and column
    ''' 3 the report id, which is hidden on load.
    ''' </summary>
    Private Const clRow As Short = 0
    Private Const clSelected As Short = 1
    Private Const clChapDsec As Short = 2
    Private Const clReportId As Short = 3
    Dim strTypeNo As String

    Private Sub frmCHAP_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        flxReports.set_ColHidden(clReportId, True)

        Call Tools.CFP(Me)

    End Sub
    Public Sub outcall(ByRef viewname As String, ByRef TypeNo_ As Short)

        strTypeNo = CStr(TypeNo_)

        ' The view name is wrapped as a derived table with alias T. On failure the Err description
        ' is shown and the dialog never opens.
        If Tools.ReportFGOLE("(" & viewname & ") T", Me.flxReports, "", False, True, False, -1, 1, Nothing, "") Then

            Me.ShowDialog()
        Else
            MsgBox(Err.Description)

        End If

    End Sub
    Private Sub flxReports_AfterEdit(ByVal sender As Object, ByVal eventArgs As C1.Win.C1FlexGrid.RowColEventArgs) Handles flxReports.AfterEdit
        Dim Col_Loop As Integer
        With flxReports
            ' A checked cell reads "-1". Selection is kept to one row by clearing column 1 in
            ' every other data row, from row 1 past the header.
            If Trim(.get_TextMatrix(eventArgs.Row, clSelected)) = "-1" Then
                For Col_Loop = 1 To .Rows - 1
                    If Col_Loop <> eventArgs.Row Then .set_TextMatrix(Col_Loop, clSelected, "0")
                Next
            End If
            ' An empty id falls back to "0".
            mduRS.ReportId_ = IIf(Trim(.get_TextMatrix(eventArgs.Row, clReportId)) <> "", Trim(.get_TextMatrix(eventArgs.Row, clReportId)), "0")

        End With


    End Sub

    Private Sub btnOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnOK.Click

        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnCancel.Click

        ' The value -1 tells the caller that the dialog was cancelled, which differs from a real
        ' id or 0.
        mduRS.ReportId_ = -1

        Me.Close()

    End Sub

    Private Sub flxReports_AfterRowColChange(ByVal sender As Object, ByVal eventArgs As C1.Win.C1FlexGrid.RangeEventArgs) Handles flxReports.AfterRowColChange
        ' Column 1 is set to 0 for rows 1 through Rows-1, and then only the newly current row is
        ' marked. Just moving the cursor therefore selects a row.
        flxReports.set_Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpText, 1, 1, flxReports.Rows - 1, 1, 0)
        flxReports.set_TextMatrix(eventArgs.NewRange.r1, clSelected, CStr(1))


        ' Unlike AfterEdit, this writes the id to Dsc_Srch.glbintChapFile rather than to
        ' mduRS.ReportId_.
        Dsc_Srch.glbintChapFile = RTrim(flxReports.get_TextMatrix(eventArgs.NewRange.r1, clReportId))

    End Sub
End Class
