' Partial code for the form's grid and toolbar. It keeps each GV row's total in step with its
' price columns, and shows a credit-days summary derived from two column totals. It also handles
' copy and paste through the clipboard, export of the grid to an Excel file, and selection of the
' report id used for printing. Other handlers cover permission checks, the side panel toggle, the
' close confirmation, and lookups into GRDBHeader when the base-number boxes lose focus.
Option Strict Off
Option Explicit On

Imports JMPUB.Tools
Imports JMPUB.SQLLib
Imports JMPUB.Message
Imports JMPUB.Pub1
Imports DevExpress.XtraPrinting
Imports DevExpress.Utils
Partial Public Class frmVisPorsant
    Inherits C1.Win.C1Ribbon.C1RibbonForm

#Region "زلوزاليزر"

    ''' <summary>
    ''' Whenever GV asks for an editor for one of the listed price columns on a data row, PSumPrice
    ''' is rebuilt as the sum of sixteen price fields, with null counted as 0, and copied into
    ''' PTotalPrice. GoodIncCount triggers the rebuild but is not part of the sum. For example,
    ''' AVPrice 100, PSalePrice 50 and the rest empty give PSumPrice 150 and PTotalPrice 150.
    ''' </summary>
    Private Sub GV_CustomRowCellEdit(sender As Object, e As DevExpress.XtraGrid.Views.Grid.CustomRowCellEditEventArgs) Handles GV.CustomRowCellEdit
        If e.Column.FieldName = "AVPrice" Or e.Column.FieldName = "PSalePrice" _
            Or e.Column.FieldName = "PRecPrice" Or e.Column.FieldName = "PaPrice" _
            Or e.Column.FieldName = "PCustCarePrice" Or e.Column.FieldName = "CustIncPrice" _
            Or e.Column.FieldName = "PGoodCarePrice" Or e.Column.FieldName = "GoodIncCount" _
            Or e.Column.FieldName = "GoodIncPrice" Or e.Column.FieldName = "PNimPrice" Or e.Column.FieldName = "PTkPrice" Or e.Column.FieldName = "PTJPrice" Or e.Column.FieldName = "PWSPrice" _
            Or e.Column.FieldName = "PRetSalePrice" Or e.Column.FieldName = "PTakidPrice" Or e.Column.FieldName = "VjPrice" Or e.Column.FieldName = "AlPrice" Then
            ' Negative handles are not data rows, so nothing is written for them.
            If Not e.RowHandle < 0 Then
                GV.SetRowCellValue(e.RowHandle, "PSumPrice", NullCheck(GV.GetRowCellValue(e.RowHandle, "AVPrice"), 0) + NullCheck(GV.GetRowCellValue(e.RowHandle, "PSalePrice"), 0) + NullCheck(GV.GetRowCellValue(e.RowHandle, "PRecPrice"), 0) + NullCheck(GV.GetRowCellValue(e.RowHandle, "PaPrice"), 0) + NullCheck(GV.GetRowCellValue(e.RowHandle, "PCustCarePrice"), 0) + NullCheck(GV.GetRowCellValue(e.RowHandle, "CustIncPrice"), 0) + NullCheck(GV.GetRowCellValue(e.RowHandle, "PGoodCarePrice"), 0) + NullCheck(GV.GetRowCellValue(e.RowHandle, "GoodIncPrice"), 0) + NullCheck(GV.GetRowCellValue(e.RowHandle, "PNimPrice"), 0) + NullCheck(GV.GetRowCellValue(e.RowHandle, "PTkPrice"), 0) + NullCheck(GV.GetRowCellValue(e.RowHandle, "PTJPrice"), 0) + NullCheck(GV.GetRowCellValue(e.RowHandle, "PWSPrice"), 0) + NullCheck(GV.GetRowCellValue(e.RowHandle, "PRetSalePrice"), 0) + NullCheck(GV.GetRowCellValue(e.RowHandle, "PTakidPrice"), 0) + NullCheck(GV.GetRowCellValue(e.RowHandle, "VjPrice"), 0) + NullCheck(GV.GetRowCellValue(e.RowHandle, "AlPrice"), 0))
                GV.SetRowCellValue(e.RowHandle, "PTotalPrice", NullCheck(GV.GetRowCellValue(e.RowHandle, "PSumPrice"), 0))
            End If
        End If
    End Sub

    ''' <summary>
    ''' The panel's buttons are told apart only by their caption text.
    ''' </summary>
    Private Sub OnButtonClick(sender As Object, e As DevExpress.XtraBars.Docking2010.ButtonEventArgs) Handles WindowsUIButtonPanel1.ButtonClick
        If e.Button.Properties.Caption = "Copy" Then
            GV.CopyToClipboard()
        End If
        If e.Button.Properties.Caption = "Paste" Then
            ' Slots are indexed by column position, with one slot for each grid column. Each
            ' slot holds the field name of a column that was read-only before the paste.
            Dim FieldName(GV.Columns.Count - 1) As String
            ' Read-only columns are unlocked for the paste, and their names are recorded so that
            ' only those columns are locked again afterwards.
            For i As Integer = 0 To GV.Columns.Count - 1
                If GV.Columns.Item(i).OptionsColumn.ReadOnly = True Then
                    GV.Columns.Item(i).OptionsColumn.ReadOnly = False
                    FieldName(i) = GV.Columns.Item(i).FieldName
                End If
            Next
            GV.PasteFromClipboard()
            ' The pasted values are committed to the row while every column is still writable.
            GV.UpdateCurrentRow()
            ' A column is locked again when its slot matches its field name, so columns that were
            ' writable before the paste stay writable.
            For i As Integer = 0 To GV.Columns.Count - 1
                If FieldName(i) = GV.Columns.Item(i).FieldName Then
                    GV.Columns.Item(i).OptionsColumn.ReadOnly = True
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Checks the user's delete permission in UserDocAcR and shows a message when it is denied.
    ''' </summary>
    Private Sub CmdDocDel_Click(sender As Object, e As EventArgs) Handles CmdDocDel.Click
        If UserDocAcR.IsDel = False Then
            Msg("اجازه حدف سند نداريد.", MsgBoxStyle.OkOnly)
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Checks the user's write permission in UserDocAcR and shows a message when it is denied.
    ''' </summary>
    Private Sub CmdDocIns_Click(sender As Object, e As EventArgs) Handles CmdDocIns.Click
        If UserDocAcR.IsWrite = False Then
            Msg("اجازه ثبت سند نداريد.", MsgBoxStyle.OkOnly)
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' The CreditDays footer shows the EstemhalPrice total divided by the SalePrice total, rounded
    ''' to a whole number. For example, 300000 / 10000 gives 30. When the SalePrice total is 0 or
    ''' null, no value is set.
    ''' </summary>
    Private Sub GV_CustomSummaryCalculate(sender As Object, e As DevExpress.Data.CustomSummaryEventArgs) Handles GV.CustomSummaryCalculate
        Dim item As DevExpress.XtraGrid.GridSummaryItem = CType(e.Item, DevExpress.XtraGrid.GridSummaryItem)
        If item.FieldName = "CreditDays" Then
            If NullCheck(GV.Columns("SalePrice").SummaryItem.SummaryValue, 0) <> 0 Then
                e.TotalValue = Math.Round(GV.Columns("EstemhalPrice").SummaryItem.SummaryValue / GV.Columns("SalePrice").SummaryItem.SummaryValue, 0)
            End If
        End If
    End Sub

    Private Sub ExpExcel_Click(sender As Object, e As EventArgs) Handles ExpExcel.Click
        On Error GoTo Err_Renamed
        Dim ErrNo As Integer
        Dim savedia As SaveFileDialog = New SaveFileDialog
        Dim filename As String = ""
        ' From here on, errors also go to the handler below.
        On Error GoTo Err_Renamed
        savedia.Filter = "Excel files (*.xlsx)|*.xlsx"
        savedia.Title = "ذخیره فایل اکسل"
        savedia.DefaultExt = "xlsx"
        savedia.OverwritePrompt = True
        savedia.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
        savedia.RestoreDirectory = True

        If savedia.ShowDialog() = DialogResult.OK Then
            filename = savedia.FileName
            ' The workbook is written right-to-left on one sheet named TaminDocs, scaled to the
            ' printed page width.
            Dim Opt As New XlsxExportOptions
            Opt.RightToLeftDocument = True
            Opt.SheetName = "TaminDocs"
            Opt.FitToPrintedPageWidth = True
            Opt.ExportMode = XlsxExportMode.DifferentFiles
            GV.ExportToXlsx(filename, Opt)
        End If
        ' The dialog is disposed only on the normal path. The error path below skips this step.
        savedia.Dispose()
        Exit Sub
