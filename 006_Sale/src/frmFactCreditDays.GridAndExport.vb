' Handles the invoice status grid GV: it recalculates derived amounts while editing, colors rows
' by balance and delay, offers a receipt lookup on the YTNo column, and exports the grid to Excel
' or PDF. ChkEdit is the shared switch: ChkEdit_CheckedChanged decides which columns can be
' edited, and GV_CustomRowCellEdit recalculates only while it is checked. ChkComboVis refills the
' customer picker ChkDetail from the database, and ChkBarcode shows or hides the second split
' panel.
Imports JMPUB.Pub1
Imports JMPUB.Tools
Imports JMPUB
Imports JMPUB.SQLLib
Imports JMPUB.Message
Imports DevExpress.XtraExport
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository


Partial Public Class frmFactCreditDays
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    ''' <summary>
    ''' The grid raises this whenever it picks an editor for a cell, so it is used to refresh the
    ''' derived columns of the row. The four SetRowCellValue calls must stay in this order because
    ''' each one reads the value the previous one wrote. Example: FactPrice 1000 and FactpriceB 200
    ''' give FactPriceNet 800. RecPrice 300 then gives MandehPrice 500. creditDays 30 and
    ''' RCreditDays 40 give TakhirDays -10.
    ''' </summary>
    Private Sub GV_CustomRowCellEdit(sender As Object, e As DevExpress.XtraGrid.Views.Grid.CustomRowCellEditEventArgs) Handles GV.CustomRowCellEdit
        If ChkEdit.CheckState = CheckState.Checked Then

            ' Only edits to these fields trigger the recalculation, and only for real data rows;
            ' negative handles such as group rows are skipped.
            If (e.Column.FieldName = "creditDays" Or e.Column.FieldName = "RecPrice" Or e.Column.FieldName = "MandePriceCol" Or
            e.Column.FieldName = "TakhirDays") AndAlso e.RowHandle >= 0 AndAlso GV.RowCount > 0 Then
                GV.SetRowCellValue(e.RowHandle, "FactPriceNet", NullCheck(GV.GetRowCellValue(e.RowHandle, "FactPrice"), 0) - NullCheck(GV.GetRowCellValue(e.RowHandle, "FactpriceB"), 0))
                GV.SetRowCellValue(e.RowHandle, "MandehPrice", NullCheck(GV.GetRowCellValue(e.RowHandle, "FactPriceNet"), 0) - NullCheck(GV.GetRowCellValue(e.RowHandle, "RecPrice"), 0))
                GV.SetRowCellValue(e.RowHandle, "TakhirDays", NullCheck(GV.GetRowCellValue(e.RowHandle, "creditDays"), 0) - NullCheck(GV.GetRowCellValue(e.RowHandle, "RCreditDays"), 0))
                ' The rate is the negated txtTakhir percentage when TakhirDays is negative,
                ' otherwise txtTjil. With the row above and txtTakhir = 5, the result is Round(-5
                ' / 100 * 500) = -25. IIf evaluates both branches, so both text boxes must hold
                ' integers for CInt even though only one is used.
                GV.SetRowCellValue(e.RowHandle, "TakhirTajilPrice", Math.Round((IIf(GV.GetRowCellValue(e.RowHandle, "TakhirDays") < 0, CInt(txtTakhir.Text) * -1, CInt(txtTjil.Text)) / 100 * NullCheck(GV.GetRowCellValue(e.RowHandle, "MandehPrice"), 0)), 0))
            End If
        End If

    End Sub

    ''' <summary>
    ''' Only rows that still have a positive MandehPrice are colored. They are orange when
    ''' TakhirDays is negative and misty rose otherwise. A positive BPrice overrides either color
    ''' with red. Rows with zero or negative balance stay white.
    ''' </summary>
    Private Sub GV_RowStyle(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowStyleEventArgs) Handles GV.RowStyle
        If e.RowHandle >= 0 Then
            If NullCheck(GV.GetRowCellValue(e.RowHandle, "MandehPrice"), 0) > 0 Then
                If NullCheck(GV.GetRowCellValue(e.RowHandle, "TakhirDays"), 0) < 0 Then
                    e.Appearance.BackColor = Color.Orange
                Else
                    e.Appearance.BackColor = Color.MistyRose
                End If
                If NullCheck(GV.GetRowCellValue(e.RowHandle, "BPrice"), 0) > 0 Then
                    e.Appearance.BackColor = Color.Red
                End If
            Else
                e.Appearance.BackColor = Color.White
            End If
            ' HighPriority lets this row color take precedence over other appearance settings of
            ' the view.
            e.HighPriority = True
        End If
    End Sub

    ''' <summary>
    ''' Stops with a message when the current user lacks delete permission on documents.
    ''' </summary>
    Private Sub CmdDocDel_Click(sender As Object, e As EventArgs)
        If Not UserDocAcR.IsDel Then
            Msg("اجازه حدف سند نداريد.", MsgBoxStyle.OkOnly)
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Writes the whole GV grid to an .xlsx file chosen by the user, with a right-to-left sheet
    ''' fitted to the page width.
    ''' </summary>
    Private Sub ExpExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExpExcel.Click


        On Error GoTo PROC_ERR

        Dim ERR_M As Integer
        Dim dlg As New SaveFileDialog
        Dim FilePath As String = ""
        ' From here on, a failing statement goes to PROC_ERR.
        On Error GoTo PROC_ERR
        ' Specify a file filter and file title
        dlg.Filter = "Excel files (*.xlsx)|*.xlsx"
        dlg.Title = "ذخیره فایل اکسل"
        dlg.DefaultExt = "xlsx"
        dlg.OverwritePrompt = True
        dlg.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
        dlg.RestoreDirectory = True

        ' Display the file dialog
        If dlg.ShowDialog() = DialogResult.OK Then
            FilePath = dlg.FileName
            ' Get the result of the dialog
            Dim extest As New XlsxExportOptions
            extest.RightToLeftDocument = True
            extest.SheetName = "وضعیت فاکتورها"
            extest.FitToPrintedPageWidth = True
            extest.ExportMode = XlsxExportMode.DifferentFiles
            GV.ExportToXlsx(FilePath, extest)


        End If

        dlg.Dispose()

        ' Keeps the normal path from falling into the error handler below.
        Exit Sub

PROC_ERR:
        ' The error goes first to CheckAdoErr, then to CheckVBErr. A generic message is pushed
        ' only when neither one recognizes it.
        If Not CheckAdoErr(Err, ERR_M, False) AndAlso Not CheckVBErr(ERR_M) Then PushErr("CmdSave: Unknown Error! ", ERR_M)
        QueryErrors(False)
        Cursor = Cursors.Default

    End Sub
    ''' <summary>
    ''' Both print buttons pick a report through ReportId_ before calling ChapCrystal, so ReportId_
    ''' must be set first.
    ''' </summary>
    Private Sub cmdExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdChap.Click
        ReportId_ = 102365
        ChapCrystal(True)
    End Sub

    Private Sub ChapCrystal(ByRef Prev As Boolean)
        On Error GoTo PROC_ERR
        Exit Sub
PROC_ERR:


        Cursor = Cursors.Default
        Dim ERR_M As Integer
        PushErr("CmdChap: Can't Complete The Operations!", ERR_M)
        QueryErrors(False)

    End Sub

    Private Sub CmdChapAward_Click(sender As Object, e As EventArgs) Handles CmdChapAward.Click
        ReportId_ = 102366
        ChapCrystal(True)
    End Sub

    ''' <summary>
    ''' Checking the box restores the form to originalFormwidth and shows the second panel.
    ''' Unchecking collapses the panel but leaves the width as it is.
    ''' </summary>
    Private Sub ChkBarcode_CheckStateChanged(sender As Object, e As EventArgs) Handles ChkBarcode.CheckStateChanged
        If ChkBarcode.Checked Then
            Me.Width = originalFormwidth
            Me.SplitMainer.Panel2Collapsed = False

        Else
            Me.SplitMainer.Panel2Collapsed = True
        End If
    End Sub


    Private Sub ChkComboInv_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkComboInv.EditValueChanged

    End Sub
    ''' <summary>
    ''' Loads the customers of the chosen activity area into ChkDetail.
    ''' </summary>
    Private Sub ChkComboVis_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkComboVis.EditValueChanged

        If ChkComboVis.EditValue Is Nothing Then
            Exit Sub
        End If
        Dim actAreaCode As Long
        ' Only a value that parses as Long reaches the query text. An empty or non-numeric value
        ' leaves ChkDetail unchanged.
        If Not Long.TryParse(ChkComboVis.EditValue.ToString(), actAreaCode) Then
            Exit Sub
        End If
        Dim Strsql As String = String.Format("SELECT   DetailAccCode, DetailAccDesc  FROM A_DetailAccIdent Where DetailAccCode IN (SELECT Cp.CompanyCode from CompanyPersonIdent Cp where Cp.ActArea = {0})  ", actAreaCode)
        Dim DtVisitor As DataTable = JMPUB.SQLLib.SelectX(Strsql, Nothing, "", True, 0, 200, False, False, 3600)
        ' When no customers match, the previous data source stays in ChkDetail.
        If DtVisitor.Rows.Count > 0 Then

            ChkDetail.Properties.DataSource = DtVisitor
            ChkDetail.Properties.PopulateViewColumns()
            ChkDetail.Properties.ValueMember = "DetailAccCode"
            ChkDetail.Properties.DisplayMember = "DetailAccDesc"

            ' Captions are set by position, so they depend on the SELECT listing DetailAccCode
            ' before DetailAccDesc.
            ChkDetail.Properties.View.Columns.Item(0).Caption = "کد"
            ChkDetail.Properties.View.Columns.Item(1).Caption = "نام مشتری"
        End If
    End Sub
    ''' <summary>
    ''' When a YTNo cell enters edit mode, its editor becomes a lookup listing the receipt and
    ''' payment items whose joined BaseYear, BaseTypeNo and BaseNo equal the cell text.
    ''' </summary>
    Private Sub GV_CustomRowCellEditForEditing(sender As Object, e As DevExpress.XtraGrid.Views.Grid.CustomRowCellEditEventArgs) Handles GV.CustomRowCellEditForEditing
        If e.RowHandle >= 0 Then
            If e.Column.FieldName Is "YTNo" Then
                Me.Cursor = Cursors.WaitCursor

                ' Each amount is signed -1 when 2*DevID + 3*lastStatus is 32 or 42, otherwise +1.
                ' CreditDays is then the signed RowPrice times CreditDays divided by the signed
                ' RowPrice, with a divisor of 1 when the price is zero, and rounded. Example:
                ' RowPrice 500 and CreditDays 20 give 500*20/500 = 20; RowPrice 0 gives 0/1 = 0.
                ' Single quotes in the cell value are doubled so they stay inside the SQL literal.
                Dim strsql As String = String.Format("SELECT CONCAT( RI.BaseYear,RI.BaseTypeNo,RI.BaseNo) AS YTNo,DT.DevName + ' - ' + RST.StatusName AS DevName,R.ReceiveNo,R.CheqNo,R.Account, " &
                    " ROUND(((CASE WHEN 2* R.DevID + 3*R.lastStatus  IN (32,42) THEN -1 ELSE  1 END ) * RI.RowPrice * RI.CreditDays) / CASE WHEN ((CASE WHEN 2 * R.DevID + 3 * R.lastStatus IN (32, 42) THEN -1  ELSE 1 END) " &
                    "* RI.RowPrice) <> 0 THEN ((CASE WHEN 2* R.DevID + 3*R.lastStatus  IN (32,42) THEN -1 ELSE   1 END ) * RI.RowPrice) else 1 end , 0) AS CreditDaysReal ,R.StrReceiveDate " &
                    ",R.ReceiveDate ,R.CheqDate, R.StrCheqDate,((CASE WHEN 2* R.DevID + 3*R.lastStatus  IN (32,42) THEN -1 ELSE   1 END ) * RI.RowPrice) AS RowPrice, " &
                    " ROUND(((CASE WHEN 2* R.DevID + 3*R.lastStatus  IN (32,42) THEN -1 ELSE  1 END ) * RI.RowPrice * RI.CreditDays) / CASE WHEN ((CASE WHEN 2 * R.DevID + 3 * R.lastStatus IN (32, 42) THEN -1 " &
                    " ELSE 1 END) * RI.RowPrice) <> 0 THEN ((CASE WHEN 2* R.DevID + 3*R.lastStatus  IN (32,42) THEN -1 ELSE   1 END ) * RI.RowPrice) else 1 end , 0) AS CreditDays " &
                    " FROM RecPayItem RI WITH(NOLOCK) INNER JOIN RecPay R WITH(NOLOCK) ON RI.idRP = R.idRP inner join R_Device DT ON R.DevID = DT.DevId LEFT OUTER JOIN R_StatusType RST ON  R.DevID =" &
                    " RST.DevId AND R.lastStatus = RST.StatusCode  WHERE  CONCAT( RI.BaseYear,RI.BaseTypeNo , RI.BaseNo) ='{0}' ", Convert.ToString(e.CellValue).Replace("'", "''"))

                Dim dtRec As DataTable = JMPUB.SQLLib.SelectX(strsql, Nothing, "", True, 0, 200, False, False, 3600)
                ' Both branches clear the data source and then bind dtRec, so an empty result
                ' still removes the rows of a previous YTNo. The dropdown is made read-only only
                ' when rows were found.
                If dtRec.Rows.Count > 0 Then
                    ReposGridRec.DataSource = Nothing
                    ReposGridRec.DataSource = dtRec
                    RepositoryItemGridLookUpEdit1View.OptionsBehavior.Editable = False
                    RepositoryItemGridLookUpEdit1View.BestFitColumns()

                Else
                    ReposGridRec.DataSource = Nothing
                    ReposGridRec.DataSource = dtRec
                    End If
                e.RepositoryItem = ReposGridRec
                Me.Cursor = Cursors.Default

            End If
            End If
    End Sub
    ''' <summary>
    ''' Closes the form only after the user confirms.
    ''' </summary>
    Private Sub Command2_Click(sender As Object, e As EventArgs) Handles Command2.Click
        If MsgBox("مطمین هستید", MsgBoxStyle.YesNo, "توجه") = vbNo Then
            Exit Sub
        End If
        Me.Close()

    End Sub
    Private Sub ExpWord_Click(sender As Object, e As EventArgs) Handles ExpWord.Click
End Sub


    ''' <summary>
    ''' Exports MGrid's main GridView to a PDF file, titled and set to open the print dialog when
    ''' the file is opened.
    ''' </summary>
    Private Sub cmdPdf_Click(sender As Object, e As EventArgs) Handles cmdPdf.Click
        Dim view As DevExpress.XtraGrid.Views.Grid.GridView = MGrid.MainView
        Dim ERR_M As Integer
        If view IsNot Nothing Then
            Dim dlg As New SaveFileDialog()
            dlg.Title = "وضعیت فاکتورها"
            Dim FilePath As String = ""
            ' Specify a file filter and file title
            dlg.Filter = "pdf files (*.pdf)|*.pdf"
            dlg.Title = "ذخیره فایل pdf"
            dlg.DefaultExt = "pdf"
            dlg.OverwritePrompt = True
            dlg.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
            dlg.RestoreDirectory = True

            ' Display the file dialog
            If dlg.ShowDialog() = DialogResult.OK Then
                FilePath = dlg.FileName
                ' Get the result of the dialog
                Dim extest As New PdfExportOptions
                extest.NeverEmbeddedFonts = True
                extest.ShowPrintDialogOnOpen = True
                extest.DocumentOptions.Title = "وضعیت فاکتورها"
                extest.DocumentOptions.Subject = "وضعیت فاکتورها"
                ' Auto width is turned off during the export so columns keep their own widths
                ' instead of being squeezed to the page, and it is turned back on afterwards.
                view.OptionsView.ColumnAutoWidth = False
                view.ExportToPdf(dlg.FileName, extest)
                view.OptionsView.ColumnAutoWidth = True
            End If

            dlg.Dispose()
            Exit Sub
        End If

        ' Reached only when MGrid has no main view.
        If Not CheckAdoErr(Err, ERR_M, False) AndAlso Not CheckVBErr(ERR_M) Then PushErr("CmdSave: Unknown Error! ", ERR_M)
        QueryErrors(False)
        Cursor = Cursors.Default
    End Sub


    ''' <summary>
    ''' Every print or export of GV is laid out in landscape.
    ''' </summary>
    Private Sub GV_PrintInitialize(sender As Object, e As DevExpress.XtraGrid.Views.Base.PrintInitializeEventArgs) Handles GV.PrintInitialize
        Dim pss As PrintingSystemBase = TryCast(e.PrintingSystem, PrintingSystemBase)
        pss.PageSettings.Landscape = True
    End Sub

    ''' <summary>
    ''' In edit mode, YTNo, creditDays, RecPrice and MandehPrice are the only editable columns.
    ''' Otherwise only YTNo stays editable, so its receipt lookup can still be opened.
    ''' </summary>
    Private Sub ChkEdit_CheckedChanged(sender As Object, e As EventArgs) Handles ChkEdit.CheckedChanged
        If ChkEdit.Checked Then
            For i = 0 To GV.Columns.Count - 1
                If GV.Columns(i).FieldName = "YTNo" Or GV.Columns(i).FieldName = "creditDays" Or GV.Columns(i).FieldName = "RecPrice" Or GV.Columns(i).FieldName = "MandehPrice" Then
                    GV.Columns(i).OptionsColumn.AllowEdit = True
                Else
                    GV.Columns(i).OptionsColumn.AllowEdit = False
                End If
            Next

        Else
            For i = 0 To GV.Columns.Count - 1
                If GV.Columns(i).FieldName = "YTNo" Then
                    GV.Columns(i).OptionsColumn.AllowEdit = True
                Else
                    GV.Columns(i).OptionsColumn.AllowEdit = False
                End If
            Next
        End If

    End Sub
End Class
