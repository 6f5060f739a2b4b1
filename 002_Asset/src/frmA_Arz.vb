' Edits the A_Arz table (code, name, price) in a grid. Load fills a binding source from SelectX
' and binds the grid to it. The buttons build SQL from the current row and run it through
' ExecuteX. Delete and Update take ACode from the binding source's Current item, so the grid row
' and the binding position have to stay in step.
Imports JMPUB.SQLLib
Imports JMPUB.Tools

Friend Class frmA_Arz
	Inherits DevExpress.XtraEditors.XtraForm
    Private UserAcR As JMPUB.Pub1.typAccess


    Private Sub frmA_Arz_Load(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles MyBase.Load
        ' The binding source sits between the rows and the grid, so the position and current-item
        ' events below fire on it rather than on the grid.
        datPrimaryRSSource.DataSource = SelectX("select ACode,AName,APrice from A_Arz Order by ACode ")
        grdDataGrid.DataSource = datPrimaryRSSource
    End Sub

    Private Sub frmA_Arz_FormClosed(ByVal eventSender As Object, ByVal eventArgs As FormClosedEventArgs) Handles MyBase.FormClosed
        ' Puts the cursor back to the default when the form closes.
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub

    Private Sub datPrimaryRSSource_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.BindingManagerDataErrorEventArgs) Handles datPrimaryRSSource.DataError
        MsgBox("Data error event hit err:" & e.Exception.Message)
    End Sub

    Private Sub datPrimaryRSSource_PositionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles datPrimaryRSSource.PositionChanged
        ' Position counts from zero, so the first row shows "Record: 0".
        Me.datPrimaryRS.Text = "Record: " & datPrimaryRSSource.Position
    End Sub

    Private Sub datPrimaryRSSource_CurrentChanged(ByVal sender As Object, ByVal e As EventArgs) Handles datPrimaryRSSource.CurrentChanged

    End Sub


    Private Sub cmdAdd_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles cmdAdd.Click
        On Error GoTo Err_Renamed
        ' The grid gets focus before the Down key is sent, because SendKeys goes to the focused
        ' control; otherwise the key would land elsewhere.
        datPrimaryRSSource.MoveLast()
        grdDataGrid.Focus()
        System.Windows.Forms.SendKeys.Send("{down}")
        Exit Sub
Err_Renamed:
        MsgBox(Err.Description)
    End Sub

    Private Sub cmdDelete_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles cmdDelete.Click
        On Error GoTo Err_Renamed

        Dim iCR As Integer
        ' ACode is put in without quotes, so the SQL compares it as a number.
        Dim strSql As String = "DELETE FROM A_Arz WHERE ACode =" & datPrimaryRSSource.Current("ACode")
        iCR = ExecuteX(strSql)
        ' Bindings are reset whatever ExecuteX returns.
        datPrimaryRSSource.ResetBindings(False)
        If iCR < 0 Then
        Else

        End If

        Exit Sub

Err_Renamed:
        MsgBox(Err.Description)

    End Sub

    Private Sub cmdRefresh_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles cmdRefresh.Click
        On Error GoTo Err_Renamed
        datPrimaryRSSource.ResetBindings(False)
        Exit Sub
Err_Renamed:
        MsgBox(Err.Description)

    End Sub

    Private Sub cmdUpdate_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles cmdUpdate.Click
        On Error GoTo Err_Renamed

        Dim iCR As Integer
        Dim strSql As String
        ' CDbl reads the grid text with the current culture; text it cannot convert jumps to the
        ' error handler, and no SQL runs.
        Dim dPrice As Double = CDbl(grdDataGrid.TextMatrix(grdDataGrid.Row, 2))
        ' Quotes in the name are doubled for the SQL literal. The "R" invariant format writes the
        ' price with a dot, e.g. 1234.5 as "1234.5", even where the culture uses a comma.
        strSql = "UPDATE A_Arz SET AName = '" & Replace(grdDataGrid.TextMatrix(grdDataGrid.Row, 1), "'", "''") & "',APrice= " & dPrice.ToString("R", System.Globalization.CultureInfo.InvariantCulture) & " WHERE ACode =" & datPrimaryRSSource.Current("ACode")
        iCR = ExecuteX(strSql)
        ' A negative ExecuteX result counts as failure, and the bindings are reset only on
        ' success.
        If iCR < 0 Then
        Else
            datPrimaryRSSource.ResetBindings(False)
        End If

        Exit Sub
Err_Renamed:
        MsgBox(Err.Description)

    End Sub

    Private Sub cmdClose_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub


    Private Sub grdDataGrid_BeforeDeleteRow(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles grdDataGrid.BeforeDeleteRow
    End Sub

    Private Sub grdDataGrid_BeforeAddRow(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles grdDataGrid.BeforeAddRow

    End Sub

    Private Sub grdDataGrid_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdDataGrid.KeyDown
        MoveHandle(e.KeyCode)
    End Sub

End Class
