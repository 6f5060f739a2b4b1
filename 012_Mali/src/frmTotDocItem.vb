' Items of the legal-book (total) documents of the working year: debit and credit per total document and general account.
Friend Class frmTotDocItem
    Inherits DevExpress.XtraEditors.XtraForm

    Private grdItems As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False, .RightToLeft = RightToLeft.Yes}

    Public Sub New()
        Text = "اقلام سند كل"
        RightToLeft = RightToLeft.Yes
        Size = New Size(640, 480)
        Controls.Add(grdItems)
    End Sub

    Private Sub frmTotDocItem_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' Only documents with a TotalDocNo above 0 are counted, and rows are summed per total
        ' document and general account. The LEFT JOIN keeps accounts that have no row in
        ' A_TotalAccIdent, and those show a blank description. The Persian aliases become the
        ' grid's column headers.
        Dim Cmd As New SqlClient.SqlCommand("SELECT D.TotalDocNo AS [شماره سند كل], AI.TotalAccCode AS [كد كل], T.TotalAccDesc AS [شرح كل], SUM(AI.DebtPrice) AS [بدهكار], SUM(AI.CredPrice) AS [بستانكار]" & _
            " FROM A_vwAccItems AI INNER JOIN A_AccDocuments D ON D.FinancYear = AI.FinancYear AND D.TempDocNo = AI.TempDocNo LEFT JOIN A_TotalAccIdent T ON T.TotalAccCode = AI.TotalAccCode" & _
            " WHERE AI.FinancYear = @FinancYear AND D.TotalDocNo > 0 GROUP BY D.TotalDocNo, AI.TotalAccCode, T.TotalAccDesc ORDER BY D.TotalDocNo, AI.TotalAccCode", Pub1.MyCn)
        Cmd.Parameters.AddWithValue("@FinancYear", Pub1.objYear.Financyear)
        Dim Dt As New DataTable
        ' If the connection is closed, Fill opens it and closes it again afterwards.
        Call New SqlClient.SqlDataAdapter(Cmd).Fill(Dt)
        grdItems.DataSource = Dt
    End Sub
End Class
