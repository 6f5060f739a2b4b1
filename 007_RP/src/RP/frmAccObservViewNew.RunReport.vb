' Validates a date range and four account-code ranges, then builds and runs a SQL query over
' dbo.A_Moror and shows the rows in AllTotalPageGrid. The query reports one code column, chosen by
' _pdtype. When ChkRemain is checked, a grouped opening-balance query for entries dated before the
' start date is appended with UNION ALL. _StrClause and _CodeStr are read here as ready-made WHERE
' text, and the result table reaches the grid through BookSource. That binding is what the
' double-click handler uses to open the document behind the current row.
Imports System.Data.SqlClient
Imports JMPUB
Imports DevTools
Imports CodingRpt
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Drawing
Imports DevExpress.Utils
Imports DevExpress.Data

Imports DevExpress.XtraEditors.Controls
Imports DevExpress.Utils.Menu
Imports System.Data.SQLite

Namespace RP
Partial Friend Class frmAccObservViewNew
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Ready-made filter condition for the detail query; when it trims to empty, the detail query
    ''' gets no WHERE clause.
    ''' </summary>
    Dim _StrClause As String
    ''' <summary>
    ''' Extra condition appended to the detail query's WHERE text with " And ".
    ''' </summary>
    Dim _CodeStr As String

    ''' <summary>
    ''' Does all its work only when the key code is 13 (Enter). Each failed check shows a message,
    ''' focuses the offending box and leaves without querying, so the grid keeps whatever it showed
    ''' before.
    ''' </summary>
    Private Sub EDocDate_KeyDownRet(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs)


        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        Dim icheck As Integer
        Dim ichecke As Integer
        Dim tmpDocType As Short
        Dim telsystemid As String = ""
        Dim telopcode As String = ""

        ' From here on, a runtime error does not stop the handler; execution continues with the
        ' next statement.
        On Error Resume Next
        Dim AA As String
        Dim BB As String
        Dim AA1 As String
        Dim AW As String
        Dim AA2 As String
        Dim HC As String
        Dim BBB As String
        Dim fName As String
        Dim tbl As DataTable
        Dim Msg As String
        MoveHandleKey(KeyCode)
        If KeyCode = 13 Then
            If Len(Trim(SDocDate.Text)) = 0 Then
                Msg = "تاريخ ابتداراواردكنيد"
                JMPUB.Message.Msg(Msg, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation)
                SDocDate.Focus() : Exit Sub
            End If
            If Len(EDocDate.Text) = 0 Then
                Msg = "تاريخ انتهاراواردكنيد"
                JMPUB.Message.Msg(Msg, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation)
                EDocDate.Focus() : Exit Sub
            End If

            ' DateConvert.DtoN turns the date text into a number, and a negative result is treated
            ' as an invalid date. The numeric form is later compared and spliced into SQL as
            ' DocDate.
            icheck = DateConvert.DtoN(SDocDate.Text)
            If icheck < 0 Then
                Msg = "تاريخ ابتداصحيح نيست"
                JMPUB.Message.Msg(Msg, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation)
                SDocDate.Focus() : Exit Sub
            End If
            ichecke = DateConvert.DtoN(EDocDate.Text)
            If ichecke < 0 Then
                Msg = "تاريخ انتهاصحيح نيست"
                JMPUB.Message.Msg(Msg, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation)
                EDocDate.Focus() : Exit Sub
            End If
            ' Equal start and end dates pass, so a single-day range is allowed.
            If icheck > ichecke Then
                Msg = "تاريخ انتهانبايدازتاريخ ابتداكوچكترباشد"
                JMPUB.Message.Msg(Msg, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation)
                EDocDate.Focus() : Exit Sub
            End If

            ' Blank range boxes are filled with wide defaults before the range checks: 1–999 for
            ' total, 1–99999 for assistant, 0–99999999 for detail, and TmpFcost–TmpTcost for cost.
            ' A blank box therefore never fails the From > To tests below.
            If Len(Trim(FromAsstant.Text)) = 0 Then FromAsstant.Text = 1
            If Len(Trim(ToAsstant.Text)) = 0 Then ToAsstant.Text = 99999
            If Len(Trim(FromTotal.Text)) = 0 Then FromTotal.Text = 1
            If Len(Trim(ToTotal.Text)) = 0 Then ToTotal.Text = 999

            If Len(Trim(FromDetail.Text)) = 0 Then FromDetail.Text = 0
            If Len(Trim(ToDetail.Text)) = 0 Then ToDetail.Text = 99999999
            If Len(Trim(FromCost.Text)) = 0 Then FromCost.Text = TmpFcost
            If Len(Trim(ToCost.Text)) = 0 Then ToCost.Text = TmpTcost
            If Len(Trim(SystemID.Text)) = 0 Then
                telsystemid = "-1"
            Else
                telsystemid = SystemID.EditValue.ToString()
            End If
            If Len(Trim(Opcode.Text)) = 0 Then
                telopcode = "-1"
            Else
                telopcode = Opcode.EditValue.ToString()
            End If
            If Val(FromTotal.Text) > Val(ToTotal.Text) Then
                Msg = "شماره حساب کل ابتدابايدازشماره حساب کل انتها كوچكترباشد"
                JMPUB.Message.Msg(Msg, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation)
                FromTotal.Focus() : Me.Cursor = Cursors.Default : Exit Sub
            End If
            If Val(FromAsstant.Text) > Val(ToAsstant.Text) Then
                Msg = "شماره حساب معين ابتدابايدازشماره حساب معين انتها كوچكترباشد"
                JMPUB.Message.Msg(Msg, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation)
                FromAsstant.Focus() : Me.Cursor = Cursors.Default : Exit Sub
            End If
            If Val(FromDetail.Text) > Val(ToDetail.Text) Then
                Msg = "شماره حساب تفصيل ابتدابايد ازشماره حساب تفصيل انتها كوچكترباشد"
                JMPUB.Message.Msg(Msg, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation)
                FromDetail.Focus() : Me.Cursor = Cursors.Default : Exit Sub
            End If
            If Val(FromCost.Text) > Val(ToCost.Text) Then
                Msg = "شماره مرکز فعالیت ابتدابايد ازشماره مرکز فعالیت انتها كوچكترباشد"
                JMPUB.Message.Msg(Msg, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation)
                FromCost.Focus() : Me.Cursor = Cursors.Default : Exit Sub
            End If

            Me.Cursor = Cursors.WaitCursor

            AA = ""
            BB = ""

            ' tmpDocType is -1 when _ssdoctype_0 is checked and 0 otherwise. In the SELECT it
            ' picks TempDocNo for -1 and AlDocNo for 0. In the opening-balance filter, "AlDocNo >
            ' -1" also admits AlDocNo = 0, while "AlDocNo > 0" does not.
            If _ssdoctype_0.Checked Then
                tmpDocType = -1
            Else
                tmpDocType = 0
            End If

            AW = _StrClause
            HC = ""
            ' The CASE on _pdtype chooses which code column is reported as TotalCode. For example,
            ' _pdtype = 2 gives AstAccCode, and any value outside 1–4 falls to DetailAccCode3. Row
            ' is 1 for debit lines and 2 otherwise.
            AA1 = String.Format(" SELECT   A.FinancYear, CASE WHEN {0}=1 THEN  A.TotalAccCode  WHEN {0}=2 THEN A.AstAccCode  WHEN {0}=3 THEN A.DetailAccCode WHEN {0}=4 THEN A.DetailAccCode2 WHEN {0}=5 THEN A.DetailAccCode3 ELSE A.DetailAccCode3 END AS TotalCode,    A.DocDate,   CASE WHEN {1} < 0 THEN A.TempDocNo ELSE A.AlDocNo END AS DocNo,   CASE WHEN A.DebtPrice > 0 THEN 1 ELSE 2 END AS Row,   A.StrDocDate,A.ArticleDesc,SystemCode,SysDesc,DocOpCode as Opcode ,OpCodeDesc,DetailDesc1,DocDesc,DocType,   A.DebtPrice,   A.CredPrice ", _pdtype, tmpDocType)
            AA2 = String.Format(" FROM dbo.A_Moror A ")

            ' WHERE is added only when _StrClause has text; _CodeStr is then joined with And.
            AW = CType(IIf(_StrClause.Trim <> "", " Where " & _StrClause, ""), String)

            AW += CType(IIf(_CodeStr.Trim <> "", " And " & _CodeStr, ""), String)
            AA = String.Concat(AA1, AA2, AW)

            ' The opening-balance SELECT must list the same number of columns, in the same order
            ' and with compatible types as the detail SELECT, or the UNION ALL fails.
            If ChkRemain.Checked Then

                BBB = ""
                ' Single quotes in the year text are doubled so the value stays inside its SQL
                ' string literal.
                BBB += "( FinancYear = '" & FinancYear.Text.Replace("'", "''") & "' ) "


                ' Only entries dated strictly before the start date count toward the opening
                ' balance.
                BBB += " And (DocDate < " & Str(icheck) & ")"
                ' The code range is filtered only for _pdtype 1–4. For _pdtype 5 the opening
                ' balance covers every code in the year.
                Select Case _pdtype
                    Case 1
                        BBB += " AND (TotalAccCode  BETWEEN " & CLng(Val(FromTotal.Text)) & " AND " & CLng(Val(ToTotal.Text)) & ")   "
                    Case 2
                        BBB += " AND (AstAccCode  BETWEEN " & CLng(Val(FromAsstant.Text)) & " AND " & CLng(Val(ToAsstant.Text)) & ") "
                    Case 3
                        BBB += " AND (DetailAccCode  BETWEEN " & CLng(Val(FromDetail.Text)) & " AND " & CLng(Val(ToDetail.Text)) & ") "
                    Case 4
                        BBB += " AND (DetailAccCode2  BETWEEN " & CLng(Val(FromCost.Text)) & " AND " & CLng(Val(ToCost.Text)) & ") "
                End Select

                BBB += " AND (AlDocNo > " & tmpDocType & ")"

                ' When ChkFirstDoc is unchecked, rows whose DocDesc joined with the trimmed op
                ' code contains either fixed text are excluded. When it is checked, NOT LIKE
                ' compares with a literal that has no wildcards, so only a value exactly equal to
                ' that literal is dropped.
                BBB += " AND (DocDesc + LTRIM(RTRIM(STR(ISNULL(DocOpCode, 0)))) NOT LIKE CASE     WHEN " & IIf(ChkFirstDoc.Checked, 1, 0) & " = 0 THEN '%سند افتتاحيه 701%'     ELSE 'GHGHJK'   END) "
                BBB += " AND (DocDesc + LTRIM(RTRIM(STR(ISNULL(DocOpCode, 0)))) NOT LIKE CASE     WHEN " & IIf(ChkFirstDoc.Checked, 1, 0) & " = 0 THEN '%سند اختتاميه 701%'     ELSE 'GHGHJK'   END) "
                ' A null DocOpCode counts as 1, so it is never excluded. When ChkFirstDoc is
                ' checked, op code 0 is excluded; otherwise op code 700 is excluded.
                BBB += "  AND (ISNULL(DocOpCode, 1) <> CASE WHEN " & IIf(ChkFirstDoc.Checked, 1, 0) & " = 1 THEN 0  ELSE 700 END) "

                ' Each group becomes one row with DocDate and DocNo set to 0 and summed debit and
                ' credit. Its description is the chosen code's description plus a fixed suffix.
                AA1 = String.Format(" SELECT   A.FinancYear, CASE WHEN {0}=1 THEN  A.TotalAccCode  WHEN {0}=2 THEN A.AstAccCode  WHEN {0}=3 THEN A.DetailAccCode WHEN {0}=4 THEN A.DetailAccCode2 WHEN {0}=5 THEN A.DetailAccCode3 ELSE A.DetailAccCode3 END AS TotalCode,    0 AS DocDate,   0 AS  DocNo,   CASE WHEN Sum(A.DebtPrice) > 0 THEN 1 ELSE 2 END AS Row,   '' as StrDocDate,CASE WHEN {0}=1 THEN  A.TotalAccDesc  WHEN {0}=2 THEN A.AstAccDesc  WHEN {0}=3 THEN A.DetailDesc1 WHEN {0}=4 THEN A.DetailDesc2 WHEN {0}=5 THEN A.DetailDesc3 ELSE A.DetailDesc3 END + '  مانده ابتدا' AS ArticleDesc,0 AS SystemCode,''  AS SysDesc,0 as Opcode ,'' AS OpCodeDesc,'' AS DetailDesc1,'' AS DocDesc,0 AS DocType,   Sum(A.DebtPrice) AS DebtPrice,   Sum(A.CredPrice) AS CredPrice  ", _pdtype, tmpDocType)
                AA2 = String.Format(" FROM dbo.A_Moror A ")
                AW = CType(IIf(BBB.Trim <> "", " Where " & BBB, ""), String)
                ' GROUP BY repeats the same code and description CASE expressions used in the
                ' SELECT, as SQL requires for non-aggregated columns.
                HC = String.Concat(" Group By A.FinancYear,", String.Format(" CASE WHEN {0}=1 THEN  A.TotalAccCode  WHEN {0}=2 THEN A.AstAccCode  WHEN {0}=3 THEN A.DetailAccCode WHEN {0}=4 THEN A.DetailAccCode2 WHEN {0}=5 THEN A.DetailAccCode3 ELSE A.DetailAccCode3 END ,", _pdtype), String.Format(" CASE WHEN {0}=1 THEN  A.TotalAccDesc  WHEN {0}=2 THEN A.AstAccDesc  WHEN {0}=3 THEN A.DetailDesc1 WHEN {0}=4 THEN A.DetailDesc2 WHEN {0}=5 THEN A.DetailDesc3 ELSE A.DetailDesc3 END ", _pdtype))
                AA = String.Concat(AA, " Union All", AA1, AA2, AW, HC)

            End If

            ' These collections and the grid source are emptied before each run, so no values from
            ' the previous result remain.
            RemaindDebt.Clear()
            Remaind.Clear()
            RemaindCred.Clear()
            BookSource.DataSource = Nothing
            Dim column As GridColumn
            Dim summaryItem As GridSummaryItem


            ' Existing column summaries are removed first, so repeated runs do not stack duplicate
            ' summary items.
            For Each column In AllTotalPageView.Columns
                summaryItem = column.SummaryItem
                If summaryItem IsNot Nothing Then
                    column.Summary.Remove(summaryItem)
                End If
            Next

            fName = "DebtPrice"

            If AllTotalPageView.Columns.ColumnByFieldName(fName) IsNot Nothing Then
                ' A Custom summary leaves the value to the view's CustomSummaryCalculate event;
                ' the format string only displays it with thousands separators.
                summaryItem = New GridColumnSummaryItem(SummaryItemType.Custom, fName, "برخط : {0:n0}")
                AllTotalPageView.Columns(fName).Summary.Add(summaryItem)
            End If
            fName = "CredPrice"

            If AllTotalPageView.Columns.ColumnByFieldName(fName) IsNot Nothing Then
                summaryItem = New GridColumnSummaryItem(SummaryItemType.Custom, fName, "برخط : {0:n0}")
                AllTotalPageView.Columns(fName).Summary.Add(summaryItem)
            End If

            Dim tr As IDbTransaction = Nothing
            Dim _errMsg As String = ""

            tbl = SQLLib.SelectX(AA, tr, _errMsg)

            ' An empty result only shows a notice; the empty table is still bound, which clears
            ' the grid.
            If tbl.Rows.Count = 0 Then
                Msg = ("اطلاعات موجود نيست.")
                JMPUB.Message.Msg(Msg, MsgBoxStyle.OkOnly)
            End If

            ' Binding a DataTable through a BindingSource uses its DefaultView, so this sort sets
            ' grid order. Opening-balance rows, with DocDate 0, come first.
            tbl.DefaultView.Sort = "DocDate ASC,DocNo ASC"
            SumDebtPrice.Text = 0
            SumCredPrice.Text = 0

            BookSource.DataSource = tbl
            AllTotalPageGrid.DataSource = BookSource
            Me.Cursor = Cursors.Default


        End If
    End Sub

    ''' <summary>
    ''' Opens the current row's document in frmDocumentRecodring. Rows with DocNo 0, such as the
    ''' opening-balance rows, open nothing. The form's own DocType is passed, not the row's DocType
    ''' column.
    ''' </summary>
    Private Sub AllTotalPageView_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AllTotalPageView.DoubleClick
        If BookSource.Count > 0 Then
            If BookSource.Current("DocNo") > 0 Then
                Dim frm2 As New frmDocumentRecodring
                frm2.outcall(BookSource.Current("FinancYear"), BookSource.Current("DocNo"), DocType, BookSource.Current("ArticleDesc"), Me, 0D)
            End If
        End If
    End Sub

    ''' <summary>
    ''' txtrs is cleared only when the value stored in Remaind for the focused row handle is exactly
    ''' zero.
    ''' </summary>
    Private Sub AllTotalPageView_FocusedRowChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles AllTotalPageView.FocusedRowChanged
        If Remaind.Item(e.FocusedRowHandle) > 0 Then
        ElseIf Remaind.Item(e.FocusedRowHandle) < 0 Then
        Else
            txtrs.Text = ""
        End If
    End Sub

    Private Sub AllTotalPageView_RowCellStyle(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs) Handles AllTotalPageView.RowCellStyle
        If e.Column.FieldName = "Remind" Then
        End If

    End Sub


    ''' <summary>
    ''' Reads the column's header rectangle from the view's current layout info. It returns
    ''' Rectangle.Empty when the layout holds no entry for that column.
    ''' </summary>
    Private Function GetColumnBounds(ByVal column As DevExpress.XtraGrid.Columns.GridColumn) As Rectangle
        Dim vi As GridViewInfo = CType(column.View.GetViewInfo(), GridViewInfo)
        Dim ci As GridColumnInfoArgs = vi.ColumnsInfo(column)
        If ci IsNot Nothing Then

            Return ci.Bounds
        Else
            Return Rectangle.Empty
        End If
    End Function

End Class
End Namespace
