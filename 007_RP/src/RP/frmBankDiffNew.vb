' A form for reconciling recorded bank receipts and payments against the bank's own figures for
' one bank detail account and date range. cmdRet_Click loads the recorded rows into EqGrid through
' a stored procedure, builds a running balance in Man from the opening balance in txtFirstMan, and
' UpdateSum totals the rows split by the BankDiff flag. A bank Excel file can be loaded into
' ImportGrid, and its column captions renamed through the floating headerEdit box.
' CmdMatching_Click then pairs columns by caption and flags each EqGrid row whose paired values
' all equal some imported row. cmdSave_Click writes the flags and bank dates back to RecPay, and
' the shared ChangeSum flag makes only a fresh load refresh the grand totals.
Imports JMPUB
Imports RP.Dsc_Srch
Imports System.IO
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.Utils.Behaviors
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports System.Runtime.Remoting.Messaging
Imports DevExpress.XtraPrinting.BarCode

Namespace RP
Friend Class frmBankDiffNew
    ''' <summary>
    ''' Filled in Load from the user's access rights for this form; only IsWrite is checked, and it
    ''' gates saving.
    ''' </summary>
    Dim UserAcR As typAccess
    ''' <summary>
    ''' Set True by cmdRet_Click and reset by UpdateSum, so the overall totals change only after a
    ''' reload, while flag edits change just the confirmed totals.
    ''' </summary>
    Dim ChangeSum As Boolean
    Dim defPanel1Height As Integer

    Private Sub cmdExit_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub

    Private Sub cmdPrint_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles cmdPrint.Click
        Dim frm As New frmReportGenerator
        ' The report gets one parameter string of @@name=value pairs joined by And: the bank, both
        ' dates as numbers from DtoN, and the opening balance, where Val turns non-numeric text
        ' into 0.
        Call frm.outcall(504015, False, "", Me, "@@detailAccCode=" & Val(Bank.SelectedValue) & "And @@SDate=" & DateConvert.DtoN(StrCheqDate1.Text) & "And @@EDate=" & DateConvert.DtoN(StrCheqDate2.Text) & " And @@FirstP=" & Val(txtFirstMan.Text), True, "", False)
    End Sub

    Private Sub cmdRet_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles cmdRet.Click
        Dim Tbl As DataTable
        Dim i As Integer
        Dim Sql As String
        ' A bank must be chosen, because its value is the stored procedure's first argument.
        If Bank.SelectedIndex = -1 Then Message.Msg("نام بانك را مشخص كنيد") : Exit Sub
        Me.Cursor = Cursors.WaitCursor
        ' An empty opening balance becomes "0" so the SQL argument and the balance arithmetic
        ' below get a number.
        If Trim(txtFirstMan.Text) = "" Then txtFirstMan.Text = "0"
        ' The last argument comes from the radio buttons: _BankDif_0 sends 1, _BankDif_1 sends 0,
        ' and neither sends -1.
        Sql = " dbo.RP_spBankDiff  " & Bank.SelectedValue & "," & DateConvert.DtoN(StrCheqDate1.Text) & "," & DateConvert.DtoN(StrCheqDate2.Text) & "," & Val(txtFirstMan.Text) & "," + IIf(_BankDif_0.Checked, "1", IIf(_BankDif_1.Checked, "0", "-1"))
        Tbl = CType(SQLLib.SelectX(Sql), DataTable)
        ' With no rows returned the grid keeps its previous data source, and the steps below act
        ' on that.
        If Tbl.Rows.Count > 0 Then
            MainGrid.DataSource = Tbl
            Call insertRowNumber(EqGrid)
        End If
        ' Row 1 is treated as the opening row: a negative Bestan is turned positive, it is flagged
        ' as confirmed, and it gets the opening balance.
        If Val(EqGrid.GetRowCellValue(1, "Bestan")) < 0 Then
            EqGrid.SetRowCellValue(1, "Bestan", -Val(EqGrid.GetRowCellValue(1, "Bestan")))
        End If
        EqGrid.SetRowCellValue(1, "BankDiff", True)
        EqGrid.SetRowCellValue(1, "Man", txtFirstMan.Text)
        EqGrid.SetRowCellValue(2, "Man", Val(txtFirstMan.Text) + EqGrid.GetRowCellValue(2, "Bedeh") - EqGrid.GetRowCellValue(2, "Bestan"))
        ' Each row from 1 on is given previous Man plus its own Bedeh minus its own Bestan,
        ' replacing the values set above; e.g. previous Man 1000, Bedeh 500, Bestan 200 gives
        ' 1300. Row 0 keeps the Man returned by the procedure.
        For i = 1 To EqGrid.RowCount - 1
            EqGrid.SetRowCellValue(i, "Man", Val(EqGrid.GetRowCellValue(i - 1, "Man")) + EqGrid.GetRowCellValue(i, "Bedeh") - EqGrid.GetRowCellValue(i, "Bestan"))
        Next
        ' Lets the UpdateSum call refresh the overall totals for the new data.
        ChangeSum = True
        UpdateSum()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub cmdSave_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles cmdSave.Click
        Dim su As Short = 1
        Dim T As DataTable
        Dim SQL, whereStr As String
        Dim i As Short
        Dim Msg As String
        If UserAcR.IsWrite = False Then
            Message.Msg("اجازه ثبت نداريد.")
            Exit Sub
        End If
        ' The default button is No, so Enter alone does not save.
        i = MsgBox("آيا مطمئن هستيد؟", MsgBoxStyle.YesNo + MsgBoxStyle.Exclamation + MsgBoxStyle.DefaultButton2)
        If i = vbNo Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        ' Starts at row 1, so row 0 is never written back.
        For i = 1 To EqGrid.RowCount - 1
            whereStr = "IdRP=" + EqGrid.GetRowCellDisplayText(i, "IdRP")
            ' A flagged row stores the flag plus the bank date, both as text with quotes doubled
            ' and as a number from DtoN.
            If EqGrid.GetRowCellValue(i, "BankDiff") = True Then
                SQL = "Update RecPay Set BankDif =" & IIf(CBool(EqGrid.GetRowCellValue(i, "BankDiff")), 1, 0) & ",BankDifDateStr='" & Replace(EqGrid.GetRowCellValue(i, "BankDate") & "", "'", "''") & "',BankDifDate=" & DateConvert.DtoN(EqGrid.GetRowCellValue(i, "BankDate")) & "  Where " & whereStr
                ' A negative result from ExecuteX counts as failure and stops the loop at the
                ' error handler.
                If SQLLib.ExecuteX(SQL, False, 200, False, True, su + 1, Nothing) < 0 Then
                    GoTo BadError
                End If
            Else
                ' An unflagged row is updated only if the view shows its record is still flagged,
                ' so records that were never flagged are not touched.
                Dim ViewName As String = "RecPayHV_New"
                Dim whereStr1 As String = "IdRP=" & EqGrid.GetRowCellDisplayText(i, "IdRP") + " And BankDif=1"
                T = CType(SQLLib.UseX(ViewName, whereStr1, Nothing, "", 0, 200, False, 3600), DataTable)
                If T.Rows.Count > 0 Then
                    ' Clears the flag and the date text but leaves BankDifDate as it is.
                    SQL = "Update RecPay Set BankDif = 0 ,BankDifDateStr='' Where " & whereStr
                    If SQLLib.ExecuteX(SQL, False, 200, False, True, su + 1, Nothing) < 0 Then
                        GoTo BadError
                    End If
                End If
            End If
        Next
        MsgBox("اطلاعات ثبت شد", MsgBoxStyle.Information)
        Me.Cursor = Cursors.Default
        Exit Sub
