' Lists rows of the SQLite table ChequeList in a grid filtered by the text typed into
' TXT_VajhSearch, and lets the user change a row's state, delete the selected row or every listed
' row, print through a Stimulsoft report, or export to Excel. GetReport is the single refresh
' path: the load event, each keystroke in the search box and every write rerun it, which rebinds
' the grid and re-enables the delete buttons. One shared connection is opened by the load event
' and by each write handler, and the write handlers close it afterwards. Changing a state is a
' two-step flow: PIC_SetState swaps the grid for a panel, and BTN_SetState saves the change or
' BTN_CancelState discards it, both restoring the grid.
Namespace RP
Partial Public Class frmChequePrintRep

    ''' <summary>
    ''' The connection is shared by every handler on the form and points to a file named data,
    ''' resolved relative to the working directory.
    ''' </summary>
    Friend Connection As New SQLite.SQLiteConnection("data source = data ; version = 3 ;")

    Private Sub BTN_CancelState_Click(sender As Object, e As EventArgs) Handles BTN_CancelState.Click
        PNL_SetState.Visible = False
        DGV_Report.Visible = True
        PNL_SetState.Dock = DockStyle.None
    End Sub

    Private Sub BTN_SetState_Click(sender As Object, e As EventArgs) Handles BTN_SetState.Click
        ' The state check avoids calling Open on a connection that is already open, which throws.
        If Connection IsNot Nothing And Not Connection.State = ConnectionState.Open Then Connection.Open()
        Dim cmd = New SQLite.SQLiteCommand("update ChequeList set state = @state where id = @id", Connection)
        cmd.Parameters.AddWithValue("state", CMB_State.Text)
        ' The row is identified through the hidden id column of whichever row is current, so the
        ' panel must have been opened for that same row.
        cmd.Parameters.AddWithValue("id", DGV_Report.CurrentRow.Cells("id").Value)
        cmd.ExecuteNonQuery()
        PNL_SetState.Visible = False
        DGV_Report.Visible = True
        ' The grid is refreshed while the connection is still open; Fill leaves an already open
        ' connection open, so the Close below is what ends it.
        GetReport()
        PNL_SetState.Dock = DockStyle.None
        Connection.Close()
    End Sub

    Private Sub ChequeReport_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If Connection IsNot Nothing And Not Connection.State = ConnectionState.Open Then Connection.Open()
        GetReport()
        ' This assumes CMB_State already holds at least one item, or setting index 0 throws.
        CMB_State.SelectedIndex = 0
    End Sub
    Private Sub DGV_Report_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGV_Report.CellDoubleClick
        ' Double-clicking reuses the panel-opening handler, which ignores its arguments.
        PIC_SetState_Click(0, Nothing)
    End Sub


    Private Sub GetReport()
        Dim da = New SQLite.SQLiteDataAdapter("select * from ChequeList where havale like @havale ", Connection)
        ' Wildcards on both sides make this a substring match; with an empty search box the
        ' pattern is %%, which matches every row whose havale is not NULL.
        da.SelectCommand.Parameters.AddWithValue("@havale", "%" & TXT_VajhSearch.Text & "%")
        Dim ds = New DataSet()
        da.Fill(ds, "ChequeList")
        DGV_Report.DataSource = ds.Tables("ChequeList")


        ' Columns are looked up by name, so the table must contain all six of these columns.
        DGV_Report.Columns("id").Visible = False
        DGV_Report.Columns("regdate").HeaderText = "تاریخ ثبت"
        DGV_Report.Columns("mablagh").HeaderText = "مبلغ"
        DGV_Report.Columns("sarresid").HeaderText = "سررسید"
        DGV_Report.Columns("havale").HeaderText = "حواله کرد"
        DGV_Report.Columns("state").HeaderText = "وضعیت"

        DGV_Report.Columns("regdate").Width = 130
        DGV_Report.Columns("mablagh").Width = 140
        DGV_Report.Columns("sarresid").Width = 100
        DGV_Report.Columns("state").Width = 100
        DGV_Report.Columns("havale").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        ' With the number format, a value such as 1234567 shows as 1,234,567, using the current
        ' culture's group separator.
        DGV_Report.Columns("mablagh").DefaultCellStyle.Format = "#,0"


        ' Both delete buttons stay disabled while the filtered result is empty.
        PIC_Delete.Enabled = DGV_Report.RowCount > 0
        PIC_DeleteAll.Enabled = DGV_Report.RowCount > 0

    End Sub
    Private Sub PIC_Delete_Click(sender As Object, e As EventArgs) Handles PIC_Delete.Click
        If MessageBox.Show("آیا از حذف آیتم انتخاب شده مطمئن هستید ؟", "پیام سیستم", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) = DialogResult.Yes Then
            If Connection IsNot Nothing And Not Connection.State = ConnectionState.Open Then Connection.Open()
            Dim cmd = New SQLite.SQLiteCommand("delete from ChequeList where id = @id ", Connection)
            ' The DataGridView column lookup ignores case, so "ID" finds the id column.
            cmd.Parameters.AddWithValue("id", DGV_Report.CurrentRow.Cells("ID").Value)
            cmd.ExecuteNonQuery()
            GetReport()
            Connection.Close()
        End If
    End Sub
    Private Sub PIC_DeleteAll_Click(sender As Object, e As EventArgs) Handles PIC_DeleteAll.Click
        If MessageBox.Show("آیا از حذف آیتم های لیست مطمئن هستید ؟", "پیام سیستم", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) = DialogResult.Yes Then
            If Connection IsNot Nothing And Not Connection.State = ConnectionState.Open Then Connection.Open()
            ' Only the rows currently shown are deleted, meaning those matching the search filter,
            ' with one delete statement per row.
            For i As Integer = 0 To DGV_Report.RowCount - 1
                Dim cmd = New SQLite.SQLiteCommand("delete from ChequeList where id = @id ", Connection)
                cmd.Parameters.AddWithValue("id", DGV_Report.Rows(i).Cells("ID").Value)
                cmd.ExecuteNonQuery()
            Next
            GetReport()
            Connection.Close()
        End If

    End Sub

    Private Sub pic_print_Click(sender As Object, e As EventArgs) Handles pic_print.Click

        Dim rpt = New Stimulsoft.Report.StiReport()
        ' The report receives the DataTable that is bound to the grid, so it carries the same
        ' filtered rows.
        rpt.RegData("Datasource1", DGV_Report.DataSource)
        rpt.Compile()
        rpt.Show()
    End Sub

    Private Sub PIC_SetState_Click(sender As Object, e As EventArgs) Handles PIC_SetState.Click
        If DGV_Report.RowCount > 0 Then
            DGV_Report.Visible = False
            PNL_SetState.Visible = True
            PNL_SetState.Dock = DockStyle.Fill
            ' The labels show the due date and amount of the current row; the RowCount check above
            ' ensures that a current row exists.
            LBL_Date.Text = DGV_Report.CurrentRow.Cells("sarresid").Value.ToString
            LBL_Mablagh.Text = DGV_Report.CurrentRow.Cells("mablagh").Value.ToString
        End If
    End Sub

    Private Sub TXT_VajhSearch_TextChanged(sender As Object, e As EventArgs) Handles TXT_VajhSearch.TextChanged
        GetReport()
    End Sub

    Private Sub CmdExcel_Click(sender As Object, e As EventArgs) Handles CmdExcel.Click
        Dim saveFileDialog As New SaveFileDialog

        Dim fileName As String = ""
        saveFileDialog.Filter = "Excel files (*.xlsx)|*.xlsx"
        saveFileDialog.Title = "ذخیره فایل اکسل"
        saveFileDialog.DefaultExt = "xlsx"
        saveFileDialog.OverwritePrompt = True
        saveFileDialog.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
        saveFileDialog.RestoreDirectory = True

        If saveFileDialog.ShowDialog() = DialogResult.OK Then

            ' get name of file from save filedialog
            fileName = saveFileDialog.FileName

            ' grid to save
            Dim fg As New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
            With fg
                .AutoGenerateColumns = False
                .FixedRows = 0
                .FixedCols = 0
                ' The six columns follow the grid's column order, because the copy below matches
                ' cells by column position j rather than by name.
                .Cols = 6
                .ColumnCollection(0).Name = "id"
                .ColumnCollection(1).Name = "regdate"
                .ColumnCollection(2).Name = "mablagh"
                .ColumnCollection(3).Name = "sarresid"
                .ColumnCollection(4).Name = "havale"
                .ColumnCollection(5).Name = "state"
                .ColumnCollection(0).Caption = "ردیف"
                .ColumnCollection(1).Caption = "تاریخ ثبت"
                .ColumnCollection(2).Caption = "مبلغ"
                .ColumnCollection(3).Caption = "سررسید"
                .ColumnCollection(4).Caption = "حواله کرد"
                .ColumnCollection(5).Caption = "وضعیت"
                ' Each AddItem call adds one row below row 0, so grid row i lands in row i + 1;
                ' for example, grid row 0 is written to row 1.
                .Rows = 1
                For i As Integer = 0 To DGV_Report.RowCount - 1
                    .AddItem("")
                    For j As Integer = 0 To DGV_Report.ColumnCount - 1
                        .Item(i + 1, j) = DGV_Report.Item(j, i).Value
                    Next
                Next
                .SaveExcel(fileName, CType(393, C1.Win.C1FlexGrid.FileFlags))

            End With
            fg.Dispose()
        End If
        saveFileDialog.Dispose()
    End Sub
End Class
End Namespace
