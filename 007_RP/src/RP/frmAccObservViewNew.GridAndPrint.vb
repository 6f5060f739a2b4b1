' Collects filter ranges for account levels, detail and cost-center codes, dates and document
' type, and passes them to a report generator or opens a document. It runs a running balance over
' the grid and shows it in unbound columns and total boxes, and it prints or exports that grid.
' The grid's custom summary fills three row-handle-keyed dictionaries, and the unbound-column
' handler reads them back. The same step writes the total text boxes, which the grid print copies
' into its footer. _pdtype picks the report variant in both the report-generator call and the grid
' print.
Imports DevExpress.Utils
Imports C1.Win.C1FlexGrid
Imports DevExpress.XtraGrid.Views.Base
Imports JMPUB
Imports DevExpress.Data
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraPrintingLinks
Imports DevExpress.XtraPivotGrid.Localization

Namespace RP
Partial Friend Class frmAccObservViewNew
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Shared tooltip provider: each range-bound TextChanged handler below sets or clears the hint
    ''' text on both a field and its label.
    ''' </summary>
    Public ToolTip1 As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' Holds the balance-side label that the custom summary writes next to the remaining total; it
    ''' is also appended to the printed footer.
    ''' </summary>
    Public WithEvents txtrs As System.Windows.Forms.TextBox
    Public WithEvents SumCredPrice As System.Windows.Forms.TextBox
    Public WithEvents SumDebtPrice As System.Windows.Forms.TextBox
    Public WithEvents SumRemain As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Its current row supplies FinancYear, DocNo and ArticleDesc when a document is opened from
    ''' the grid.
    ''' </summary>
    Friend WithEvents BookSource As System.Windows.Forms.BindingSource 'BookSource معرفی کردن 

    ''' <summary>
    ''' Print engine behind the component link that cmdChapF_Click builds around AllTotalPageGrid.
    ''' </summary>
    Private WithEvents printingSystem1 As DevExpress.XtraPrinting.PrintingSystem
    Private WithEvents AllTotalPageGrid As DevExpress.XtraGrid.GridControl
    Private WithEvents AllTotalPageView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents ChkSodZian As System.Windows.Forms.CheckBox
    Public WithEvents FromCost As System.Windows.Forms.TextBox
    Public WithEvents _ssdoctype_0 As System.Windows.Forms.RadioButton
    Public WithEvents _ssdoctype_1 As System.Windows.Forms.RadioButton
    Public WithEvents EDocDate As System.Windows.Forms.MaskedTextBox
    Public WithEvents LblGFCost As System.Windows.Forms.Label
    Public WithEvents SDocDate As System.Windows.Forms.MaskedTextBox
    Public WithEvents ToDetail As System.Windows.Forms.TextBox
    Public WithEvents FromDetail As System.Windows.Forms.TextBox
    Friend WithEvents ToAsstant As C1.Win.C1Input.C1DropDownControl
    Friend WithEvents ToTotal As C1.Win.C1Input.C1DropDownControl
    Public WithEvents LblGFDet As System.Windows.Forms.Label
    Public WithEvents FinancYear As System.Windows.Forms.TextBox
    Friend WithEvents FromTotal As C1.Win.C1Input.C1DropDownControl
    Public WithEvents LblGTTot As System.Windows.Forms.Label
    Friend WithEvents FromAsstant As C1.Win.C1Input.C1DropDownControl
    Public WithEvents LblGFAst As System.Windows.Forms.Label
    Public WithEvents LblGTDet As System.Windows.Forms.Label
    Public WithEvents ToCost As System.Windows.Forms.TextBox
    Public WithEvents DetailDesc As System.Windows.Forms.TextBox
    Public WithEvents ArticleDesc As System.Windows.Forms.TextBox
    Public WithEvents LblGTCost As System.Windows.Forms.Label
    Public WithEvents LblGTAst As System.Windows.Forms.Label
    Friend WithEvents ChkFirstDoc As System.Windows.Forms.CheckBox
    Public WithEvents LblGFTot As System.Windows.Forms.Label
    Friend WithEvents ChkRemain As System.Windows.Forms.CheckBox
    Friend WithEvents ChkEndDoc As System.Windows.Forms.CheckBox
    Private WithEvents SystemID As DevExpress.XtraEditors.CheckedComboBoxEdit
    Private WithEvents Opcode As DevExpress.XtraEditors.CheckedComboBoxEdit

    ''' <summary>
    ''' Default cost-center bounds restored by ResetDef; the cost TextChanged handlers treat these
    ''' values as "no filter" and leave the field white.
    ''' </summary>
    Private TmpFcost As String
    Private TmpTcost As String
    ''' <summary>
    ''' Selects the report variant: 1, 2 and 3 each have their own report id and title, and any
    ''' other value falls to the last case in both print handlers.
    ''' </summary>
    Private _pdtype As Short
    Private DocType As Short 'جهت تعیین اسناد موقت یا قطعی

    ''' <summary>
    ''' Selecting all text on entry lets a typed value replace the old filter text instead of being
    ''' inserted into it.
    ''' </summary>
    Private Sub ArticleDesc_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ArticleDesc.Enter
        ArticleDesc.SelectAll()
    End Sub

    Private Sub ArticleDesc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ArticleDesc.KeyDown
        ' Enter moves focus to the next control in tab order; suppressing the key keeps it from
        ' reaching the text box.
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        End If
    End Sub


    ''' <summary>
    ''' Restores every filter to its widest default so the TextChanged handlers show all bounds
    ''' white with no tooltip.
    ''' </summary>
    Sub ResetDef()
        FinancYear.Text = Trim(Pub1.objYear.Financyear)

        SDocDate.Text = DateConvert.NtoD(Pub1.objYear.StartDate)

        ' Clamps the end date to the financial year: the current date is used only if its numeric
        ' form is not past the year's end; otherwise the year's end date is converted back to
        ' text. IIf evaluates both branches before choosing.
        EDocDate.Text = IIf(DateConvert.DtoN(Pub1.curDate) <= Pub1.objYear.EndDate, Pub1.curDate, DateConvert.NtoD(Pub1.objYear.EndDate))

        ' Choosing the first document-type radio also sets Pub1.SendReportGenerator_DocType to -1
        ' through its CheckedChanged handler.
        _ssdoctype_0.Checked = True
        _ssdoctype_1.Checked = False
        FromAsstant.Value = 1
        ToAsstant.Value = 99999

        FromTotal.Value = 1
        ToTotal.Value = 999

        ' The integer converts to the text "0", one of the two spellings FromDetail_TextChanged
        ' accepts as the default.
        FromDetail.Text = 0
        ToDetail.Text = 99999999

        FromCost.Text = TmpFcost
        ToCost.Text = TmpTcost

        ' Passing Nothing clears every checked item, so no system or operation code filters the
        ' results.
        SystemID.SetEditValue(Nothing)
        Opcode.SetEditValue(Nothing)

        ChkRemain.Checked = True
        ChkEndDoc.Checked = True
        ChkFirstDoc.Checked = True
        ChkSodZian.Checked = True
        DetailDesc.Clear()
        ArticleDesc.Clear()
    End Sub

    Private Sub CmdResetDef_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdResetDef.Click
        ResetDef()
    End Sub

    Private Sub BookSource_CurrentItemChanged(sender As Object, e As EventArgs) Handles BookSource.CurrentItemChanged

    End Sub

    Private Sub cmdChap_Click_1(sender As Object, e As EventArgs) Handles cmdChap.Click
        Dim wherestr As String
        Dim Report As New frmReportGenerator
        Select Case _pdtype
            Case 1
                wherestr = " @@FinancYear = " & FinancYear.Text
                ' With the defaults this adds " and @@TotCode1 = 1 and @@TotCode2 = 999".
                wherestr = wherestr & " and @@TotCode1 = " & FromTotal.Text & " and @@TotCode2 = " & ToTotal.Text
                wherestr = wherestr & " and @@Date1 = " & DateConvert.DtoN(SDocDate.Text) & " and @@Date2 = " & DateConvert.DtoN(EDocDate.Text)
                wherestr = wherestr & " and @@DocType = " & DocType
                ' The fixed range 0..999999 passes every document number, so the report applies no
                ' document-number filter.
                wherestr = wherestr & " and @@num1 = 0 and @@num2 = 999999" 'شماره سند برای حذف فیلتر شماره سند اضافه گردید
                wherestr = wherestr & " and @@FCostCenter =  " & FromCost.Text & " and @@ToCostCenter =  " & ToCost.Text 'برای فیلتر
                Report.outcall(520014, True, "گزارش دفتر کل", Me, wherestr, True, "", False)
                Report.RunRep()
            Case 2
                wherestr = " @@FinancYear = " & FinancYear.Text
                wherestr = wherestr & " and @@AstCode1 = " & FromAsstant.Text & " and @@AstCode2 = " & ToAsstant.Text
                wherestr = wherestr & " and @@Date1 = " & DateConvert.DtoN(SDocDate.Text) & " and @@Date2 = " & DateConvert.DtoN(EDocDate.Text)
                wherestr = wherestr & " and @@DocType = " & DocType
                wherestr = wherestr & " and @@num1 = 0 and @@num2 = 999999" 'شماره سند برای حذف فیلتر شماره سند اضافه گردید
                wherestr = wherestr & " and @@FCostCenter =  " & FromCost.Text & " and @@ToCostCenter =  " & ToCost.Text 'برای فیلتر
                Report.outcall(520013, True, "گزارش دفتر معین", Me, wherestr, True, "", False)
                Report.RunRep()
            Case 3
                ' Cases 3 and Else send no financial year or document-number range, but they add a
                ' detail-code range.
                wherestr = " @@AstCode1 = " & FromAsstant.Text & " and @@AstCode2 = " & ToAsstant.Text
                wherestr = wherestr & " and @@DetCode1 = " & FromDetail.Text & " and @@DetCode2 = " & ToDetail.Text
                wherestr = wherestr & " and @@Date1 = " & DateConvert.DtoN(SDocDate.Text) & " and @@Date2 = " & DateConvert.DtoN(EDocDate.Text)
                wherestr = wherestr & " and @@DocType = " & DocType
                wherestr = wherestr & " and @@FCostCenter =  " & FromCost.Text & " and @@ToCostCenter =  " & ToCost.Text 'برای فیلتر
                Report.outcall(520025, True, "گزارش دفتر تفصیل", Me, wherestr, True, "", False)
                Report.RunRep()
            Case Else
                wherestr = " @@AstCode1 = " & FromAsstant.Text & " and @@AstCode2 = " & ToAsstant.Text
                wherestr = wherestr & " and @@DetCode1 = " & FromDetail.Text & " and @@DetCode2 = " & ToDetail.Text
                wherestr = wherestr & " and @@Date1 = " & DateConvert.DtoN(SDocDate.Text) & " and @@Date2 = " & DateConvert.DtoN(EDocDate.Text)
                wherestr = wherestr & " and @@DocType = " & DocType
                wherestr = wherestr & " and @@FCostCenter =  " & FromCost.Text & " and @@ToCostCenter =  " & ToCost.Text 'برای فیلتر
                Report.outcall(520030, True, "گزارش دفتر مرکز فعالیت", Me, wherestr, True, "", False)
                Report.RunRep()
        End Select
    End Sub

    ''' <summary>
    ''' Opens the document behind the grid's current row, only when the source has rows and that
    ''' row's DocNo is positive. The form's own DocType, the row's ArticleDesc and this form as
    ''' owner go with it.
    ''' </summary>
    Private Sub cmdShowDoc_Click(sender As Object, e As EventArgs) Handles cmdShowDoc.Click

        If BookSource.Count > 0 Then
            If BookSource.Current("DocNo") > 0 Then
                Dim f As New frmDocumentRecodring
                f.outcall(BookSource.Current("FinancYear"), BookSource.Current("DocNo"), Me.DocType, BookSource.Current("ArticleDesc"), Me, 0)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Prints the grid itself rather than a generator report; nothing happens when the grid is
    ''' absent or has no rows.
    ''' </summary>
    Private Sub cmdChapF_Click(sender As Object, e As EventArgs) Handles cmdChapF.Click

        If AllTotalPageGrid Is Nothing Then Exit Sub
        If AllTotalPageView.RowCount = 0 Then Exit Sub

        Dim link1 As New PrintableComponentLink(printingSystem1)
        link1.Component = AllTotalPageGrid

        Dim frmchpG As New frmReportsgrid

        ' The title ends with the company name from the first config row. The footer copies the
        ' total boxes, so it shows whatever the last custom-summary pass wrote there.
        Select Case _pdtype
            Case 1
                frmchpG.OutCall(link1, " گزارش دفتر کل  - " + Pub1.rsConfig(0).Item("companyname"), "   جمع کل :  " & SumDebtPrice.Text & "   " & SumCredPrice.Text & "   " & SumRemain.Text & " " & txtrs.Text)
            Case 2
                frmchpG.OutCall(link1, " گزارش دفتر معین  - " + Pub1.rsConfig(0).Item("companyname"), "   جمع کل :  " & SumDebtPrice.Text & "   " & SumCredPrice.Text & "   " & SumRemain.Text & " " & txtrs.Text)
            Case 3
                frmchpG.OutCall(link1, " گزارش دفتر تفصیل  - " + Pub1.rsConfig(0).Item("companyname"), "   جمع کل :  " & SumDebtPrice.Text & "   " & SumCredPrice.Text & "   " & SumRemain.Text & " " & txtrs.Text)
            Case Else
                frmchpG.OutCall(link1, " گزارش دفتر مرکز فعالیت  - " + Pub1.rsConfig(0).Item("companyname"), "   جمع کل :  " & SumDebtPrice.Text & "   " & SumCredPrice.Text & "   " & SumRemain.Text & " " & txtrs.Text)
        End Select

    End Sub

    ''' <summary>
    ''' Each range TextChanged handler follows one pattern. A default bound clears the tooltip and
    ''' sets the background white. Any other value fetches hint text from Tools for that code level
    ''' and highlights the field in Bisque so a narrowed filter stands out.
    ''' </summary>
    Private Sub FromTotal_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles FromTotal.TextChanged
        Dim tmpHints As String

        ' Both "1" and "001" count as the default lower bound, so a zero-padded entry is not
        ' highlighted.
        If FromTotal.Text = "1" Or FromTotal.Text = "001" Then
            ToolTip1.SetToolTip(LblGFTot, Nothing)
            ToolTip1.SetToolTip(FromTotal, Nothing)
            FromTotal.BackColor = Color.White
        Else
            tmpHints = Tools.RetTotAccOver(FromTotal.Text)
            ToolTip1.SetToolTip(LblGFTot, tmpHints)
            ToolTip1.SetToolTip(FromTotal, tmpHints)
            FromTotal.BackColor = Color.Bisque
        End If
    End Sub

    Private Sub FromAsstant_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles FromAsstant.TextChanged
        Dim tmpHints As String

        ' The default is accepted either bare or zero-padded to six digits.
        If FromAsstant.Text = "1" Or FromAsstant.Text = "000001" Then
            ToolTip1.SetToolTip(FromAsstant, Nothing)
            ToolTip1.SetToolTip(LblGFAst, Nothing)
            FromAsstant.BackColor = Color.White
        Else
            tmpHints = Tools.RetAstAccOver(FromAsstant.Text) 'string
            ToolTip1.SetToolTip(LblGFAst, tmpHints)
            ToolTip1.SetToolTip(FromAsstant, tmpHints)
            FromAsstant.BackColor = Color.Bisque
        End If

    End Sub

    Private Sub FromDetail_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles FromDetail.TextChanged
        Dim tmpHints As String

        ' The default is accepted as eight zeros or a single zero.
        If FromDetail.Text = "00000000" Or FromDetail.Text = "0" Then
            ToolTip1.SetToolTip(LblGFDet, Nothing)
            ToolTip1.SetToolTip(FromDetail, Nothing)
            FromDetail.BackColor = Color.White
        Else
            tmpHints = Tools.RetDetailAccOver(FromDetail.Text)
            ToolTip1.SetToolTip(LblGFDet, tmpHints)
            ToolTip1.SetToolTip(FromDetail, tmpHints)
            FromDetail.BackColor = Color.Bisque
        End If

    End Sub

    Private Sub FromCost_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles FromCost.TextChanged
        Dim tmpHints As String

        ' Cost bounds compare against the stored default TmpFcost as well as "0". Hints come from
        ' the detail-level lookup.
        If FromCost.Text = TmpFcost Or FromCost.Text = "0" Then
            ToolTip1.SetToolTip(LblGFCost, Nothing)
            ToolTip1.SetToolTip(FromCost, Nothing)
            FromCost.BackColor = Color.White
        Else
            tmpHints = Tools.RetDetailAccOver(FromCost.Text) 'string
            ToolTip1.SetToolTip(LblGFCost, tmpHints)
            ToolTip1.SetToolTip(FromCost, tmpHints)
            FromCost.BackColor = Color.Bisque
        End If
    End Sub

    Private Sub ToTotal_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToTotal.TextChanged
        Dim tmpHints As String

        ' Only the exact text "999" counts as default; a padded or other spelling is highlighted.
        If ToTotal.Text = "999" Then
            ToolTip1.SetToolTip(LblGTTot, Nothing)
            ToolTip1.SetToolTip(ToTotal, Nothing)
            ToTotal.BackColor = Color.White
        Else
            tmpHints = Tools.RetTotAccOver(ToTotal.Text) 'string
            ToolTip1.SetToolTip(LblGTTot, tmpHints)
            ToolTip1.SetToolTip(ToTotal, tmpHints)
            ToTotal.BackColor = Color.Bisque
        End If
    End Sub

    Private Sub ToAsstant_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToAsstant.TextChanged
        Dim tmpHints As String

        If ToAsstant.Text = "99999" Then
            ToolTip1.SetToolTip(LblGTAst, Nothing)
            ToolTip1.SetToolTip(ToAsstant, Nothing)
            ToAsstant.BackColor = Color.White
        Else
            tmpHints = Tools.RetAstAccOver(ToAsstant.Text) 'string
            ToolTip1.SetToolTip(LblGTAst, tmpHints)
            ToolTip1.SetToolTip(ToAsstant, tmpHints)
            ToAsstant.BackColor = Color.Bisque
        End If
    End Sub

    Private Sub ToDetail_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToDetail.TextChanged
        Dim tmpHints As String

        If ToDetail.Text = "99999999" Then
            ToolTip1.SetToolTip(LblGTDet, Nothing)
            ToolTip1.SetToolTip(ToDetail, Nothing)
            ToDetail.BackColor = Color.White
        Else
            tmpHints = Tools.RetDetailAccOver(ToDetail.Text) 'string
            ToolTip1.SetToolTip(LblGTDet, tmpHints)
            ToolTip1.SetToolTip(ToDetail, tmpHints)
            ToDetail.BackColor = Color.Bisque
        End If
    End Sub

    Private Sub ToCost_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToCost.TextChanged
        Dim tmpHints As String

        ' "99999999" or the stored default TmpTcost both leave the field white.
        If ToCost.Text = TmpTcost Or ToCost.Text = "99999999" Then
            ToolTip1.SetToolTip(LblGTCost, Nothing)
            ToolTip1.SetToolTip(ToCost, Nothing)
            ToCost.BackColor = Color.White
        Else
            tmpHints = Tools.RetDetailAccOver(ToCost.Text) 'string
            ToolTip1.SetToolTip(LblGTCost, tmpHints)
            ToolTip1.SetToolTip(ToCost, tmpHints)
            ToCost.BackColor = Color.Bisque
        End If
    End Sub

    ''' <summary>
    ''' The two radios write opposite values: checked first gives -1, checked second gives 0.
    ''' Switching fires both handlers, and both leave the same final value.
    ''' </summary>
    Private Sub _ssdoctype_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _ssdoctype_0.CheckedChanged
        If _ssdoctype_0.Checked = True Then
            Pub1.SendReportGenerator_DocType = -1
        Else
            Pub1.SendReportGenerator_DocType = 0
        End If
    End Sub

    Private Sub _ssdoctype_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _ssdoctype_1.CheckedChanged
        If _ssdoctype_1.Checked = True Then
            Pub1.SendReportGenerator_DocType = 0
        Else
            Pub1.SendReportGenerator_DocType = -1
        End If
    End Sub


    ''' <summary>
    ''' Computes a running balance row by row. Start resets the three running sums. Each Calculate
    ''' call adds the row's DebtPrice minus CredPrice, records the cumulative values under its row
    ''' handle, and updates the total boxes. Example: rows of 100/0 then 0/30 store balances 100 and
    ''' 70, show 70 as remaining, and pick the first side label.
    ''' </summary>
    Private Sub AllTotalPageView_CustomSummaryCalculate(ByVal sender As Object, ByVal e As CustomSummaryEventArgs) Handles AllTotalPageView.CustomSummaryCalculate
        If e.SummaryProcess = CustomSummaryProcess.Start Then
            customSum = 0
            customSumDebt = 0
            customSumCred = 0
        End If
        If e.SummaryProcess = CustomSummaryProcess.Calculate Then
            ' A row whose handle is already in Remaind is skipped, so each handle is added once
            ' while the dictionaries keep their entries; the filter row is excluded. The
            ' dictionaries are not cleared at Start.
            If Not Remaind.ContainsKey(e.RowHandle) And Not AllTotalPageView.IsFilterRow(e.RowHandle) Then
                ' GetRowCellValue returns Object, so this subtraction relies on late-bound
                ' conversion of the cell values.
                customSum += AllTotalPageView.GetRowCellValue(e.RowHandle, AllTotalPageView.Columns("DebtPrice")) - AllTotalPageView.GetRowCellValue(e.RowHandle, AllTotalPageView.Columns("CredPrice"))
                customSumDebt += AllTotalPageView.GetRowCellValue(e.RowHandle, AllTotalPageView.Columns("DebtPrice"))
                customSumCred += AllTotalPageView.GetRowCellValue(e.RowHandle, AllTotalPageView.Columns("CredPrice"))

                ' The summary's displayed total is the running balance after the last counted row.
                e.TotalValue = customSum
                Me.Remaind.Add(e.RowHandle, customSum)
                Me.RemaindDebt.Add(e.RowHandle, customSumDebt)
                Me.RemaindCred.Add(e.RowHandle, customSumCred)
                ' Totals are shown as absolute values with no decimals; the sign is shown only
                ' through txtrs.
                SumDebtPrice.Text = FormatNumber(CStr(Math.Abs(RemaindDebt(e.RowHandle))), 0)
                SumCredPrice.Text = FormatNumber(CStr(Math.Abs(RemaindCred(e.RowHandle))), 0)
                SumRemain.Text = FormatNumber(CStr(Math.Abs(RemaindDebt(e.RowHandle) - RemaindCred(e.RowHandle))), 0)
                ' A zero balance falls to the second label, the same as a credit balance.
                If RemaindDebt(e.RowHandle) - RemaindCred(e.RowHandle) > 0 Then
                    txtrs.Text = "بد"
                Else
                    txtrs.Text = "بس"
                End If
            End If

        End If

    End Sub

    ''' <summary>
    ''' Sets ForeColor red on every appearance object of the view; the row and font arguments do not
    ''' affect the result.
    ''' </summary>
    Public Sub SetGridFontColor(ByVal view As GridView, ByVal Row As Integer, ByVal font As Font)
        For Each appearance As DevExpress.Utils.AppearanceObject In view.Appearance
            appearance.ForeColor = Color.Red
        Next
    End Sub

    ''' <summary>
    ''' Fills the unbound balance columns from the dictionaries written by the custom summary. It
    ''' maps the list-source row to its row handle and reads that key, using 0 when the key is
    ''' absent. An empty dictionary leaves e.Value untouched.
    ''' </summary>
    Private Sub AllTotalPageView_CustomUnboundColumnData(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CustomColumnDataEventArgs) Handles AllTotalPageView.CustomUnboundColumnData
        Dim idx As Integer = 0
        If Remaind.Count > 0 Then
            If e.Column.FieldName = "Remind" Then
                Dim remValue As Double = 0.0

                If Not Remaind.ContainsKey(AllTotalPageView.GetRowHandle(e.ListSourceRowIndex)) Then
                Else
                    remValue = Remaind(AllTotalPageView.GetRowHandle(e.ListSourceRowIndex))
                End If
                ' Remind keeps its sign, unlike the debit and credit columns below.
                e.Value = remValue
            End If
        End If
        If RemaindDebt.Count > 0 Then
            If e.Column.FieldName = "DebtRemind" Then
                Dim remValue As Double = 0.0
                If Not RemaindDebt.ContainsKey(AllTotalPageView.GetRowHandle(e.ListSourceRowIndex)) Then
                Else
                    remValue = RemaindDebt(AllTotalPageView.GetRowHandle(e.ListSourceRowIndex))
                End If

                ' Cumulative debit values of zero or less are shown as 0.
                If remValue > 0 Then
                    e.Value = remValue
                Else
                    e.Value = 0
                End If
            End If
        End If
        If RemaindCred.Count > 0 Then
            If e.Column.FieldName = "CredRemind" Then
                Dim remValue As Double = 0.0
                If Not RemaindCred.ContainsKey(AllTotalPageView.GetRowHandle(e.ListSourceRowIndex)) Then
                Else
                    remValue = RemaindCred(AllTotalPageView.GetRowHandle(e.ListSourceRowIndex))
                End If
                ' Cumulative credit values of zero or less are shown as 0, the same as the debit
                ' column.
                If remValue > 0 Then
                    e.Value = remValue
                Else
                    e.Value = 0

                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' The grid export works from the view's current rows.
    ''' </summary>
    Private Sub CmdExpExcel_Click(sender As Object, e As EventArgs) Handles CmdExpExcel.Click
        SaveTo(" ذخیره فایل اکسل", "XLSX Documents|*.xlsx", "XLSX")
    End Sub

    ''' <summary>
    ''' Prompts for a target file starting in My Documents, then exports the view to XLSX whatever
    ''' SaveFormat says; SaveFormat only sets the dialog's default extension. Nothing happens if the
    ''' view is absent, the dialog is cancelled or the name is empty.
    ''' </summary>
    Private Sub SaveTo(ByVal title As String, ByVal filter As String, ByVal SaveFormat As String)
        If AllTotalPageView Is Nothing Then Exit Sub

        Dim FName As String
        Dim fileXX As New SaveFileDialog
        ' From here on, run-time errors do not stop the method. A failed export shows its error
        ' message, and the cursor is still restored.
        On Error Resume Next
        fileXX.Filter = filter
        fileXX.Title = title
        fileXX.DefaultExt = SaveFormat
        fileXX.OverwritePrompt = True
        fileXX.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
        fileXX.RestoreDirectory = True
        If fileXX.ShowDialog = DialogResult.OK Then
            FName = fileXX.FileName
            If FName = "" Then Exit Sub
            Dim oldCursor As Cursor = Cursor.Current
            Cursor.Current = Cursors.WaitCursor
            ' Clearing Err right before the export makes the check afterwards report only an
            ' export failure.
            Err.Clear()
            Me.AllTotalPageView.ExportToXlsx(FName)
            ' The cursor is restored before the message box, so the wait cursor does not stay up
            ' behind the error dialog.
            Cursor.Current = oldCursor
            If Err.Number <> 0 Then MsgBox(Err.Description, MsgBoxStyle.Exclamation)
            fileXX.Dispose()
        End If

    End Sub

    ''' <summary>
    ''' Enter moves focus to the next control, matching the other filter fields.
    ''' </summary>
    Private Sub Opcode_KeyDown(sender As Object, e As KeyEventArgs) Handles Opcode.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        End If
    End Sub

    Private Sub SystemID_EditValueChanged(sender As Object, e As EventArgs) Handles SystemID.EditValueChanged

    End Sub

    ''' <summary>
    ''' Enter moves focus to the next control instead of being handled by the checked combo.
    ''' </summary>
    Private Sub SystemID_KeyDown(sender As Object, e As KeyEventArgs) Handles SystemID.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        End If
    End Sub
End Class
End Namespace
