' Checks a batch-transfer request and passes it to SendBatch, and opens the receipt or delivery
' document behind a row of the goods grid. The apply button stops at the first missing input: the
' column-8 filter or the old batch number, the batch years, the new batch number, the goods
' selection, or the batch list. A right-click on the goods grid shows a context menu. The menu
' item reads the current row and opens a frmGoodInOut viewer on the matching GoodRecDlvH header.
Imports JMPUB

Partial Class frmBatchUpdate
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub txtBatchNoNew_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtBatchNoNew.Validating

    End Sub

    Private Sub CmdApplyFilter_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdApplyFilter.Click

        ' Or evaluates both sides, so a missing column-8 filter and a blank old batch number each
        ' stop the apply here.
        If flxGoodList.ColumnCollection(8).ActiveFilter Is Nothing Or txtBatchNoOld.Text.Trim = "" Then
            MsgBox("سری خرید مبدا مشخص نشده است")
            txtBatchNoOld.Focus()
            Exit Sub
        End If

        If txtBatchYearOld.Text.Trim = "" Then
            MsgBox("سال سری خرید مبدا مشخص نشده است")
            txtBatchYearOld.Focus()
            Exit Sub
        End If

        If txtBatchNoNew.Text.Trim = "" Then
            MsgBox("سری خرید مقصد مشخص نشده است")
            txtBatchNoNew.Focus()
            Exit Sub
        End If

        If txtBatchYearNew.Text.Trim = "" Then
            MsgBox("سال سری خرید مقصد مشخص نشده است")
            txtBatchYearNew.Focus()
            Exit Sub
        End If

        ' A RowSel of 0 is treated as meaning no goods are selected.
        If flxGoodList.RowSel = 0 Then
            MsgBox("لیست کالا خالی یا انتخاب نشده")
            txtBatchNoNew.Focus()
            Exit Sub
        End If

        If flxBatchList.Rows = 0 Then
            MsgBox("لیست سری خالی است")
            txtBatchNoNew.Focus()
            Exit Sub
        End If
        ' SendBatch runs only if the batch list has more than one row and the current row's first
        ' cell differs from this literal. Otherwise the click ends without a message.
        If flxBatchList.Rows > 1 And flxBatchList.TextMatrix(flxBatchList.Row, 0) <> "جمع" Then SendBatch()

    End Sub

    Private Sub txtGoodDesc_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRDNo.TextChanged, txtGoodDesc.TextChanged

        ' Text in either box enables the action at index 2. When both are blank, only _cmdAction_2
        ' is disabled.
        If txtGoodDesc.Text.Trim <> "" Or txtRDNo.Text.Trim <> "" Then
            cmdAction.Item(2).Enabled = True
            _cmdAction_2.Enabled = True
        Else
            _cmdAction_2.Enabled = False
        End If

    End Sub
    Private Sub flxGoodList_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles flxGoodList.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            pop_gcat.Show(flxGoodList, e.Location.X, e.Location.Y)
        End If

    End Sub

    Private Sub MnuGoodRecdlv_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MnuGoodRecdlv.Click

        Dim RecDesc As String = flxGoodList.TextMatrix(flxGoodList.Row, 0)
        ' A first cell that differs from the literal gives an RDType 2 lookup. A matching cell
        ' takes the other branch, which builds the same query with RDType 1.
        If RecDesc <> "رسيد" Then
            Dim TmpW As String
            ' FinancYear is quoted and keeps the first four characters of column 5, so '1234xy'
            ' becomes '1234'. RDNo and InvCode are inserted unquoted and must hold numeric text
            ' for the SQL to parse.
            TmpW = "GH.RDType = 2 And  FinancYear ='" & Strings.Left(flxGoodList(flxGoodList.Row, 5), 4) & "'" & " And RDNo =" & flxGoodList(flxGoodList.Row, 6) & " And InvCode =" & flxGoodList(flxGoodList.Row, 3)

            Dim InOutfrm As New frmGoodInOut

            '   Task 13688 : Substitution query to get data from the DB !

            Dim sqlGoodRecDlvH As String = "SELECT " & " GH.RDType, GH.FinancYear, GH.InvCode, GH.RDNo, GT.BackFlag" & " FROM " & " GoodRecDlvH AS GH INNER JOIN " & " GoodRDType AS GT ON GH.RDType = GT.RDType AND GH.TypeNo = GT.RecDlvType" & " Where " & TmpW

            Dim dt As DataTable = SQLLib.SelectX(sqlGoodRecDlvH, Nothing, "", True, 0, 200, False, False, 3600)
            ' The header rows found, which may be none, go to the new viewer together with this
            ' form.
            InOutfrm.viewerCall(dt, Me)

            dt.Dispose()

            Exit Sub

        Else
            Dim TmpW As String
            TmpW = "GH.RDType = 1 And  FinancYear ='" & Strings.Left(flxGoodList(flxGoodList.Row, 5), 4) & "'" & " And RDNo =" & flxGoodList(flxGoodList.Row, 6) & " And InvCode =" & flxGoodList(flxGoodList.Row, 3)

            Dim InOutfrm As New frmGoodInOut

            '   Task 13688 : Substitution query to get data from the DB !

            Dim sqlGoodRecDlvH As String = "SELECT " & " GH.RDType, GH.FinancYear, GH.InvCode, GH.RDNo, GT.BackFlag" & " FROM " & " GoodRecDlvH AS GH INNER JOIN " & " GoodRDType AS GT ON GH.RDType = GT.RDType AND GH.TypeNo = GT.RecDlvType" & " Where " & TmpW

            Dim dt As DataTable = SQLLib.SelectX(sqlGoodRecDlvH, Nothing, "", True, 0, 200, False, False, 3600)
            InOutfrm.viewerCall(dt, Me)

            dt.Dispose()

            Exit Sub

        End If
    End Sub
End Class
