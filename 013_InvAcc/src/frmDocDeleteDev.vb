' Lists the inventory receipt and delivery rows returned by a search query, lets the user tick
' rows, and deletes the automatic document behind each ticked row in the background. The grid is
' loaded once on form load, from a wrapped form of that query. The delete button copies the grid
' rows into the shared table DT and starts the worker. The worker deletes each ticked row in its
' own transaction and then narrows DT to the rows it deleted or failed on. The completion handler
' shows that narrowed table and reports the failures.
Imports System.Data
Imports DevExpress.Dashboard.Model
Imports System.ComponentModel
Imports DevExpress.Utils.Frames
Imports C1.Win.C1FlexGrid

Friend Class frmDocDeleteDev
    Inherits DevExpress.XtraEditors.XtraForm

    Public pf As frmReportGenerator
    ''' <summary>
    ''' Set by the delete click from the grid rows. The worker reads it, then replaces it with the
    ''' narrowed result table, which the completion handler binds and scans.
    ''' </summary>
    Dim DT As DataTable
    ''' <summary>
    ''' Cancel flag set by CmdCancel on the UI thread. The worker reads it only before each row, so
    ''' a deletion already in progress still commits or rolls back.
    ''' </summary>
    Dim Cut As Boolean
    ''' <summary>
    ''' Ticks only rows whose RD_UID shows as empty, leaving other rows as they are, then refreshes
    ''' the delete button.
    ''' </summary>
    Public Sub selectAll()
        Dim i As Integer
        For i = 1 To fglist.RowCount - 1
            If fglist.GetRowCellDisplayText(i, "RD_UID") = "" Then
                fglist.SetRowCellValue(i, "Sel", True)
            End If
        Next i
        deleteValid()

    End Sub
    Public Sub deselectAll()
        Dim i As Integer
        For i = 1 To fglist.RowCount - 1
            If fglist.GetRowCellDisplayText(i, "RD_UID") = "" Then
                fglist.SetRowCellValue(i, "Sel", False)
            End If
        Next i
        deleteValid()

    End Sub
    ''' <summary>
    ''' Stops at the first ticked row it finds. The delete button is enabled only if some row from
    ''' index 1 up is ticked.
    ''' </summary>
    Public Sub deleteValid()
        Dim Ret As Boolean = False
        Dim i As Short = 1
        While Not Ret And i < fglist.RowCount
            If fglist.GetRowCellValue(i, "Sel") = True Then Ret = True
            i += 1
        End While

        cmdDelete.Enabled = Ret
    End Sub
    Private Sub cmdDelete_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) _
            Handles cmdDelete.Click


        If JMPUB.Message.Msg("آيا مطمئن هستيد؟", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub
        Dim V As Integer
        Dim Dch As Boolean

        Dch = False
        Me.Cursor = Cursors.WaitCursor
        PrgInsDelDoc.Visible = True
        CmdCancel.Visible = True
        cmdDelete.Enabled = False
        cmdExit.Enabled = False
        ChkSelAll.Enabled = False
        fglist.OptionsBehavior.Editable = False

        lblDesc.ForeColor = Color.Red
        lblDesc.Text = "در حال حذف اسناد لطفا صبر کنید... "
        PrgInsDelDoc.Minimum = 0
        ' The worker reports the DT row index it has reached, not a percentage, so the maximum is
        ' the last row index. For example, 5 rows give Maximum 4, and finishing row 3 sets the bar
        ' to 3.
        PrgInsDelDoc.Maximum = fglist.RowCount - 1

        ' Works on a detached copy, so the worker never touches the rows bound to the grid.
        DT = TryCast(fglist.DataSource, DataView).ToTable
        If Not DT.Columns.Contains("ErrDesc") Then DT.Columns.Add("ErrDesc", GetType(String))
        If Not DT.Columns.Contains("DelFlag") Then DT.Columns.Add("DelFlag", GetType(Boolean))
        ' Every row starts unflagged, so the later filter keeps only rows committed or failed in this run.
        For V = 0 To DT.Rows.Count - 1
            DT.Rows(V).Item("DelFlag") = False
            DT.Rows(V).Item("ErrDesc") = DBNull.Value
        Next

        Me.BackgroundWorker1.RunWorkerAsync()

    End Sub

    Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) _
            Handles cmdExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Wraps the caller's query as a derived table and adds an unticked Sel column, a RowId
    ''' placeholder filled at display time, and a receipt/delivery label from RDType. It then binds
    ''' the result and applies the default sort.
    ''' </summary>
    Public Sub backCall(ByVal query As String)
        Dim B As Boolean
        Dim LogId As Int16 = 1
        Me.Cursor = Cursors.WaitCursor

        Dim query1 As String = " SELECT NULL AS RowId, Cast(0 as Bit) As Sel,FinancYear,StrDate , DocNo,RecDlvTypeDsc,InvCode,RDNo,ItemRow,GoodCode,GoodName,RD_UID,idAutoDoc,GP_UID,Price,Amount,Fee,CountUnit,IdRD,dbo.Dton(RDDate) AS StrDate,InvCode,TypeNo,TempDocNo,InvName,CASE WHEN RDType = 1 THEN 'رسید' ELSE 'تحویل' END AS RDTypeDesc,IdAutoDoc,DocOpCode From (" & query & ") T"

        Dim DT1 As DataTable

        Try
            DT1 = JMPUB.SQLLib.SelectX(query1, Nothing, "", True, LogId, 0, False, False, 3600)
            '''''''''''''''''''''''''''''''''''''''''''''''
            If JMPUB.SQLLib.SqlError Then
                Dim msg_1 As String = "خطا در بازیابی اطلاعات"
                JMPUB.SQLLib.PushErr(msg_1, LogId)
                ' Jumps past the binding and sorting, so the grid keeps its previous data and the
                ' pushed error is shown from the Err_ block.
                GoTo Err_
            End If

            '''''''''''''''''''''''''''''''''''''''''''''''

            fggrid.DataSource = DT1
            If DT1.Rows.Count() = 0 Then
                Dim msg As String = "در بازه تعین شده سندی یافت نشد"
                Dim msg1 As MsgBoxStyle = MsgBoxStyle.Critical
                JMPUB.Message.Msg(msg, msg1)
            End If
            ' Sorting inside Begin/EndDataUpdate regroups the rows once instead of once per
            ' column. The Finally ends the update even if the load throws.
            fglist.BeginDataUpdate()
            fglist.ClearSorting()
            fglist.Columns("FinancYear").SortOrder = DevExpress.Data.ColumnSortOrder.Ascending
            fglist.Columns("GoodCode").SortOrder = DevExpress.Data.ColumnSortOrder.Ascending
            fglist.Columns("InvCode").SortOrder = DevExpress.Data.ColumnSortOrder.Ascending
            fglist.Columns("StrDate").SortOrder = DevExpress.Data.ColumnSortOrder.Ascending
            fglist.Columns("RDTypeDesc").SortOrder = DevExpress.Data.ColumnSortOrder.Ascending
            fglist.Columns("RDNo").SortOrder = DevExpress.Data.ColumnSortOrder.Ascending

        Finally
            fglist.EndDataUpdate()
        End Try

        Me.Cursor = Cursors.Default
        Exit Sub

Err_:
        If B Then B = True
        DevTools.QueryErrors(False)
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub frmDocDelete_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

    End Sub

    ''' <summary>
    ''' Loads the grid before hiding columns, so the columns named here must exist in the wrapped
    ''' query's result.
    ''' </summary>
    Private Sub frmDocDelete_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim f As New frmReportGenerator
        If Not IsNothing(f) Then backCall(Dsc_Srch.BackCallQuery)

        fglist.Columns("RD_UID").Visible = False
        fglist.Columns("IdRD").Visible = False
        fglist.Columns("IdAutoDoc").Visible = False
        Me.Size = DevTools.GetModalWindowSize
        ChkSelAll.BackColor = fggrid.BackColor

        Me.CenterToScreen()
    End Sub

    Private Sub BackgroundWorker1_DoWork(ByVal sender As Object, ByVal e As DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        Dim L() As DataRow
        Dim DT2 As New DataTable
        DT2 = DT.Clone
        DT2 = DT.Copy
        Dim i As Integer = 0
        ' i counts every DT row, ticked or not, so the reported progress is a row position. For
        ' example, with rows 1 and 3 ticked, progress is reported as 1 and then 3.
        For Each r As DataRow In DT.Rows
            If Cut = True Then
                BackgroundWorker1.CancelAsync()
                Exit For
            End If
            ' Only ticked rows that have an automatic document id are deleted. Rows with a null
            ' idAutoDoc are passed over silently.
            If JMPUB.Tools.NullCheck(r.Item("Sel"), False) And Not IsDBNull(r.Item("idAutoDoc")) Then
                Dim tx As SqlClient.SqlTransaction
                ' Each document gets its own transaction on the shared connection, so a failure
                ' rolls back only that document, and earlier commits stand.
                tx = JMPUB.Pub1.MyCn.BeginTransaction()

                If JMPUB.SQLLib.ExecuteX("INA_spDeleteDocWithIdRD " & r.Item("idAutoDoc"),
                                    False, 0, False, True, 1, tx) < -1 Then '-1 is Ok
                    tx.Rollback()
                    ' Results are written to the copy DT2, located by idAutoDoc, while DT is being
                    ' enumerated. If several rows share an id, only the first match is marked.
                    L = DT2.Select("idAutoDoc =" & r.Item("idAutoDoc"))
                    ' A failure is recorded by putting the document's TempDocNo in ErrDesc. The
                    ' completion handler lists failures from that column.
                    L(0).Item("ErrDesc") = r.Item("TempDocNo")
                    L(0).Item("DelFlag") = False
                    DT2.AcceptChanges()
                Else
                    tx.Commit()
                    L = DT2.Select("idAutoDoc =" & r.Item("idAutoDoc"))

                    L(0).Item("DelFlag") = True
                    DT2.AcceptChanges()
                End If
                BackgroundWorker1.ReportProgress(i)

            End If
            i = i + 1

        Next

        Dim DT3 As New DataTable
        DT3 = DT2.Clone
        For j As Integer = 0 To DT2.Rows.Count - 1
            Dim r As DataRow = DT2.Rows(j)
            ' DelFlag is tested both as a Boolean and as its text. A failed row (ErrDesc set) stays
            ' too, so the completion can report it.
            If (r.Item("DelFlag") = True) Or ((r.Item("DelFlag").ToString = "True")) Or r.Item("ErrDesc").ToString <> "" Then
                DT3.ImportRow(r)
            End If

        Next j

        DT3.AcceptChanges()
        ' From here DT holds only rows deleted or failed in this run, and that table is what the grid
        ' shows afterwards.
        DT = DT3.Copy

    End Sub

    Private Sub BackgroundWorker1_ProgressChanged(ByVal sender As Object, ByVal e As ProgressChangedEventArgs) Handles BackgroundWorker1.ProgressChanged
        ' ProgressPercentage carries the row index from DoWork, which fits the bar's 0 to
        ' RowCount-1 range.
        PrgInsDelDoc.Value = e.ProgressPercentage
    End Sub

    ''' <summary>
    ''' Runs on the UI thread after DoWork, whether it finished or was cut short, and unlocks the
    ''' controls that the delete click disabled.
    ''' </summary>
    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As Object, ByVal e As RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        PrgInsDelDoc.Visible = False
        CmdCancel.Visible = False
        cmdDelete.Enabled = True
        cmdExit.Enabled = True
        ChkSelAll.Enabled = True
        fglist.OptionsBehavior.Editable = True
        lblDesc.ForeColor = Color.Purple
        lblDesc.Text = "حذف انجام شد"
        Me.Cursor = Cursors.Default
        If Not IsNothing(DT) Then
            ' The grid now shows only the rows this run deleted or failed on. An empty result
            ' shows the same "none found" message as the initial load.
            fggrid.DataSource = DT
            If DT.Rows.Count() = 0 Then
                Dim msg As String = "در بازه تعین شده سندی یافت نشد"
                Dim msg1 As MsgBoxStyle = MsgBoxStyle.Critical
                JMPUB.Message.Msg(msg, msg1)
            End If
        End If
        Dim Err As String = ""

        Dim drErr() As DataRow
        ' Builds a list like " 12, 15," from the TempDocNo values of failed rows. It is pushed as
        ' one error and shown through DevTools.QueryErrors.
        drErr = DT.Select("ErrDesc <> ''")
        If drErr.Length > 0 Then
            For i As Integer = 0 To drErr.Length - 1
                Err = Err & " " & drErr(i).Item("TempDocNo") & ","

            Next
        End If
        If Err <> "" Then
            Dim msg As String
            msg = "خطا در حذف شماره اسناد :" & Err
            Dim LogId As Int16 = 1
            JMPUB.SQLLib.PushErr(msg, LogId)
            Dim B As Boolean = False
            DevTools.QueryErrors(B)
        End If


    End Sub

    ''' <summary>
    ''' Exports the view with its current sorting and grouping as a right-to-left sheet. Any error
    ''' is first checked as an ADO error, then as a VB error, and otherwise logged as unknown.
    ''' </summary>
    Private Sub CmdExportExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExportExcel.Click
        On Error GoTo Err_

        Dim LogId As Integer
        Dim sfd As New System.Windows.Forms.SaveFileDialog
        Dim path As String = ""

        sfd.Filter = "Excel files (*.xlsx)|*.xlsx"
        sfd.Title = "ذخیره فایل اکسل"
        sfd.DefaultExt = "xlsx"
        sfd.OverwritePrompt = True
        sfd.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
        sfd.RestoreDirectory = True

        If sfd.ShowDialog = Windows.Forms.DialogResult.OK Then
            path = sfd.FileName

            Dim options As New DevExpress.XtraPrinting.XlsxExportOptions()
            With options
                .RightToLeftDocument = DevExpress.Utils.DefaultBoolean.True
                .SheetName = "JALNETIXInvDocs"
                .ShowGridLines = True
            End With

            fglist.ExportToXlsx(path, options)

        End If

        sfd.Dispose()

        Exit Sub

Err_:
        Dim B As Boolean = JMPUB.SQLLib.CheckAdoErr(Err, LogId)
        If Not B Then
            B = JMPUB.SQLLib.CheckVBErr(LogId)
            If Not B Then
                JMPUB.SQLLib.PushErr("CmdSave: Unknown Error! ", LogId)
            End If
        End If

        B = False
        DevTools.QueryErrors(B)
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Writes the check state into Sel for every row from index 0, with no RD_UID test, unlike
    ''' selectAll.
    ''' </summary>
    Private Sub ChkSelAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkSelAll.CheckedChanged
        Me.Cursor = Cursors.WaitCursor
        For i As Integer = 0 To fglist.RowCount - 1
            fglist.SetRowCellValue(i, "Sel", ChkSelAll.CheckState)
        Next

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub fglist_CustomColumnDisplayText(sender As Object, e As DevExpress.XtraGrid.Views.Base.CustomColumnDisplayTextEventArgs) Handles fglist.CustomColumnDisplayText
        ' RowId comes back null from the query. It is shown here as the 1-based index in the data
        ' source, so the numbers follow source order, not the on-screen sort. For example, source
        ' index 0 shows as 1.
        If e.Column.Name = "colRowId" AndAlso fglist.IsFilterRow(e.ListSourceRowIndex) = False Then
            e.DisplayText = (e.ListSourceRowIndex + 1).ToString()
        End If
    End Sub

    ''' <summary>
    ''' Removes any user grouping and restores the same six-column default sort that backCall
    ''' applies after loading.
    ''' </summary>
    Private Sub cmdRemGrp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRemGrp.Click
        Try
            fglist.ClearGrouping()
            fglist.BeginDataUpdate()
            fglist.ClearSorting()
            fglist.Columns("FinancYear").SortOrder = DevExpress.Data.ColumnSortOrder.Ascending
            fglist.Columns("GoodCode").SortOrder = DevExpress.Data.ColumnSortOrder.Ascending
            fglist.Columns("InvCode").SortOrder = DevExpress.Data.ColumnSortOrder.Ascending
            fglist.Columns("StrDate").SortOrder = DevExpress.Data.ColumnSortOrder.Ascending
            fglist.Columns("RDTypeDesc").SortOrder = DevExpress.Data.ColumnSortOrder.Ascending
            fglist.Columns("RDNo").SortOrder = DevExpress.Data.ColumnSortOrder.Ascending


        Finally
            fglist.EndDataUpdate()
        End Try
    End Sub

    ''' <summary>
    ''' Only raises the flag. The worker stops at its next row check.
    ''' </summary>
    Private Sub CmdCancel_Click(sender As Object, e As EventArgs) Handles CmdCancel.Click
        Cut = True
    End Sub

    Private Sub CmdPrint_Click(sender As Object, e As EventArgs) Handles CmdPrint.Click
        If Me.fggrid.IsPrintingAvailable = False Then
            MessageBox.Show("The 'DevExpress.XtraPrinting' library is not found", "Error")
            Return
        End If
        fggrid.ShowPrintPreview()
    End Sub

    ''' <summary>
    ''' Shows or hides the extra type and operation columns, while RD_UID and IdRD stay hidden in
    ''' both states.
    ''' </summary>
    Private Sub chkSelExtra_CheckedChanged(sender As Object, e As EventArgs) Handles chkSelExtra.CheckedChanged
        If chkSelExtra.Checked = True Then
            fglist.Columns("RecDlvTypeDsc").Visible = True
            fglist.Columns("RD_UID").Visible = False
            fglist.Columns("IdRD").Visible = False
            fglist.Columns("TypeNo").Visible = True
            fglist.Columns("RecDlvTypeDsc").Visible = True
            fglist.Columns("DocOpCode").Visible = True
        Else
            fglist.Columns("RecDlvTypeDsc").Visible = False
            fglist.Columns("RD_UID").Visible = False
            fglist.Columns("IdRD").Visible = False
            fglist.Columns("TypeNo").Visible = False
            fglist.Columns("RecDlvTypeDsc").Visible = False
            fglist.Columns("DocOpCode").Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Cell merging joins adjacent cells with equal values, which makes the sorted runs of year,
    ''' good and inventory easier to read.
    ''' </summary>
    Private Sub chkMerge_CheckedChanged(sender As Object, e As EventArgs) Handles chkMerge.CheckedChanged
        If chkMerge.Checked = True Then
            fglist.OptionsView.AllowCellMerge = True
        Else
            fglist.OptionsView.AllowCellMerge = False
        End If
    End Sub
End Class