' Err goes first to CheckAdoErr, then ErrNo goes to CheckVBErr. A generic entry is pushed only
' when both return False. QueryErrors runs in every case, and the cursor is reset.
Err_Renamed:
        If Not CheckAdoErr(Err, ErrNo, False) Then
            If Not CheckVBErr(ErrNo) Then
                Call PushErr("CmdSave: Unknown Error! ", ErrNo)
            End If
        End If
        QueryErrors(False)
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub ExpWord_Click(sender As Object, e As EventArgs) Handles ExpWord.Click

    End Sub

    ''' <summary>
    ''' Each print button stores its own report id in the shared JMPUB.mduRS.ReportId_ before
    ''' calling ChapCrystal.
    ''' </summary>
    Private Sub cmdExport_Click(sender As Object, e As EventArgs) Handles cmdChap.Click
        JMPUB.mduRS.ReportId_ = 102365
        ChapCrystal(True)
    End Sub
    Private Sub ChapCrystal(ByRef Prev As Boolean)
        On Error GoTo Err_Renamed
        Dim ErrNo As Integer
        Exit Sub
' On error, the cursor is reset, a fixed message is pushed with ErrNo, and the error queue is
' shown.
Err_Renamed:
        Me.Cursor = Cursors.Default
        Call PushErr("CmdChap: Can't Complete The Operations!", ErrNo)
        QueryErrors(False)
    End Sub

    Private Sub CmdChapAward_Click(sender As Object, e As EventArgs) Handles CmdChapAward.Click
        JMPUB.mduRS.ReportId_ = 102366
        ChapCrystal(True)
    End Sub

    ''' <summary>
    ''' Checking the box restores the form to originalFormwidth and shows the second split panel.
    ''' GvAein's columns are best-fitted only when the grid has a data source. Unchecking the box
    ''' collapses the panel.
    ''' </summary>
    Private Sub ChkBarcode_CheckStateChanged(sender As Object, e As EventArgs) Handles ChkBarcode.CheckStateChanged
        If ChkBarcode.Checked = True Then
            Me.Width = originalFormwidth
            SplitMainer.Panel2Collapsed = False
            If GvAein.DataSource IsNot Nothing Then
                GvAein.BestFitColumns()
            End If
        Else
            SplitMainer.Panel2Collapsed = True
        End If
    End Sub
    Private Sub Command2_Click(sender As Object, e As EventArgs) Handles Command2.Click
        ' The form closes only after the user confirms. Answering No leaves it open.
        If MsgBox("مطمین هستید", MsgBoxStyle.YesNo, "توجه") = MsgBoxResult.No Then
            Exit Sub
        End If
        Me.Close()
    End Sub

    Private Sub txtRDBaseNo_Leave(sender As Object, e As EventArgs) Handles txtRDBaseNo.Leave
        Dim rs As DataTable

        ' Val then CLng turns non-numeric text into 0. Note that the placeholders are in the order
        ' {0}, {2}, {1}, so TypeNo comes from argument 2 and RDBaseNo from argument 1.
        rs = SelectX(String.Format("SELECT GB.InvCode,I.InvName,GB.Desc1 FROM GRDBHeader GB inner join Inventory I ON GB.InvCode = I.InvCode WHERE financYear ='{0}' And TypeNo = {2} And RDBaseNo ={1} ", Replace(txtFinancyear.Text, "'", "''"), CLng(Val(txtRDBaseNo.Text)), CLng(Val(txtTypeNo.Text))), Nothing, "", True, 0, 200, False, False, 3600)

        ' Only the first matching row fills the name and description boxes. When nothing matches,
        ' both boxes keep their current text.
        If rs.Rows.Count > 0 Then
            TxtInvName.Text = rs.Rows(0).Item("InvName")
            txtNimeMah.Text = rs.Rows(0).Item("Desc1")
            rs.Dispose()
        End If
    End Sub

    Private Sub txtTakidRDBaseNo_Leave(sender As Object, e As EventArgs) Handles txtTakidRDBaseNo.Leave
        Dim rs As DataTable

        ' This lookup only tests whether the header exists. Nothing from the row is copied into
        ' the form.
        rs = SelectX(String.Format("SELECT * FROM GRDBHeader GB  WHERE financYear ='{0}' And TypeNo = {2} And RDBaseNo ={1} ", Replace(txtFinancyear.Text, "'", "''"), CLng(Val(txtTakidRDBaseNo.Text)), CLng(Val(txtTakidTypeNo.Text))), Nothing, "", True, 0, 200, False, False, 3600)

        If rs.Rows.Count = 0 Then
            Msg("اطلاعات کالای تاکیدی فوق یافت نشد", MsgBoxStyle.OkOnly)
        End If
    End Sub

#End Region

End Class
