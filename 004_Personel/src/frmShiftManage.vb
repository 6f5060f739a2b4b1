' Loads shift assignments for a date range and the branches checked in ChkComboInv by running the
' stored procedure P_SpActionShift. It lets the user pick a shift template per row from P_Base
' rows, exports the grid to xlsx or pdf, and writes the rows back to P_ActionShifts. UserAcR is
' filled in Load and read again by Save, so Load's access check must run first. loadGrid has to
' fill the grid before Save will do anything. The ShiftTemp editor and its CloseUp handler keep
' the drop-down's members in step with each other.
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports System.Runtime.InteropServices
Imports JMPUB
Imports JMPUB.Pub1
Imports JMPUB.ADOX
Imports JMPUB.Message
Imports JMPUB.Tools
Imports JMPUB.SQLLib
Imports System.Data.OleDb
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraPrinting
Imports Personel.DevTools

Friend Class frmShiftManage
    Inherits DevExpress.XtraEditors.XtraForm

    Private cond As String
    Public RepNo As Short

    ''' <summary>
    ''' Access rights of the current user, set once in Load; Save checks IsWrite on it before
    ''' touching the database.
    ''' </summary>
    Private UserAcR As JMPUB.Pub1.typAccess

    Private Sub frmCoYearMonth_KeyDown(ByVal eventSender As Object, ByVal eventArgs As KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyAscii As Short = eventArgs.KeyCode
        Dim KeyCode As Short = eventArgs.KeyData \ 65536

        MoveHandle(KeyAscii)

    End Sub

    Private Sub frmCoYearMonth_Load(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles MyBase.Load
        ' Rights are looked up for MyUserCode and the system code under the fixed number 816.
        UserAcR = JMPUB.UserAccess.AccessRight(CInt(MyUserCode), objConnect.SystemCode, 816)

        If Not UserAcR.IsRead Then
            eMsg(enmMssg.IsNoAccess, MsgBoxStyle.OkOnly)
            ' Close is queued with BeginInvoke so it runs after the Load handler returns, rather
            ' than closing the form from inside its own Load event.
            Me.BeginInvoke(New MethodInvoker(AddressOf Me.Close))
            Exit Sub
        End If
        With Me
            ' Requires a parent form, since the size is taken from ParentForm; the height leaves
            ' 200 pixels of the parent's client area free.
            .Width = .ParentForm.ClientSize.Width
            .Height = .ParentForm.ClientSize.Height - 200
            CFP(Me)
        End With
        Dim vcurdate As String
        Dim vCurDatt As String

        vcurdate = curDate.Substring(0, 7) & "/01"
        ' Builds the last day of the current month from the month digits of curDate, which is
        ' expected as yyyy/mm/dd. Months 1–6 give 31, months 7–11 give 30, and month 12 gives 29.
        ' Example: "1402/08/15" has month 8, so it becomes "1402/08/30".
        vCurDatt = curDate.Substring(0, 7) & "/" & IIf(CInt(curDate.Substring(5, 2)) >= 1 And CInt(curDate.Substring(5, 2)) < 7, 31, IIf(CInt(curDate.Substring(5, 2)) >= 7 And CInt(curDate.Substring(5, 2)) < 12, 30, 29))

        TxtFdate.Text = DateConvert.NtoD(objYear.StartDate)
        TxtTdate.Text = vCurDatt
        Dim ABranchTmp As New DataTable
        ' Works on a copy so the shared ABranch table is left as it is.
        ABranchTmp = ABranch.Copy

        If ABranchTmp.Rows.Count > 0 Then
            For Each dr As DataRow In ABranchTmp.Rows
                Dim item As DevExpress.XtraEditors.Controls.CheckedListBoxItem
                ' Each branch starts checked and enabled, with InvCode as the value and InvName as
                ' the text. The checked values become the first argument of P_SpActionShift.
                item = New DevExpress.XtraEditors.Controls.CheckedListBoxItem(dr("InvCode"), dr("InvName"), System.Windows.Forms.CheckState.Checked, True, Nothing)
                ChkComboInv.Properties.Items.Add(item)
            Next dr
        End If

    End Sub


    Private Sub ExpExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExpExcel.Click
        Dim ErrNo As Integer
        On Error GoTo ErrHandler
        Dim TmpObj As SaveFileDialog = New SaveFileDialog
        Dim saveFileName As String = ""
        TmpObj.Filter = "Excel files (*.xlsx)|*.xlsx"
        TmpObj.Title = "ذخیره فایل اکسل"
        TmpObj.DefaultExt = "xlsx"
        TmpObj.OverwritePrompt = True
        TmpObj.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
        TmpObj.RestoreDirectory = True
        ' A cancelled dialog writes nothing and only disposes the dialog.
        If TmpObj.ShowDialog() = DialogResult.OK Then
            saveFileName = TmpObj.FileName

            Dim options As New XlsxExportOptions()
            options.RightToLeftDocument = True
            options.SheetName = "ShiftDocs"
            options.FitToPrintedPageWidth = True
            options.ExportMode = XlsxExportMode.SingleFilePageByPage
            GV.ExportToXlsx(saveFileName, options)

        End If
        TmpObj.Dispose()
        Exit Sub
' On any error the cause is classified and reported through the shared error helpers, and the wait
' cursor is reset.
ErrHandler:
        If Not CheckAdoErr(Err, ErrNo, False) Then
            If Not CheckVBErr(ErrNo) Then
                PushErr("CmdSave: Unknown Error! ", ErrNo)
            End If
        End If
        QueryErrors(False)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Exit Sub
    End Sub


    Private Sub cmdPdf_Click(sender As Object, e As EventArgs) Handles cmdPdf.Click
        Dim View As GridView = CType(Grid.MainView, GridView)
        Dim ErrNo As Integer
        On Error GoTo ErrHandler
        If Not View Is Nothing Then
            Dim TmpObj As New SaveFileDialog
            TmpObj.Title = "وضعیت شیفت ها"


            Dim saveFileName As String = ""
            TmpObj.Filter = "pdf files (*.pdf)|*.pdf"
            TmpObj.Title = "ذخیره فایل pdf"
            TmpObj.DefaultExt = "pdf"
            TmpObj.OverwritePrompt = True
            TmpObj.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
            TmpObj.RestoreDirectory = True
            If TmpObj.ShowDialog() = DialogResult.OK Then
                saveFileName = TmpObj.FileName
                Dim OptionsPdf As New PdfExportOptions()
                OptionsPdf.NeverEmbeddedFonts = True
                OptionsPdf.ShowPrintDialogOnOpen = True
                OptionsPdf.DocumentOptions.Title = "وضعیت شیفت ها"
                OptionsPdf.DocumentOptions.Subject = "وضعیت شیفت ها"
                ' Auto width is turned off while exporting so the pdf keeps the real column widths
                ' instead of squeezing them; it is switched back on right after.
                GV.OptionsView.ColumnAutoWidth = False
                View.ExportToPdf(TmpObj.FileName, OptionsPdf)
                GV.OptionsView.ColumnAutoWidth = True
            End If
            TmpObj.Dispose()
        End If
        Exit Sub
ErrHandler:
        If Not CheckAdoErr(Err, ErrNo, False) Then
            If Not CheckVBErr(ErrNo) Then
                PushErr("CmdSave: Unknown Error! ", ErrNo)
            End If
        End If
        QueryErrors(False)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Exit Sub
    End Sub


    Private Sub CmdRet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdRet.Click
        loadGrid()
    End Sub
    Public Sub loadGrid()
        Dim ErrNo As Integer
        ' A negative result from DtoN is treated as a missing or unreadable date, and focus goes
        ' back to that box.
        If DateConvert.DtoN(TxtFdate.Text) < 0 Then
            Msg("تاریخ شروع   مشخص گردد", MsgBoxStyle.OkOnly)
            TxtFdate.Focus()
            Exit Sub
        End If
        If DateConvert.DtoN(TxtTdate.Text) < 0 Then
            Msg("تاریخ پایان   مشخص گردد", MsgBoxStyle.OkOnly)
            TxtTdate.Focus()
            Exit Sub
        End If
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Grid.Enabled = False
        Dim Sql As String
        ' The old data is cleared first, so an empty result leaves an empty grid rather than stale
        ' rows.
        Grid.DataSource = Nothing
        ' The branch list is sent as one quoted string with its single quotes doubled by
        ' QuoteText, followed by the two dates as numbers and the user code.
        Sql = String.Format("EXEC dbo.P_SpActionShift '{0}', {1}, {2} , {3}    ",
                           QuoteText(ChkComboInv.EditValue), DateConvert.DtoN(TxtFdate.Text), DateConvert.DtoN(TxtTdate.Text), MyUserCode)

        Dim TblX As System.Data.DataTable = SelectX(Sql, Nothing, "", True, 0, 0, False, False, 3600)

        ' When no rows come back, an error is pushed and the grid stays empty; the cursor and grid
        ' are restored either way.
        If TblX.Rows.Count > 0 Then
            Grid.DataSource = TblX
            GV.BestFitColumns()
        Else
            PushErr("CmdLoad:  Error Load sanfn102317! ", ErrNo)
        End If
        GV.ClearSorting()
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Grid.Enabled = True
    End Sub
    Private Sub GV_CustomRowCellEditForEditing(sender As Object, e As CustomRowCellEditEventArgs) Handles GV.CustomRowCellEditForEditing
        ' Negative row handles belong to special rows such as group rows, so only data rows get
        ' the shift editor.
        If e.RowHandle >= 0 Then

            If e.Column.FieldName = "ShiftTemp" Then
                Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
                ' The template list is queried again each time a ShiftTemp cell is edited, so it
                ' always reflects P_Base.
                Dim Sql As String = String.Format("SELECT  PP.BaseType, PP.BaseCode As ShiftTemp , PP.BaseDesc, PP.MinVal, PP.Maxval FROM P_Base PP WHERE PP.BaseType =21  ")
                Dim TblX As DataTable = SelectX(Sql, Nothing, "", True, 0, 200, False, False, 3600)
                RepGridShifts.DataSource = Nothing
                RepGridShifts.DataSource = TblX
                RepShiftsView.BestFitColumns()
                ' The key, value and display members are cleared so the editor's value is the
                ' whole selected row. RepGridShifts_CloseUp depends on this when it casts e.Value
                ' to DataRowView.
                RepGridShifts.KeyMember = ""
                RepGridShifts.ValueMember = ""
                RepGridShifts.DisplayMember = ""
                e.RepositoryItem = RepGridShifts
                Me.Cursor = System.Windows.Forms.Cursors.Default
            End If
        End If
    End Sub
    Private Sub RepGridShifts_CloseUp(sender As Object, e As CloseUpEventArgs) Handles RepGridShifts.CloseUp
        Dim RepLKPView As GridView = RepGridShifts.View

        ' Only an accepted selection with a value is copied. ShiftTemp, BaseDesc, MinVal and
        ' MaxVal go into the focused row's ShiftTemp, ShiftDesc, MinVal and MaxVal.
        If Not e.Value Is Nothing And e.AcceptValue Then
            Dim view As DataRowView = CType(e.Value, DataRowView)
            GV.SetFocusedRowCellValue("ShiftTemp", view("ShiftTemp"))
            GV.SetFocusedRowCellValue("ShiftDesc", view("BaseDesc"))
            GV.SetFocusedRowCellValue("MinVal", view("MinVal"))
            GV.SetFocusedRowCellValue("MaxVal", view("MaxVal"))
            ' The members are set back here so the cell shows BaseDesc after closing; the next
            ' edit clears them again.
            RepGridShifts.KeyMember = "ShiftTemp"
            RepGridShifts.ValueMember = "ShiftTemp"
            RepGridShifts.DisplayMember = "BaseDesc"
        End If
    End Sub
    Private Sub cmdSave_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles CmdSave.Click
        Dim ErrNo As Integer
        Dim TS As SqlClient.SqlTransaction
        If Not UserAcR.IsWrite Then
            Msg("اجازه ثبت نداريد.", MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' Saving needs a loaded grid, so loadGrid must have returned rows.
        If GV.RowCount <= 0 Then
            Msg(".لیست خالی است ابتدا بازیابی کنید سپس پس از انتخاب سطرهای موردنظر ثبت موقت فرمایید ", MsgBoxStyle.OkOnly)
            CmdRet.Focus()
            Exit Sub
        End If
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Grid.Enabled = False
        SplitContainer1.Enabled = False

        For X As Integer = 0 To GV.RowCount - 1
            ' IsDataRow skips group rows, so only real records are saved.
            If GV.IsDataRow(X) Then


                ' Each row gets its own transaction. If a later row fails, rows committed before
                ' it stay saved and only the current row is rolled back.
                TS = MyCn.BeginTransaction()
                ' Saving replaces rather than updates: the existing record for the same PCode and
                ' ActionDate is deleted, then the grid row is inserted.
                Dim Sql As String = String.Format("DeLete FROM dbo.P_ActionShifts WHERE PCode={0} and ActionDate = {1} ", GV.GetRowCellValue(X, "PCode"), GV.GetRowCellValue(X, "ActionDate"))

                Dim r As Integer = ExecuteX(Sql, False, 200, False, False, ErrNo + 1, TS)
                ' Only a result below -1 counts as failure, so deleting zero rows is accepted.
                If r < -1 Then GoTo ErrHandler_Renamed

                ' idBase and ShiftTemp go in unquoted, or as NULL when DBNull. ShiftDesc, MinVal
                ' and MaxVal are quoted and escaped, or NULL. DepName is taken from the cell's
                ' display text. Example: ShiftDesc a'b becomes 'a''b'.
                Sql = String.Format("INSERT INTO dbo.P_ActionShifts (PCode, DepId, DepName, idBase,
                                                                       InvCode, InvName, ActionDate, ActionDateStr,
                                                                       ShiftTemp, ShiftDesc, MinVal, 
                                                                       MaxVal) 
                                                           VALUES ({0},{1}, '{2}',{3},{4} ,
                                                                   '{5}',{6}, '{7}', {8}, {9},
                                                                   {10}, {11}) ",
                                                              GV.GetRowCellValue(X, "PCode"), GV.GetRowCellValue(X, "DepId"), QuoteText(GV.GetRowCellDisplayText(X, "DepName")), IIf(IsDBNull(GV.GetRowCellValue(X, "idBase")), "NULL", GV.GetRowCellValue(X, "idBase")),
                                                              GV.GetRowCellValue(X, "InvCode"), QuoteText(GV.GetRowCellValue(X, "InvName")), GV.GetRowCellValue(X, "ActionDate"), QuoteText(GV.GetRowCellValue(X, "ActionDateStr")),
                                                              IIf(IsDBNull(GV.GetRowCellValue(X, "ShiftTemp")), "NULL", GV.GetRowCellValue(X, "ShiftTemp")), IIf(IsDBNull(GV.GetRowCellValue(X, "ShiftDesc")), "NULL", "'" & QuoteText(GV.GetRowCellValue(X, "ShiftDesc")) & "'"), IIf(IsDBNull(GV.GetRowCellValue(X, "MinVal")), "NULL", "'" & QuoteText(GV.GetRowCellValue(X, "MinVal")) & "'"),
                                                              IIf(IsDBNull(GV.GetRowCellValue(X, "MaxVal")), "NULL", "'" & QuoteText(GV.GetRowCellValue(X, "MaxVal")) & "'"))

                r = ExecuteX(Sql, False, 200, False, False, ErrNo + 1, TS)
                If r < -1 Then GoTo ErrHandler_Renamed
                TS.Commit()
            End If
        Next

        Msg(".ثبت انجام شد", MsgBoxStyle.OkOnly)
        Me.Cursor = System.Windows.Forms.Cursors.Default

        Grid.Enabled = True
        SplitContainer1.Enabled = True
        Exit Sub

' Restores the cursor and controls, rolls back the open row transaction, then reports the failure.
ErrHandler_Renamed:
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Grid.Enabled = True
        SplitContainer1.Enabled = True
        If Not TS Is Nothing Then TS.Rollback()

        PushErr("CmdSAve: Can't Complete The Operations!", ErrNo)
        QueryErrors(False)
        CmdSave.Focus()
    End Sub

    ''' <summary>
    ''' Doubles each single quote so a value can sit inside a SQL string literal; callers add the
    ''' surrounding quotes. Nothing and DBNull both become an empty string. Example: it's becomes
    ''' it''s.
    ''' </summary>
    Private Function QuoteText(ByVal value As Object) As String
        Return Convert.ToString(value).Replace("'", "''")
    End Function

End Class
