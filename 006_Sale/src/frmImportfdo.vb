' Replaces the whole FDO_DrugListPrice table with the rows of a chosen Excel workbook. The import
' button picks a file, reads its first sheet through an OLE DB connection into a DataTable, and
' requires exactly six columns. The old rows are deleted and each valid row is inserted inside one
' transaction on Pub1.MyCn, so any failed statement rolls the whole import back. ScreenRestored
' undoes the busy-screen state on each exit once the import has begun, and the Load handler sets
' up the file dialog.
Imports JMPUB

Public Class frmImportfdo
    ''' <summary>
    ''' Puts the screen back as it was before the import: cursor, wait label, button and progress bar.
    ''' </summary>
    Private Sub ScreenRestored()
        Me.Cursor = Cursors.Default
        Label3.Visible = False
        cmdImport.Enabled = True
        ProgressBar1.Visible = False
    End Sub

    Private Sub cmdImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdImport.Click
        ' Cancelling here leaves the screen untouched, since no busy state has been set yet.
        If OpenFileDialogFDO.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
        Label2.Text = OpenFileDialogFDO.FileName
        If Trim(Label2.Text) = "" Then Exit Sub
        Dim MyDataTable As New DataTable()
        Me.Cursor = Cursors.WaitCursor
        cmdImport.Enabled = False
        ProgressBar1.Visible = True
        ProgressBar1.Minimum = 0
        Label3.Visible = True
        ' Jet with Excel 8.0 reads .xls workbooks, and the sheet must be named sheet1 for the
        ' select below to find it.
        Dim Icnstring As String = "provider=Microsoft.Jet.OLEDB.4.0; data source='" & Label2.Text & " '; Extended Properties=Excel 8.0;"
        Dim MyC As New OleDb.OleDbConnection(Icnstring)
        Dim Mysql = "select * from [sheet1$]"
        Dim MyCmd As New OleDb.OleDbDataAdapter(Mysql, MyC)
        ' A failure opening the workbook or reading the sheet is reported as a wrong file and ends
        ' the import before the database is touched.
        Try
            MyC.Open()
            MyCmd.Fill(MyDataTable)
        Catch ex As Exception
            MyC.Close()
            MsgBox("فایل انتخاب شده صحیح نمی باشد")
            ScreenRestored()
            Exit Sub
        End Try
        MyC.Close()
        ' Columns are read by position 0 to 5, so a sheet with any other column count is refused.
        If MyDataTable.Columns.Count <> 6 Then
            MsgBox("فایل انتخاب شده صحیح نمی باشد")
            ScreenRestored()
            Exit Sub
        End If
        Dim DR As DataRow
        ' i counts every row, skipped or not, so the bar follows rows read rather than rows
        ' inserted.
        ProgressBar1.Maximum = MyDataTable.Rows.Count
        Dim Tr As SqlClient.SqlTransaction = Pub1.MyCn.BeginTransaction

        Dim Rt As Integer
        ' The delete runs inside the transaction, so the old list survives if a later insert
        ' fails; a negative result from ExecuteX is treated as failure.
        Rt = SQLLib.ExecuteX(" Delete from  FDO_DrugListPrice ", False, 200, False, True, 0, Tr)
        If Rt < 0 Then GoTo ImportFailed

        Dim sql As String = "Insert Into FDO_DrugListPrice( "
        Application.DoEvents()
        Dim i As Integer
        For Each DR In MyDataTable.Rows
            ProgressBar1.Value = i
            ' Rows with an empty first cell, a zero or non-numeric second or third cell, or a date
            ' that IsDate rejects after the dot replacement are skipped without failing the
            ' import; for example, a code of "A12" gives Val 0 and is skipped.
            If Trim(Tools.NullCheck(DR(0), "")) <> "" _
                    And Val(Tools.NullCheck(DR(1), "")) <> 0 _
                    And Val(Tools.NullCheck(DR(2), "")) <> 0 _
                    And Val(Tools.NullCheck(DR(2), "")) <> 0 _
                    And IsDate(Replace(Tools.NullCheck(DR(3), ""), ".", "13")) Then

                sql = "Insert Into FDO_DrugListPrice(DrugName,code,Price,pdate,DrugForm,GenericID) Values ( "

                ' Single quotes are doubled so text stays inside its SQL literal, and Str writes
                ' the price with a dot decimal separator whatever the regional settings.
                sql = sql & "'" & Replace(Trim(DR(0)), "'", "''") & "','" & Replace(Trim(DR(1)), "'", "''") & "'," & Str(Val(DR(2))) & ",'" & Replace(Replace(DR(3), ".", "13"), "'", "''") & "','" & Replace(Trim(Tools.NullCheck(DR(4), "")), "'", "''") & "','" & Replace(Trim(Tools.NullCheck(DR(5), "")), "'", "''") & "')"

                Rt = SQLLib.ExecuteX(sql, False, 200, False, True, 0, Tr)
                If Rt < 0 Then GoTo ImportFailed
            End If

            i += 1
        Next
        ' The commit is reached only after every row has been inserted or skipped.
        Tr.Commit()
        ScreenRestored()
        MyC.Close()
        MsgBox("انتقال با موفقیت انجام شد")
        Exit Sub
        ' A failed delete or insert: nothing of the import is kept.
ImportFailed:
        Tr.Rollback()
        MyC.Close()
        MsgBox("خطا در بازخوانی اطلاعات")
        ScreenRestored()
    End Sub

    Private Sub frmImportfdo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ProgressBar1.Visible = False
        ' The dialog opens in Documents showing only .xls files.
        OpenFileDialogFDO.FileName = "myText"
        OpenFileDialogFDO.DefaultExt = "xls"
        OpenFileDialogFDO.Filter = "Excel files (*.xls)|*.xls"
        OpenFileDialogFDO.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
    End Sub
End Class