BadError:
        MsgBox("در ثبت کردن اشکال وجود دارد ", MsgBoxStyle.Critical, "هشدار")
        QueryErrors(False)
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub frmBankDiffNew_Load(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles MyBase.Load
        Dim dt As DataTable
        'انطباق پنجره با صفحه نمایش
        Me.Width = MyBase.ParentForm.ClientSize.Width
        Me.Height = MyBase.ParentForm.ClientSize.Height - 200
        UserAcR = UserAccess.AccessRight(MyUserCode, objConnect.SystemCode, 105124)
        dt = CType(SQLLib.UseX("R_vwBanksDetCode", "", Nothing, "", 0), DataTable)
        Bank.DataSource = dt
        Bank.DisplayMember = "detailAccDesc"
        ' IdRP is hidden but still read by cmdSave_Click to build each WHERE clause.
        EqGrid.Columns("IdRP").Visible = False
        ToggleSwitch1.IsOn = False
        ' The import panel starts collapsed until ToggleSwitch1 is turned on.
        If Not ToggleSwitch1.IsOn Then SplitContainer1.Panel2Collapsed = True
        headerEdit.Hide()
        ' Parenting the editor to ImportGrid puts its bounds in grid coordinates, which
        ' ImportView_DoubleClick relies on when it places it over a header.
        headerEdit.Parent = ImportGrid
        headerEdit.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        ' Starting dates and bank are preset so a load can run at once.
        StrCheqDate1.Text = "1397/10/01"
        StrCheqDate2.Text = "1397/10/30"
        Bank.SelectedValue = 260013
    End Sub

    Private Sub StrCheqDate1_Enter(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles StrCheqDate1.Enter
        StrCheqDate1.SelectAll()
    End Sub

    Private Sub StrCheqDate1_KeyPress(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles StrCheqDate1.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        ' PrgKeyPress sets KeyAscii to 0 for a rejected key, and Handled then drops that key.
        Call PrgKeyPress(KeyAscii, mduRS.KeyMode.PrgDate)
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    Private Sub StrCheqDate1_Leave(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles StrCheqDate1.Leave
        ' A date that DtoN cannot read (0 or less) is replaced with the fiscal year's start date.
        If DateConvert.DtoN(StrCheqDate1.Text) <= 0 Then
            StrCheqDate1.Text = DateConvert.NtoD(objYear.StartDate)
        End If
    End Sub
    Private Sub StrCheqDate2_Enter(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles StrCheqDate2.Enter
        StrCheqDate2.SelectAll()
    End Sub

    Private Sub StrCheqDate2_KeyPress(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles StrCheqDate2.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        Call PrgKeyPress(KeyAscii, mduRS.KeyMode.PrgDate)
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    Private Sub StrCheqDate2_Leave(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles StrCheqDate2.Leave
        ' As for the first date, an unreadable end date also falls back to the year's start date,
        ' not its end.
        If DateConvert.DtoN(StrCheqDate2.Text) <= 0 Then
            StrCheqDate2.Text = DateConvert.NtoD(objYear.StartDate)
        End If
    End Sub
    ''' <summary>
    ''' Splits EqGrid rows by BankDiff: flagged rows feed the confirmed totals (the T boxes), and
    ''' the overall totals are unflagged plus flagged. E.g. unflagged Bedeh 300 and Bestan 100 with
    ''' flagged Bedeh 200 and Bestan 50 give overall 500, 150 and 350, and confirmed 200, 50 and
    ''' 150.
    ''' </summary>
    Sub UpdateSum()

        Dim cnt As Integer

        ' bedehbi_t = bedehi tayeed shodeh
        ' bedeh_i=bedehi tayeed nashodeh
        ' bestan_i= bestani tayeed nashodeh
        ' Bestane_i= bestani tayeed shodeh

        Dim bedeh_i As Double = 0
        Dim bedehbi_t As Double
        Dim bestan_i As Double = 0
        Dim Bestane_i As Double
        Dim manI_t As Double = 0
        Dim ManI As Double

        ' With one row or none, every total box is cleared.
        If EqGrid.RowCount > 1 Then
            For cnt = 0 To EqGrid.RowCount - 1
                If EqGrid.GetRowCellValue(cnt, "BankDiff") <> True Then
                    bedeh_i += EqGrid.GetRowCellValue(cnt, "Bedeh")
                    bestan_i += EqGrid.GetRowCellValue(cnt, "Bestan")
                    manI_t = bedeh_i - bestan_i

                Else
                    bedehbi_t += EqGrid.GetRowCellValue(cnt, "Bedeh")
                    Bestane_i += EqGrid.GetRowCellValue(cnt, "Bestan")
                    ManI = bedehbi_t - Bestane_i
                End If
            Next
            ' The overall totals are written only right after a load, when ChangeSum is set.
            If ChangeSum = True Then
                txtBedehSum.Text = PriceFormat(bedeh_i + bedehbi_t)
                ' Credit sums are shown as absolute values, but the balance uses the signed sums.
                txtBestanSum.Text = PriceFormat(Math.Abs(bestan_i + Bestane_i))
                txtManSum.Text = PriceFormat(bedeh_i + bedehbi_t - (bestan_i + Bestane_i)) : ChangeSum = False
            End If

            txtBedehSumT.Text = PriceFormat(bedehbi_t)
            txtBestanSumT.Text = PriceFormat(Math.Abs(Bestane_i))
            txtManSumT.Text = PriceFormat(ManI)
        Else
            txtBedehSum.Text = ""
            txtBestanSum.Text = ""
            txtManSum.Text = ""

            txtBedehSumT.Text = ""
            txtBestanSumT.Text = ""
            txtManSumT.Text = ""

        End If

    End Sub
    Private Sub txtFirstMan_KeyPress(ByVal eventSender As Object, ByVal eventArgs As _
                System.Windows.Forms.KeyPressEventArgs) Handles txtFirstMan.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)

        ' Numeric mode lets PrgKeyPress keep the opening balance numeric as it is typed.
        Call PrgKeyPress(KeyAscii, mduRS.KeyMode.Numeric)
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub ToggleSwitch1_Toggled(sender As Object, e As EventArgs) Handles ToggleSwitch1.Toggled
        ' Turning the switch on opens the import panel and scrolls to it; turning it off hides it
        ' and returns to the main grid.
        If ToggleSwitch1.IsOn Then
            MyBase.HorizontalScroll.Visible = True
            SplitContainer1.Panel2Collapsed = False
            SplitContainer1.ScrollControlIntoView(SplitContainer1.Panel2)
        Else
            SplitContainer1.Panel2Collapsed = True
            SplitContainer1.ScrollControlIntoView(SplitContainer1.Panel1)
        End If
    End Sub

    ''' <summary>
    ''' Writes zero-based positions into the RowId column, so the view must have a RowId field;
    ''' CmdImport_Click adds one before calling this.
    ''' </summary>
    Public Sub insertRowNumber(ByRef DXGrid As GridView)
        Dim cnt As Integer
        For cnt = 0 To DXGrid.RowCount - 1
            DXGrid.SetRowCellValue(cnt, "RowId", cnt)
        Next
    End Sub

    Private Sub EqGrid_CellValueChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles EqGrid.CellValueChanged
        ' Only a change to the confirmation flag recomputes totals; with ChangeSum already False,
        ' only the confirmed totals move.
        If e.Column.FieldName = "BankDiff" Then
            UpdateSum()
        End If
    End Sub
    Private Sub DetailAccCode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles DetailAccCode.Leave
        ' The code box and the bank combo keep each other in step: an empty code clears the
        ' selection, and any other code selects the bank with that value.
        stbMsg(Pub1.Buyer_Company)
        If DetailAccCode.Text.Trim = "" Then
            Bank.SelectedIndex = -1
        Else
            Bank.SelectedValue = DetailAccCode.Text.Trim
        End If
    End Sub

    Private Sub DetailAccCode_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles DetailAccCode.KeyDown
        Dim KeyCode As Short = CShort(e.KeyCode)
        Dim Shift As Short = CShort(e.KeyData \ &H10000) 'shift/ctrl/alt
        ' F2 opens the detail account search, which fills DetailAccCode.
        If KeyCode = System.Windows.Forms.Keys.F2 Then
            DscSrch(enmSearchCode.DetailAcc, DetailAccCode, Nothing, CallTypeEnum.FormNormal, "", enmSystemCode.Account, 1, 0, DevTools.DataLoadType.Common)
        End If
    End Sub

    Private Sub Bank_SelectedValueChanged(sender As Object, e As EventArgs) Handles Bank.SelectedValueChanged
        stbMsg(Pub1.Buyer_Company)
        If Bank.SelectedIndex = -1 Then
            DetailAccCode.Text = ""
        Else
            DetailAccCode.Text = Bank.SelectedValue
        End If
    End Sub

    Private Sub CmdImport_Click(sender As Object, e As EventArgs) Handles CmdImport.Click
        Dim FileName As String = ""
        Dim helpstr As String = ""
        Dim temp As String = ""
        Err.Clear()
        ' Reminds the user that at least two bank-file columns must be renamed to the recorded
        ' captions before matching; the button pressed does not change what follows.
        MsgBox("نام حداقل 2 ستون (مثلا تاریخ بانک - شماره چک،شماره فیش واریزی یا برداشتی -مبلغ چک ویامبلغ واریزی و یا مبلغ برداشتی یامبلغ بدهکار و یامبلغ بستانکار)از فایل بانکی با اطلاعات ثبتی می بایست همنام باشند پس از بارگذاری فایل بانک نام ستون های مورد نظر رادراطلاعات بانکی تغییر نام و همنام با اطلاعات ثبتی نمایید و سپس از دکمه و دستور کنترل سیستمی استفاده نمایید", MsgBoxStyle.YesNo, "توجه")
        With OpenFileDialogExcel
            If .ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
            FileName = OpenFileDialogExcel.FileName
        End With
        Me.Cursor = Cursors.WaitCursor
        ' The old import columns are cleared so a new file with other headers builds fresh
        ' columns.
        ImportView.Columns.Clear()
        ImportView.ClearGrouping()
        ImportView.ClearColumnErrors()
        Dim Tbl As DataTable = OpenFile(FileName)
        ' The RowId column is added as the first column so imported rows can be named by number in
        ' CmdDataMatch_Click.
        Dim colId As DataColumn = Tbl.Columns.Add("RowId", Type.GetType("System.Int32"))
        colId.Caption = "ردیف"
        colId.SetOrdinal(0)
        ImportView.BeginUpdate()
        ImportGrid.DataSource = Tbl
        Call insertRowNumber(ImportView)
        ImportView.EndUpdate()
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Always returns a table: an empty one if the file is missing or loading fails, so callers
    ''' need no null check.
    ''' </summary>
    Public Shared Function OpenFile(ByVal fileName As String) As DataTable
        If Not System.IO.File.Exists(fileName) Then
            MessageBox.Show("File not found")
            Return New DataTable()
        End If
        Dim flx As New C1.Win.C1FlexGrid.C1FlexGrid()
        Dim dt As New DataTable()
        Dim tblName As String = ""
        Try
            ' Loading as displayed keeps the cell text as Excel formats it, and that text is what
            ' the later matching compares.
            flx.LoadExcel(fileName, C1.Win.C1FlexGrid.FileFlags.AsDisplayed)
            dt = DevTools.FlxCreateDataTable(flx)
            ' Goes backward so RemoveAt does not shift columns not yet checked. A column is
            ' dropped when every cell is null or empty, so a file with no data rows loses all its
            ' columns.
            For idx As Integer = dt.Columns.Count - 1 To 0 Step -1
                If dt.AsEnumerable().All(Function(dr) String.IsNullOrEmpty(dr(dt.Columns(idx).ColumnName) & "")) Then
                    dt.Columns.RemoveAt(idx)
                End If
            Next

            Return dt
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            ' The FlexGrid is disposed on every path, including after an error.
            flx.Dispose()
        End Try
        Return New DataTable()
    End Function

    Private Sub CmdReplace_Click(sender As Object, e As EventArgs) Handles CmdReplace.Click
        If ImportView.RowCount > 0 Then
            ' Search and replace opens only when the focused column is editable; otherwise a
            ' message explains which column can be changed.
            If ImportView.FocusedColumn.OptionsColumn.AllowEdit = True Then
                Dim frm As New frmSearchGrid(ImportView)
                frm.Show()
            Else
                MsgBox("  ابتدا ستون قابل اصلاح را انتخاب کنید در صورت وجود کد حساب و شرح حساب فقط ستون کد قابل اصلاح می باشد که منطقا پس از اصلاح کد شرح نیز اصلاح می گردد", MsgBoxStyle.OkOnly)
            End If
        End If
    End Sub
    Private Sub ImportView_DoubleClick(sender As Object, e As EventArgs) Handles ImportView.DoubleClick
        Dim ea As DXMouseEventArgs = TryCast(e, DXMouseEventArgs)
        Dim View As GridView = TryCast(sender, GridView)
        ' A double-click on a column header opens headerEdit over that header, shrunk by 3 pixels
        ' and moved down 1, holding its caption.
        Dim info As GridHitInfo = View.CalcHitInfo(ea.Location)
        If info.InColumn Then
            Dim vi As GridViewInfo = TryCast(View.GetViewInfo(), GridViewInfo)
            Dim r As Rectangle = vi.ColumnsInfo(info.Column).Bounds
            r.Width -= 3
            r.Height -= 3
            r.Y += 1
            headerEdit.SetBounds(r.X, r.Y, r.Width, r.Height)
            headerEdit.EditValue = info.Column.Caption
            headerEdit.Show()
            headerEdit.Focus()
            ' Remembered so headerEdit_Leave knows which caption to write back.
            activeCol = info.Column
        End If
    End Sub
    Private Sub ImportView_MouseUp(sender As Object, e As MouseEventArgs) Handles ImportView.MouseUp
        Dim ea As DXMouseEventArgs = TryCast(e, DXMouseEventArgs)
        Dim View As GridView = TryCast(sender, GridView)
        Dim info As GridHitInfo = View.CalcHitInfo(ea.Location)
        If info.InColumn Then
            Dim vi As GridViewInfo = TryCast(View.GetViewInfo(), GridViewInfo)
            Dim state As GridState = View.State
            If (e.Button And MouseButtons.Left) <> 0 Then
                ' A left-click on a header caption clears the pressed state and is marked handled,
                ' which keeps the grid's own header click handling from running.
                If vi.ColumnsInfo(info.Column).CaptionRect.Contains(New Point(e.X, e.Y)) Then
                    vi.SelectionInfo.ClearPressedInfo()
                    ea.Handled = True
                End If
            End If
        End If
    End Sub

    Private WithEvents headerEdit As New DevExpress.XtraEditors.TextEdit()
    Dim activeCol As GridColumn = Nothing
    Private Sub headerEdit_Leave(sender As Object, e As EventArgs) Handles headerEdit.Leave
        ' Commits the edited text as the column caption; captions are what both matching commands
        ' compare.
        activeCol.Caption = headerEdit.Text
        headerEdit.Hide()
    End Sub

    Private Sub CmdMatching_Click(sender As Object, e As EventArgs) Handles CmdMatching.Click
        Dim Lenght As Integer = 0
        Dim FieldName As String = ""
        Dim FieldNames As String()

        Dim jcolIndex As Integer
        ' An import column pairs with each EqGrid column of the same caption, compared with and
        ' without ConvertArabicToFarsi on either side, so Arabic and Persian forms of a letter
        ' still match.
        For i As Integer = 0 To ImportView.Columns.Count - 1
            For j As Integer = 0 To EqGrid.Columns.Count - 1
                If Tools.ConvertArabicToFarsi(EqGrid.Columns(j).Caption) = Tools.ConvertArabicToFarsi(ImportView.Columns(i).Caption) Or
                   EqGrid.Columns(j).Caption = Tools.ConvertArabicToFarsi(ImportView.Columns(i).Caption) Or
                    Tools.ConvertArabicToFarsi(EqGrid.Columns(j).Caption) = ImportView.Columns(i).Caption Or
                    EqGrid.Columns(j).Caption = ImportView.Columns(i).Caption Then
                    ReDim Preserve FieldNames(Lenght)
                    FieldNames.SetValue(EqGrid.Columns(j).FieldName, Lenght)
                    FieldName = FieldName + " - " + EqGrid.Columns(j).Caption
                    ' Giving the import column the EqGrid field name lets both grids be read with
                    ' the same name in FieldNames below.
                    ImportView.Columns(i).FieldName = EqGrid.Columns(j).FieldName
                    ImportView.Columns(i).Name = EqGrid.Columns(j).Name
                    Lenght += 1
                End If
            Next
        Next
        FieldName = "ستون های ( " + FieldName + "- ) هم نام  و جهت کنترل انتخاب شدند "
        ' At least two pairs are needed; if one caption matches two EqGrid columns, each counts.
        If Lenght < 2 Then
            MsgBox("حداقل 2ستون از اطلاعات بانکی  باید با ستون های ثبتی یکی باشد لطفا قبل از شروع عملیات مغایرت سیستمی ستون ها را تغییر نام دهید")
        Else
            MsgBox(FieldName)
            For j As Integer = 0 To EqGrid.RowCount - 1
                For i As Integer = 0 To ImportView.RowCount - 1
                    ' jcolIndex counts how many paired fields of EqGrid row j equal import row i,
                    ' and restarts for each import row.
                    jcolIndex = 0
                    For index As Integer = LBound(FieldNames) To UBound(FieldNames)
                        ' Date-like values are compared as display text, numbers by the absolute
                        ' recorded value, and anything else by raw value. Empty or zero import
                        ' text is read as "0". E.g. recorded Bestan -500 matches imported "500".
                        If IsDate(EqGrid.GetRowCellDisplayText(j, FieldNames(index))) Then
                            If EqGrid.GetRowCellDisplayText(j, FieldNames(index)) = IIf(ImportView.GetRowCellDisplayText(i, FieldNames(index)) = "" Or Val(ImportView.GetRowCellDisplayText(i, FieldNames(index))) = 0, "0", ImportView.GetRowCellDisplayText(i, FieldNames(index))) Then
                                jcolIndex += 1
                            End If
                        Else
                            If IsNumeric(EqGrid.GetRowCellDisplayText(j, FieldNames(index))) Then
                                If Math.Abs(EqGrid.GetRowCellValue(j, FieldNames(index))) = IIf(ImportView.GetRowCellDisplayText(i, FieldNames(index)) = "" Or Val(ImportView.GetRowCellDisplayText(i, FieldNames(index))) = 0, "0", ImportView.GetRowCellDisplayText(i, FieldNames(index))) Then
                                    jcolIndex += 1
                                End If
                            Else
                                If EqGrid.GetRowCellValue(j, FieldNames(index)) = IIf(ImportView.GetRowCellDisplayText(i, FieldNames(index)) = "" Or Val(ImportView.GetRowCellDisplayText(i, FieldNames(index))) = 0, "0", ImportView.GetRowCellDisplayText(i, FieldNames(index))) Then jcolIndex += 1
                            End If
                        End If
                        ' When every paired field agrees the row is flagged; rows are only ever
                        ' flagged here, never cleared.
                        If jcolIndex = FieldNames.Length Then
                            EqGrid.SetRowCellValue(j, "BankDiff", True)
                            Exit For
                        End If
                    Next
                Next
            Next
        End If
    End Sub
    Private Sub CmdDataMatch_Click(sender As Object, e As EventArgs) Handles CmdDataMatch.Click
        ' Visits every EqGrid row and column against every import row and column with the same
        ' caption, so the work grows with the product of all four counts.
        For i As Integer = 0 To EqGrid.RowCount - 1
            For j As Integer = 0 To EqGrid.Columns.Count - 1
                For cnt = 0 To ImportView.RowCount - 1
                    For index As Integer = 0 To ImportView.Columns.Count - 1
                        If Tools.ConvertArabicToFarsi(EqGrid.Columns(j).Caption) = Tools.ConvertArabicToFarsi(ImportView.Columns(index).Caption) Or
                  EqGrid.Columns(j).Caption = Tools.ConvertArabicToFarsi(ImportView.Columns(index).Caption) Or
                Tools.ConvertArabicToFarsi(EqGrid.Columns(j).Caption) = ImportView.Columns(index).Caption Or
                EqGrid.Columns(j).Caption = ImportView.Columns(index).Caption Then
                            ' On an equal value the row's MatchDesc records the import row number
                            ' and value; a later match overwrites an earlier one.
                            If EqGrid.GetRowCellValue(i, EqGrid.Columns(j).FieldName) = ImportView.GetRowCellValue(cnt, ImportView.Columns(index).FieldName) Then
                                Dim Vstr As String = ""
                                Vstr = "سطر: " & ImportView.GetRowCellDisplayText(cnt, "RowId") & " " & ImportView.GetRowCellDisplayText(cnt, ImportView.Columns(index).FieldName)
                                EqGrid.SetRowCellValue(i, "MatchDesc", Vstr)
                                EqGrid.UpdateCurrentRow()
                            End If
                        End If
                    Next
                Next
            Next
        Next

    End Sub
End Class

End Namespace
