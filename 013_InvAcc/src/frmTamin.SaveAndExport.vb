' Saves, exports and prints the monthly repayment rows shown in grid GV for one year, month and
' branch. Saving checks the inputs and asks before replacing rows already stored for that month.
' It can also delete the financial document built from those rows. It then deletes and re-inserts
' the rows in one transaction on MyCn. Changes to the month or year keep the from/to date boxes in
' step, and those dates are stored with every row. The print buttons set ReportId_ and then filter
' the report on the same year, month and branch key.
Imports JMPUB.Pub1
Imports JMPUB.Message
Imports JMPUB.Tools
Imports JMPUB.SQLLib
Imports JMPUB.mduRS

Partial Public Class frmTamin
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    ''' <summary>
    ''' A failure at any database step jumps to CmdSAveErr, which rolls back the open transaction.
    ''' The document delete, the row delete and every insert are therefore kept or discarded
    ''' together.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Dim ErrNo% = 0
        Dim RetVal%
        Dim trn As SqlClient.SqlTransaction

        ' Checks the write permission first, before any input is read or any query is sent.
        If Not UserAcR.IsWrite Then
            Msg("اجازه ثبت نداريد.")
            Exit Sub
        End If

        If txtFinancyear.Text = "" Then
            Msg(".سال را وارد كنيد")
            txtFinancyear.Focus()
            Exit Sub
        End If
        If CmbFeeType.Text = "" Then
            Msg(".نوع قیمت را وارد كنيد")
            CmbFeeType.Focus()
            Exit Sub
        End If
        If CMbMonth.Text = "" Then
            Msg(".ماه را وارد كنيد")
            CMbMonth.Focus()
            Exit Sub
        End If
        If CmbCompany.SelectedIndex = -1 Then
            Msg("شعبه مشخص نشده است")
            CmbCompany.Focus()
            Exit Sub
        End If
        ' An empty grid stops here, so saving can never just delete a month's rows without putting
        ' new ones in their place.
        If GV.RowCount <= 0 Then
            Msg(".لیست خالی است ابتدا بازیابی کنید سپس پس از انتخاب سطرهای موردنظر ثبت موقت فرماییددر انتها سند مالی ثبت گردد ")
            CmdRet.Focus()
            Exit Sub
        End If

        ' Every row must have a SaleAmount above zero, and a blank cell counts as 0. The first bad
        ' row stops the save and gets focus, and nothing has been written yet at that point.
        For i = 0 To GV.RowCount - 1
            If NullCheck(GV.GetRowCellDisplayText(i, "SaleAmount"), 0) <= 0 Then
                Msg(" مقدار صحیح وارد گردد ثبت انجام نشد")
                GV.FocusedRowHandle = i
                GV.FocusedColumn = GV.Columns("SaleAmount")
                Exit Sub
            End If
        Next

        ' The month number is the combo index plus one, so index 0 is month 1. Year, month and
        ' branch (GID) form the key that the later delete, the inserts and the report filter all
        ' use.
        Dim Stml = String.Format("SELECT * FROM dbo.B_BuzPardakht WHERE FinancYear='{0}' and Month = {1} AND GID ={2}", txtFinancyear.Text.Replace("'", "''"), CMbMonth.SelectedIndex + CDbl(1.ToString), CmbCompany.SelectedValue)
        Dim dt = SelectX(Stml, Nothing, "", True, 0, 200, False, False, 3600)
        ' An existing month needs a Yes before it is replaced. Answering No leaves the stored rows
        ' untouched.
        If dt.Rows.Count > 0 Then
            If Msg("برای ماه فوق اطلاعات بازپرداخت موجود است برای جایگزین شدن مطمئن هستید؟ ", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                Exit Sub
            Else
                ' Only the first existing row's TempDocNo is checked. When it holds a value, the
                ' rows already have a financial document, and a second confirmation is needed.
                If Not IsDBNull(dt.Rows(0)("TempDocNo")) Then
                    If Msg("برای ماه فوق اطلاعات بازپرداخت موجود است وسند مالی بر اساس آن موجود است برای جایگزین شدن مطمئن هستید؟ ", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        ' The transaction starts here so that deleting the document through
                        ' A_spDeleteDoc is rolled back if the row replacement below fails.
                        trn = MyCn.BeginTransaction  'Start A New Trans.
                        ' A TempDocNo that is not numeric goes to the error path, and the new
                        ' transaction is rolled back there.
                        If Not IsNumeric(dt.Rows(0)("TempDocNo")) Then GoTo CmdSAveErr

                        Stml = String.Format("dbo.A_spDeleteDoc @FinancYear = '{0}'  , @TempDocNo = {1}", txtFinancyear.Text.Replace("'", "''"), dt.Rows(0)("TempDocNo"))
                        RetVal = ExecuteX(Stml, False, 200, False, False, ErrNo + 1, trn)
                        ' A result below -1 from ExecuteX is treated as failure. The same test
                        ' follows every statement in this method.
                        If RetVal < -1 Then GoTo CmdSAveErr
                    Else
                        Exit Sub
                    End If
                End If
            End If
        End If

        ' The grid and the split panel are disabled while the statements run, and both the success
        ' path and the error path re-enable them.
        Cursor = Cursors.WaitCursor
        MGrid.Enabled = False
        SplitMain.Enabled = False
        ' Reuses the transaction begun for the document delete when there is one, so only one
        ' transaction is ever open here.
        If trn Is Nothing Then trn = MyCn.BeginTransaction  'Start A New Trans.

        ' Removing the month's old rows before inserting means a save fully replaces the month.
        ' Rows removed from the grid do not survive.
        Stml = String.Format("DeLete FROM dbo.B_BuzPardakht WHERE FinancYear='{0}' and Month = {1} AND GID ={2}", txtFinancyear.Text.Replace("'", "''"), CMbMonth.SelectedIndex + 1, CmbCompany.SelectedValue)
        RetVal = ExecuteX(Stml, False, 200, False, False, ErrNo + 1, trn)
        If RetVal < -1 Then GoTo CmdSAveErr

        For R = 0 To GV.RowCount - 1

            ' One INSERT per grid row. Text columns take the cell's display text with single
            ' quotes doubled. When that text is null, a fixed default label is used. Numeric cells
            ' default to 0. SaleAmount is written as is, because it was already checked above.
            ' FromDate and ToDate come from the date boxes.
            Stml = String.Format("INSERT INTO dbo.B_BuzPardakht (GId,FinancYear, Month, GoodCode, 
                                                                   SaleAmount,JAmount,AwardStatus, BuyFee, SaleFee, SalePrice, 
                                                                   TakhEzaAmount,PriceTakhType, TakhPrice, MoshPer,PriceMoshType,
                                                                    MoshPrice, GhabelPrice, CreditDays,CreditDaysSale, BarzPrice,JPrice,
                                                                   EstemhalPrice,SaleAmountNo,SalePriceNo,JAmountNo,JPriceNo,TaxPrice,BuyStatusName,FromDate,ToDate) 
                                                           VALUES ({0},'{1}', {2},'{3}',
                                                                   {4}  ,{5},'{6}', {7}, {8}, {9},
                                                                   {10}, '{11}', {12}, {13}, '{14}', 
                                                                   {15},{16},{17},{18},{19},{20},
                                                                   {21},{22},{23},{24},{25},{26},'{27}','{28}','{29}') ",
                                                          CmbCompany.SelectedValue, _
                                                          txtFinancyear.Text.Replace("'", "''"), _
                                                          CMbMonth.SelectedIndex + CDbl(1.ToString), _
                                                          Replace(GV.GetRowCellDisplayText(R, "GoodCode"), "'", "''"), _
                                                         GV.GetRowCellValue(R, "SaleAmount"), _
                                                          Val(NullCheck(GV.GetRowCellValue(R, "JAmount"), 0)), _
                                                           Replace(CStr(NullCheck(GV.GetRowCellDisplayText(R, "AwardStatus"), "نوع جایزه")), "'", "''"), _
                                                           Val(NullCheck(GV.GetRowCellValue(R, "BuyFee"), 0)), _
                                                            Val(NullCheck(GV.GetRowCellValue(R, "SaleFee"), 0)), _
                                                             NullCheck(GV.GetRowCellValue(R, "SalePrice"), 0), _
                                                            NullCheck(GV.GetRowCellValue(R, "TakhEzaAmount"), 0), _
                                                           Replace(CStr(NullCheck(GV.GetRowCellDisplayText(R, "PriceTakhType"), "نوع تخفیف ")), "'", "''"), _
                                                            NullCheck(GV.GetRowCellValue(R, "TakhPrice"), 0), _
                                                            NullCheck(GV.GetRowCellValue(R, "MoshPer"), 0), _
                                                           Replace(CStr(NullCheck(GV.GetRowCellDisplayText(R, "PriceMoshType"), "نوع قیمت")), "'", "''"), _
                                                          NullCheck(GV.GetRowCellValue(R, "MoshPrice"), 0), _
                                                            NullCheck(GV.GetRowCellValue(R, "GhabelPrice"), 0), _
                                                             NullCheck(GV.GetRowCellValue(R, "CreditDays"), 0), _
                                                           NullCheck(GV.GetRowCellValue(R, "CreditDaysSale"), 0), _
                                                            NullCheck(GV.GetRowCellValue(R, "BarzPrice"), 0), _
                                                            NullCheck(GV.GetRowCellValue(R, "JPrice"), 0), _
                                                            NullCheck(GV.GetRowCellValue(R, "EstemhalPrice"), 0), _
                                                             NullCheck(GV.GetRowCellValue(R, "SaleAmountNo"), 0), _
                                                             NullCheck(GV.GetRowCellValue(R, "SalePriceNo"), 0), _
                                                             NullCheck(GV.GetRowCellValue(R, "JAmountNo"), 0), _
                                                             NullCheck(GV.GetRowCellValue(R, "JPriceNo"), 0), _
                                                              NullCheck(GV.GetRowCellValue(R, "TaxPrice"), 0), _
                                                             Replace(CStr(NullCheck(GV.GetRowCellDisplayText(R, "BuyStatusName"), "نوع خرید")), "'", "''"), _
                                                             TxtFdate.Text.Replace("'", "''"), TxtTdate.Text.Replace("'", "''"))
            RetVal = ExecuteX(Stml, False, 200, False, False, ErrNo + 1, trn)
            If RetVal < -1 Then GoTo CmdSAveErr
        Next
        ' Commits only after every row has been inserted. An earlier failure never reaches this
        ' line.
        trn.Commit()

        Msg(".ثبت انجام شد")
        Cursor = Cursors.Default
        MGrid.Enabled = True
        SplitMain.Enabled = True
        Exit Sub

' Restores the cursor and the controls, undoes the transaction if one was begun, and then reports
' the queued errors.
CmdSAveErr:
        Cursor = Cursors.Default
        MGrid.Enabled = True
        SplitMain.Enabled = True
        If Not trn Is Nothing Then
            trn.Rollback()
        End If
        PushErr("CmdSAve: Can't Complete The Operations!", ErrNo)
        QueryErrors(False)
        cmdSave.Focus()
    End Sub

    Private Sub CMbMonth_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMbMonth.SelectedIndexChanged
        ' Builds the month's date range. Index 2 gives month 3, written "03". The start day is
        ' "01". The end day is "31" for months 1 to 6, "30" for months 7 to 11 and "29" for month
        ' 12. The month text is added straight after the year text.
        Dim _Datefrom As String = txtFinancyear.Text & IIf(CMbMonth.SelectedIndex + 1 < 10, "0", "") & CMbMonth.SelectedIndex + 1 & "/" & "01"
        Dim _Dateto As String = txtFinancyear.Text & IIf(CMbMonth.SelectedIndex + 1 < 10, "0", "") & CMbMonth.SelectedIndex + 1 & "/" & IIf((CMbMonth.SelectedIndex + 1 < 7), "31", IIf((CMbMonth.SelectedIndex + 1 < 12), "30", "29"))

        TxtFdate.Text = _Datefrom
        TxtTdate.Text = _Dateto
        TxtFdate.Text = _Datefrom
        TxtTdate.Text = _Dateto

    End Sub

    Private Sub CmdDocDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdDocDel.Click
        If Not UserDocAcR.IsDel Then
            Msg("اجازه حدف سند نداريد.")
            Exit Sub
        End If
    End Sub

    Private Sub CmdDocIns_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdDocIns.Click
        If Not UserDocAcR.IsWrite Then
            Msg("اجازه ثبت سند نداريد.")
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' The CreditDays footer is not a plain sum. It is the EstemhalPrice total divided by the
    ''' SalePrice total, rounded to a whole number. For example, totals of 3,000,000 and 100,000
    ''' give 30. A zero or null SalePrice total gives 0 instead of dividing.
    ''' </summary>
    Private Sub GV_CustomSummaryCalculate(ByVal sender As System.Object, ByVal e As DevExpress.Data.CustomSummaryEventArgs) Handles GV.CustomSummaryCalculate
        Dim item As DevExpress.XtraGrid.GridSummaryItem = CType(e.Item, DevExpress.XtraGrid.GridSummaryItem)
        If item.FieldName = "CreditDays" Then
            If NullCheck(GV.Columns("SalePrice").SummaryItem.SummaryValue, 0) <> 0 Then
                e.TotalValue = Math.Round(GV.Columns("EstemhalPrice").SummaryItem.SummaryValue / GV.Columns("SalePrice").SummaryItem.SummaryValue, 0)
            Else
                e.TotalValue = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' Writes the grid to an xlsx file chosen by the user, as a right-to-left sheet fitted to page
    ''' width. Cancelling the dialog writes nothing.
    ''' </summary>
    Private Sub ExpExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExpExcel.Click
        On Error GoTo CmdSaveErr
        Dim ErrNo As Integer

        Dim saveFileDialog As New SaveFileDialog
        Dim fileName = ""

        saveFileDialog.Filter = "Excel files (*.xlsx)|*.xlsx"
        saveFileDialog.Title = "ذخیره فایل اکسل"
        saveFileDialog.DefaultExt = "xlsx"
        saveFileDialog.OverwritePrompt = True
        saveFileDialog.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
        saveFileDialog.RestoreDirectory = True
        If saveFileDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            fileName = saveFileDialog.FileName
            Dim options As New DevExpress.XtraPrinting.XlsxExportOptions()
            options.RightToLeftDocument = DevExpress.Utils.DefaultBoolean.True
            options.SheetName = "TaminDocs"
            options.FitToPrintedPageWidth = True
            options.ExportMode = DevExpress.XtraPrinting.XlsxExportMode.SingleFilePageByPage
            GV.ExportToXlsx(fileName, options)
        End If
        saveFileDialog.Dispose()
        Exit Sub

CmdSaveErr:
        ' Errors are first checked as ADO errors, then as VB errors. Only when neither check
        ' claims the error is a generic message pushed.
        If Not CheckAdoErr(Err, ErrNo, False) Then
            If Not CheckVBErr(ErrNo) Then
                PushErr("CmdSave: Unknown Error! ", ErrNo)
            End If
        End If
        QueryErrors(False)
        Cursor = Cursors.Default
    End Sub

    Private Sub ExpWord_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExpWord.Click
        On Error GoTo CmdSaveErr
        Dim ErrNo As Integer

        Dim saveFileDialog As New SaveFileDialog
        Dim fileName = ""

        saveFileDialog.Filter = "Excel files (*.Docx)|*.Docx"
        saveFileDialog.Title = "ذخیره فایل ورد"
        saveFileDialog.DefaultExt = "Docx"
        saveFileDialog.OverwritePrompt = True
        saveFileDialog.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
        saveFileDialog.RestoreDirectory = True
        If saveFileDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            fileName = saveFileDialog.FileName
            Dim options As New DevExpress.XtraPrinting.DocxExportOptions()
            ' The document title is built from the branch, year and month as shown in the combos,
            ' so it matches the exported rows only if the combos are not changed after loading.
            options.DocumentOptions.Title = "بازپرداخت شرکت  " & CmbCompany.Text & " سال " & txtFinancyear.Text & " ماه " & CMbMonth.Text
            GV.ExportToDocx(fileName, options)
        End If
        saveFileDialog.Dispose()
        Exit Sub

CmdSaveErr:
        If Not CheckAdoErr(Err, ErrNo, False) Then
            If Not CheckVBErr(ErrNo) Then
                PushErr("CmdSave: Unknown Error! ", ErrNo)
            End If
        End If
        QueryErrors(False)
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' ReportId_ is set before ChapCrystal. The two print buttons differ only in this id.
    ''' </summary>
    Private Sub cmdExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdChap.Click
        ReportId_ = 102365
        ChapCrystal(True)
    End Sub

    Private Sub ChapCrystal(ByRef Prev As Boolean)
        On Error GoTo Err_
        Dim ErrNo As Integer

        ' The report is filtered on the same month, year and GID key that cmdSave writes. The
        ' year's single quotes are doubled, as in the save queries.
        Dim Rptsel_ = String.Format(" [Month] = " & CMbMonth.SelectedIndex + 1 & " AND FinancYear = '" & txtFinancyear.Text.Replace("'", "''") & "' And GID = " & CmbCompany.SelectedValue)
        ShowReport(Rptsel_)

        Exit Sub
Err_:
        Cursor = Cursors.Default
        PushErr("CmdChap: Can't Complete The Operations!", ErrNo)
        QueryErrors(False)
    End Sub

    Private Sub CmdChapAward_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdChapAward.Click
        ReportId_ = 102366
        ChapCrystal(True)
    End Sub

    ''' <summary>
    ''' Repeats the month handler's date building, so the from/to boxes follow both the year and the
    ''' month, whichever one changes last.
    ''' </summary>
    Private Sub txtFinancyear_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFinancyear.TextChanged

        Dim _Datefrom As String = txtFinancyear.Text & IIf(CMbMonth.SelectedIndex + 1 < 10, "0", "") & CMbMonth.SelectedIndex + 1 & "/" & "01"
        Dim _Dateto As String = txtFinancyear.Text & IIf(CMbMonth.SelectedIndex + 1 < 10, "0", "") & CMbMonth.SelectedIndex + 1 & "/" & IIf((CMbMonth.SelectedIndex + 1 < 7), "31", IIf((CMbMonth.SelectedIndex + 1 < 12), "30", "29"))

        TxtFdate.Text = _Datefrom
        TxtTdate.Text = _Dateto
        TxtFdate.Text = _Datefrom
        TxtTdate.Text = _Dateto

    End Sub

End Class
