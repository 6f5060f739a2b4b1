Imports JMPUB

Partial Friend Class frmGRDBchildGrid
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Starts a new request (type 1805): the branch list is filled once, the header is cleared and
    ''' both grids get the goods with the chosen branch's stock and empty amounts, sale goods in GoodGrid and
    ''' award goods (award 100) in GoodgridJavayez.
    ''' </summary>
    Private Sub GetData()
        Static filling As Boolean
        If filling Then Exit Sub
        filling = True
        If Inv.DataSource Is Nothing Then Inv.DataSource = SQLLib.SelectX("SELECT InvCode, InvName FROM Inventory ORDER BY InvCode")
        filling = False
        RDNo.Text = ""
        StrDate.Text = Pub1.curDate
        DetailCode1.Text = "" : DetailCode2.Text = ""
        Dim q As String = "SELECT ROW_NUMBER() OVER (ORDER BY G.GoodCode) AS RowId, G.GoodCode, G.GoodName, G.CountUnit, G.UnitsRatio, ISNULL(G.SaleFee, 0) AS Fee, '' AS Amount," &
            " '0*0' AS ItemDesc1, '0*0' AS ItemDesc2, '0*0' AS ItemDesc5, G.GoodCode AS BGoodCode," &
            " ISNULL((SELECT SUM(S.Stock) FROM GoodStock S WHERE S.GoodCode = G.GoodCode AND S.InvCode = " & Val(Inv.SelectedValue & "") & "), 0) AS SecondAmount," &
            " 0.0 AS Price, 0.0 AS valcmred, 0.0 AS valcmreds, 0 AS Datecred, '' AS Datecredstr FROM Good G"
        GoodGrid.DataSource = SQLLib.SelectX(q & " ORDER BY G.GoodCode")
        GoodgridJavayez.DataSource = SQLLib.SelectX(q & " WHERE G.GoodCode IN (SELECT GoodCode FROM GetLastGAward(" & Pub1.curDateN & ") WHERE gaward = 100) ORDER BY G.GoodCode")
        If Inv.SelectedIndex >= 0 Then buildCreditComboforGoodGrid()
        buildCreditComboforGoodgridJavayez()
    End Sub

    ''' <summary>
    ''' 2 is a new request being entered, 4 a saved one (print, delete, edit, send), 5 a saved one
    ''' being edited (save deletes and rewrites it).
    ''' </summary>
    Private Sub SetState(ByVal n As Short)
        Cstate = n
        TlbSaveAs.Enabled = (n <> 4)
        Tlbchap.Enabled = (n = 4)
        TlbDel.Enabled = (n = 4)
        TlbModify.Enabled = (n = 4)
        TlbSend.Enabled = (n = 4)
        Inv.Enabled = (n = 2)
        GridView1.OptionsBehavior.Editable = (n <> 4)
        GridView2.OptionsBehavior.Editable = (n <> 4)
    End Sub
    ' The find box filters both goods grids (their find columns are set in the designer); the grids' key handlers type into it.
    Private Sub txtFind_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtFind.TextChanged
        GridView1.ApplyFindFilter(txtFind.Text)
        GridView2.ApplyFindFilter(txtFind.Text)
    End Sub

    Private Sub txtFind_Click(ByVal sender As Object, ByVal e As EventArgs) Handles txtFind.Click
        txtFind.SelectAll()
    End Sub

    ' Enter or Down goes from the find box to the goods grid to type the amounts.
    Private Sub txtFind_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtFind.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then GoodGrid.Focus()
    End Sub

    Private Sub btnfildel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnfildel.Click
        txtFind.Text = String.Empty
    End Sub

    ' Delete (a key without a character, so KeyPress never sees it) clears the search text, as Back does.
    Private Sub GridView1_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles GridView1.KeyDown
        If e.KeyCode = Keys.Delete Then
            e.Handled = True
            txtFind.Text = ""
        End If
    End Sub

    ' An award row takes a whole amount, and an amount needs its credit term (as the save checks).
    Private Sub GridView2_ValidateRow(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.ValidateRowEventArgs) Handles GridView2.ValidateRow
        If e.Row Is Nothing Then Exit Sub
        If Not Tools.IsInt(e.Row("Amount")) And Trim(e.Row("Amount")) <> "" Then
            e.Valid = False
            GridView2.SetColumnError(GridView2.Columns("Amount"), "مقدار صحیح وارد شود  ")
            lblerr.Text = "مقدار صحیح وارد شود "
        ElseIf Tools.NullCheck(e.Row("ItemDesc1"), "0*0") = "0*0" AndAlso Val(e.Row("Amount")) > 0 Then
            e.Valid = False
            GridView2.SetColumnError(GridView2.Columns("ItemDesc1"), "مدت اعتبار تعیین گردد  ")
            lblerr.Text = "مدت اعتبار تعیین گردد "
        Else
            GridView2.ClearColumnErrors()
            lblerr.Text = ""
        End If
    End Sub
End Class
