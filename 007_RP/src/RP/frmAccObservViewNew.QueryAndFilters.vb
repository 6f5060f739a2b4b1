' Runs the ledger query for the viewer, pushes its result back into the filter boxes and grid, and
' handles keys, lookups and range defaults for the filter boxes and the balance-report buttons.
' EDocDate_KeyDown does the main work. It builds a SELECT on A_Moror from _pdtype, the doc-type
' radio, the caller clause and _CodeStr. It then resets totals, fixes the cost range by the user's
' read-all right, copies the min and max dates and codes into the boxes, sets checkboxes and
' system and opcode lists from the clause, and rebinds the grid. The Leave handlers fill blank
' range boxes with wide defaults, and the report buttons pass the box texts to frmReportGenerator
' as @@ parameters.
Imports JMPUB.Pub1
Imports JMPUB.Tools
#Region "EventHandler"
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Columns

#End Region


Namespace RP
Partial Friend Class frmAccObservViewNew
    Inherits XtraForm

    ''' <summary>
    ''' Load calls this with the caller clause as StWhere. A plain key event leaves StWhere empty,
    ''' so no WHERE is built from it and only _CodeStr can add a condition.
    ''' </summary>
    Private Sub EDocDate_KeyDown(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs, Optional ByVal StWhere As String = "")
        Dim KeyCode As Short = eventArgs.KeyCode
        ' Modifier bits sit above the low 16 bits of KeyData. For example, Shift+Enter is &H1000D,
        ' which gives 1; Ctrl gives 2 and Alt gives 4.
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        Dim Optcod As Short
        Dim cs As String = ""
        Err.Clear()
        Cursor = Cursors.WaitCursor
        ' From here on, a runtime error skips to the next statement. A failing step leaves its
        ' controls as they were instead of aborting the reload.
        On Error Resume Next
        Dim DT As DataTable
        DevTools.MoveHandleKey((KeyCode))
        ' Only Enter (13) reloads. Any other key restores the cursor and returns.
        If KeyCode <> 13 Then Cursor = Cursors.Default : Exit Sub
        ' Optcod feeds placeholder {1} in the query. A value of -1, from _ssdoctype_0, makes DocNo
        ' the TempDocNo column; 0 makes it AlDocNo.
        If _ssdoctype_0.Checked = True Then Optcod = -1 Else Optcod = 0
        Dim ln As String = ""
        ' Both values are formatted straight into the SQL text. Placeholder {0} picks which code
        ' column is aliased TotalCode: 1 total, 2 assistant, 3 detail, 4 DetailAccCode2, and 5 or
        ' anything else DetailAccCode3. For example, _pdtype 2 with Optcod -1 returns AstAccCode
        ' and TempDocNo. Row is 1 for debit lines and 2 otherwise.
        Dim select_cmd As String = String.Format(" SELECT   A.FinancYear, CASE WHEN {0}=1 THEN  A.TotalAccCode  WHEN {0}=2 THEN A.AstAccCode  WHEN {0}=3 THEN A.DetailAccCode WHEN {0}=4 THEN A.DetailAccCode2 WHEN {0}=5 THEN A.DetailAccCode3 ELSE A.DetailAccCode3 END AS TotalCode, " & _
                                               "   A.DocDate,   CASE WHEN {1} < 0 THEN A.TempDocNo ELSE A.AlDocNo END AS DocNo,   CASE WHEN A.DebtPrice > 0 THEN 1 ELSE 2 END AS Row, " & _
                                               "  A.StrDocDate,A.ArticleDesc,SystemCode,SysDesc,DocOpCode as Opcode ,OpCodeDesc,DetailDesc1,DocDesc,DocType,  " & _
                                               " A.DebtPrice,   A.CredPrice ", _pdtype, Optcod)
        Dim from_clause As String = String.Format(" FROM dbo.A_Moror A ")
        Dim where_clause As String = IIf(StWhere.Trim() <> "", " Where " & StWhere, "")
        ' _CodeStr is appended with a leading " And ", so it only joins correctly when StWhere
        ' produced a Where.
        where_clause += IIf(_CodeStr.Trim() <> "", " And " & _CodeStr, "")
        cs = select_cmd & from_clause & where_clause & ln
        RemaindDebt.Clear()
        Remaind.Clear() : RemaindCred.Clear()
        Dim CmdCol As String = ""
        DT = JMPUB.SQLLib.SelectX(cs, Nothing, CmdCol, True, 0, 200, False, False, 3600)
        ' An empty result only shows a message. The code goes on, so the grid is rebound to the
        ' empty table and the boxes keep the defaults set below.
        If DT.Rows.Count = 0 Then
             JMPUB.Message.Msg("اطلاعات موجود نيست.", MsgBoxStyle.OkOnly)
        End If
        ' The binding source reads the table's DefaultView, so rows show by date and then document
        ' number.
        DT.DefaultView.Sort = "DocDate ASC,DocNo ASC"

        SumDebtPrice.Text = 0
        SumCredPrice.Text = 0
        ResetDef()
        ChkRemain.Checked = False
        ' Read-all users get the full 0 to 99999999 cost range in editable boxes. TmpFcost and
        ' TmpTcost are widened too, so the cost Leave handlers fall back to the same range. Other
        ' users are locked to the DetailCode range Load took from their inventories.
        If UserAcR.IsReadAll Then
            TmpFcost = "0" : TmpTcost = "99999999"
            FromCost.Enabled = True : ToCost.Enabled = True
            FromCost.Text = "0" : ToCost.Text = "99999999"
        Else
            FromCost.Enabled = False
            ToCost.Enabled = False
            FromCost.Text = TmpFcost
            ToCost.Text = TmpTcost
        End If

        ' With no rows, the dates and ranges keep the defaults set above.
        If DT.Rows.Count > 0 Then
            ' DocDate is numeric. Its min and max are turned back into date text with NtoD, and
            ' the report buttons later convert that text with DtoN.
            SDocDate.Text = JMPUB.DateConvert.NtoD(Convert.ToInt32(DT.Compute("min([DocDate])", String.Empty)))
            EDocDate.Text = JMPUB.DateConvert.NtoD(Convert.ToInt32(DT.Compute("max([DocDate])", String.Empty)))
            FinancYear.Text = DT.Compute("max([FinancYear])", String.Empty).ToString
            ' Only the box pair matching _pdtype gets the min and max TotalCode. For example,
            ' _pdtype 2 with codes 110, 150 and 130 gives FromAsstant 110 and ToAsstant 150. For
            ' _pdtype 4 this replaces the cost range set just above, and for _pdtype 5 or more no
            ' codes are copied.
            If _pdtype = 1 Then
                FromTotal.Value = DT.Compute("min([TotalCode])", String.Empty).ToString
                ToTotal.Value = DT.Compute("max([TotalCode])", String.Empty).ToString
            ElseIf _pdtype = 2 Then
                FromAsstant.Value = DT.Compute("min([TotalCode])", String.Empty).ToString
                ToAsstant.Value = DT.Compute("max([TotalCode])", String.Empty).ToString
            ElseIf _pdtype = 3 Then
                FromDetail.Text = DT.Compute("min([TotalCode])", String.Empty).ToString
                ToDetail.Text = DT.Compute("max([TotalCode])", String.Empty).ToString
            ElseIf _pdtype = 4 Then
                FromCost.Text = DT.Compute("min([TotalCode])", String.Empty).ToString
                ToCost.Text = DT.Compute("max([TotalCode])", String.Empty).ToString
            Else
            End If
        End If

        ' These are literal substring tests, so spacing and quoting must match exactly. The '3 and
        ' '0 patterns have no closing quote, so they also match values that start with that digit.
        ' Boxes are only ticked here, never unticked, except when '0 matches, which clears all
        ' three.
        If where_clause.Contains("[DocType] = '1'") = True Then ChkFirstDoc.Checked = True
        If where_clause.Contains("[DocType] = '2'") = True Then ChkEndDoc.Checked = True
        If where_clause.Contains("[DocType] = '3") = True Then ChkSodZian.Checked = True
        If where_clause.Contains("[DocType] = '0") = True Then
            ChkFirstDoc.Checked = False : ChkEndDoc.Checked = False
            ChkSodZian.Checked = False
        End If
        ' When the clause filters on SystemCode, the checklist gets the distinct codes from the
        ' result joined by commas; for example, rows with 3, 3 and 5 give "3,5". On an empty
        ' result Aggregate throws, the error is skipped and EditValue becomes Nothing. Otherwise
        ' every system is checked.
        If StWhere.Contains("SystemCode") Then
            Dim strList1 As String = DT.AsEnumerable().[Select](Function(row) row("SystemCode").ToString()).Distinct().[Aggregate](Function(s1, s2) s1 & "," & s2)
            SystemID.Properties.BeginUpdate()
            SystemID.EditValue = strList1
            SystemID.Properties.EndUpdate()
            SystemID.RefreshEditValue()
        Else


            SystemID.CheckAll()

        End If

        ' Both branches load the same opcode list first, the BaseDoc operations with DocFlag 1
        ' plus an OpCode 0 row for manual documents, so the values set afterwards have matching
        ' items.
        If StWhere.Contains("OpCode") Then
            With Opcode.Properties
                Dim selc As String = "(SELECT  OpCode, DocDesc as OpCodeDesc FROM  BaseDoc  where DocFlag = 1) Union All (Select 0 as OpCode , 'اسناد دستی' As OpCodeDesc)  "
                .DataSource = JMPUB.SQLLib.SelectX(selc, Nothing, "OpCode", True, 0, 200, False, False, 3600)
            End With
            Dim strList1 As String = DT.AsEnumerable().[Select](Function(row) row("OpCode").ToString()).Distinct().[Aggregate](Function(s1, s2) s1 & "," & s2)
            Opcode.EditValue = strList1
            Opcode.RefreshEditValue()



        Else
            With Opcode.Properties
                Dim selc As String = "(SELECT  OpCode, DocDesc as OpCodeDesc FROM  BaseDoc  where DocFlag = 1) Union All (Select 0 as OpCode , 'اسناد دستی' As OpCodeDesc)  "
                .DataSource = JMPUB.SQLLib.SelectX(selc, Nothing, "OpCode", True, 0, 200, False, False, 3600)

            End With
            Opcode.CheckAll()

        End If
        ' Summaries are removed first, so repeated reloads don't stack them. The Custom type means
        ' the grid does not total the column itself; the shown value comes from the view's custom
        ' summary calculation.
        For Each oCol As GridColumn In AllTotalPageView.Columns
            Dim si As GridSummaryItem = oCol.SummaryItem
            If Not si Is Nothing Then oCol.Summary.Remove(si)
        Next
        Dim fName As String = "DebtPrice"
        If Not AllTotalPageView.Columns.ColumnByFieldName(fName) Is Nothing Then
            Dim gridColumnSum As GridColumnSummaryItem = New GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Custom, fName, "برخط : {0:n0}")
            AllTotalPageView.Columns(fName).Summary.Add(gridColumnSum)

        End If
        fName = "CredPrice"
        If Not AllTotalPageView.Columns.ColumnByFieldName(fName) Is Nothing Then
            Dim gridColumnSum As GridColumnSummaryItem = New GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Custom, fName, "برخط : {0:n0}")
            AllTotalPageView.Columns(fName).Summary.Add(gridColumnSum)

        End If

        ' Once the grid is bound, the footer total boxes are moved and sized to the bounds of the
        ' DebtPrice, CredPrice and Remind columns, so they line up under them. txtrs sits 3 pixels
        ' right of the debit total.
        BookSource.DataSource = DT
        AllTotalPageGrid.DataSource = BookSource
        Dim rec As Drawing.Rectangle = New Drawing.Rectangle
        rec = GetColumnBounds(AllTotalPageView.Columns("DebtPrice"))
        SumDebtPrice.Left = rec.Left : SumDebtPrice.Width = rec.Width
        rec = GetColumnBounds(AllTotalPageView.Columns("CredPrice"))
        SumCredPrice.Left = rec.Left : SumCredPrice.Width = rec.Width
        rec = GetColumnBounds(AllTotalPageView.Columns("Remind"))
        SumRemain.Left = rec.Left : SumRemain.Width = rec.Width
        txtrs.Left = SumDebtPrice.Right + 3
        Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Characters pass through unchanged. Only a null character is marked handled.
    ''' </summary>
    Private Sub SDocDate_KeyPress(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles SDocDate.KeyPress
        Dim KeyAscii As Short = AscW(eventArgs.KeyChar)

        eventArgs.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Enter on the doc-type radio group moves focus on by sending a TAB.
    ''' </summary>
    Private Sub ssdoctype_KeyPress(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles ssdoctype.KeyPress
        Dim KeyAscii As Short = AscW(eventArgs.KeyChar)
        Dim Index As Short = ssdoctype.GetIndex(eventSender)
        If KeyAscii = System.Windows.Forms.Keys.Return Then
            System.Windows.Forms.SendKeys.Send("{TAB}")
        End If
        eventArgs.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' The reload goes through EDocDate_KeyDownRet rather than EDocDate_KeyDown. UpdateSummary then
    ''' recomputes the custom footer totals before focus goes to the grid.
    ''' </summary>
    Private Sub cmdFieldRet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFieldRet.Click
        EDocDate_KeyDownRet(EDocDate, New System.Windows.Forms.KeyEventArgs(Keys.Enter))
        AllTotalPageView.UpdateSummary()
        AllTotalPageGrid.Focus()
    End Sub


    ''' <summary>
    ''' The search form gets the current dates plus fixed wide ranges, not the range boxes.
    ''' </summary>
    Private Sub Cmdsearch_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim frm22 As New frmSearchDocument
        frm22.outcall(SDocDate.Text, EDocDate.Text, "1", "9999999", "0", "99999999")

    End Sub

    ''' <summary>
    ''' Every time the drop-down opens, the tree form class is set again. Assistant boxes set _Type
    ''' 4 and total boxes set _Type 3.
    ''' </summary>
    Private Sub FromAsstant_DropDownOpened(ByVal sender As Object, ByVal e As System.EventArgs) Handles FromAsstant.DropDownOpened
        FromAsstant.DropDownFormClassName = "Sale.frmAccTreeview"
        Dim fm As frmAccTreeview = FromAsstant.DropDownForm
        fm._Type = 4
    End Sub

    ''' <summary>
    ''' This assumes frmMain is open, because the F2 hint is written to its status bar.
    ''' ToTotal_Leave later restores Buyer_Company there.
    ''' </summary>
    Private Sub FromAsstant_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles FromAsstant.Enter
        Dim _frmMain As frmMain
        _frmMain = Application.OpenForms("frmMain")
        _frmMain.SetsbMain("F2: حسابهاي معين")
        HelpFlag = 1
        FromAsstant.SelectAll()

    End Sub

    ''' <summary>
    ''' The raw value is shown as the text, so no display format is applied.
    ''' </summary>
    Private Sub FromAsstant_Formatting(ByVal sender As Object, ByVal e As C1.Win.C1Input.FormatEventArgs) Handles FromAsstant.Formatting
        e.Text = e.Value
    End Sub

    ''' <summary>
    ''' Return does nothing here; Enter is moved on by FinancYear_KeyDown, which also handles this
    ''' event. F4 opens the account tree and F2 opens the assistant-code search into this box.
    ''' </summary>
    Private Sub FromAsstant_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles FromAsstant.KeyDown


        Select Case e.KeyCode
            Case Keys.Return
            Case Keys.F4
                FromAsstant.OpenDropDown()
            Case Keys.F2
                DscSrch(enmSearchCode.enSrchAsstantAccC, FromAsstant, Nothing, 1, "", 0, 0, 0, DevTools.DataLoadType.Common)
        End Select

    End Sub

    ''' <summary>
    ''' A blank box becomes 1 before validation, so the IsNormal check always sees a value. Text
    ''' that IsNormal rejects is cleared.
    ''' </summary>
    Private Sub FromAsstant_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles FromAsstant.Leave
        If Len(Trim(FromAsstant.Text)) = 0 Then FromAsstant.Text = 1
        If Not IsNormal(FromAsstant.Text) Then
            FromAsstant.Text = ""
        Else


        End If
    End Sub

    Private Sub ToAsstant_DropDownOpened(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToAsstant.DropDownOpened
        ToAsstant.DropDownFormClassName = "Sale.frmAccTreeview"
        Dim fm As frmAccTreeview = ToAsstant.DropDownForm
        fm._Type = 4
    End Sub

    Private Sub ToAsstant_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToAsstant.Enter
        HelpFlag = 1
        ToAsstant.SelectAll()
    End Sub

    Private Sub ToAsstant_Formatting(ByVal sender As Object, ByVal e As C1.Win.C1Input.FormatEventArgs) Handles ToAsstant.Formatting
        e.Text = e.Value
    End Sub

    Private Sub ToAsstant_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ToAsstant.KeyDown
        Select Case e.KeyCode
            Case Keys.Return
            Case Keys.F4
                ToAsstant.OpenDropDown()
            Case Keys.F2
                DscSrch(enmSearchCode.enSrchAsstantAccC, ToAsstant, Nothing, 1, "", 0, 0, 0, DevTools.DataLoadType.Common)
        End Select
    End Sub

    Private Sub ToAsstant_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToAsstant.Leave
        ' A blank upper bound becomes 99999. The upper defaults differ by level: 999 for total,
        ' 99999 for assistant and 99999999 for detail.
        If Len(Trim(ToAsstant.Text)) = 0 Then ToAsstant.Text = 99999
        If Not IsNormal(ToAsstant.Text) Then
            ToAsstant.Text = ""

        Else


        End If
    End Sub

    Private Sub FromTotal_DropDownOpened(ByVal sender As Object, ByVal e As System.EventArgs) Handles FromTotal.DropDownOpened
        FromTotal.DropDownFormClassName = "Sale.frmAccTreeview"
        Dim fm As frmAccTreeview = FromTotal.DropDownForm
        fm._Type = 3
    End Sub

    Private Sub FromTotal_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles FromTotal.Enter
        HelpFlag = 1
        FromTotal.SelectAll()

    End Sub

    Private Sub FromTotal_Formatting(ByVal sender As Object, ByVal e As C1.Win.C1Input.FormatEventArgs) Handles FromTotal.Formatting
        e.Text = e.Value
    End Sub

    Private Sub FromTotal_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles FromTotal.KeyDown
        Select Case e.KeyCode
            Case Keys.Return
            Case Keys.F4
                FromTotal.OpenDropDown()
            Case Keys.F2
                DscSrch(enmSearchCode.enSrchTotalCode, FromTotal, Nothing, 1, "", 0, 0, 0, DevTools.DataLoadType.Common)
        End Select
    End Sub

    Private Sub FromTotal_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles FromTotal.Leave
        If Len(Trim(FromTotal.Text)) = 0 Then FromTotal.Text = 1
        If Not IsNormal(FromTotal.Text) Then
            FromTotal.Text = ""

        Else


        End If
    End Sub

    Private Sub ToTotal_DropDownOpened(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToTotal.DropDownOpened
        ToTotal.DropDownFormClassName = "Sale.frmAccTreeview"
        Dim fm As frmAccTreeview = ToTotal.DropDownForm
        fm._Type = 3
    End Sub

    Private Sub ToTotal_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToTotal.Enter
        HelpFlag = 1
        ToTotal.SelectAll()
    End Sub

    Private Sub ToTotal_Formatting(ByVal sender As Object, ByVal e As C1.Win.C1Input.FormatEventArgs) Handles ToTotal.Formatting
        e.Text = e.Value
    End Sub

    Private Sub ToTotal_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ToTotal.KeyDown
        Select Case e.KeyCode
            Case Keys.Return
            Case Keys.F4
                ToTotal.OpenDropDown()
            Case Keys.F2
                DscSrch(enmSearchCode.enSrchTotalCode, ToTotal, Nothing, 1, "", 0, 0, 0, DevTools.DataLoadType.Common)
        End Select
    End Sub

    Private Sub ToTotal_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToTotal.Leave
        Dim _frmMain As frmMain
        _frmMain = Application.OpenForms("frmMain")
        _frmMain.SetsbMain(Buyer_Company)
        If Len(Trim(ToTotal.Text)) = 0 Then ToTotal.Text = 999
        If Not IsNormal(ToTotal.Text) Then
            ToTotal.Text = ""

        Else


        End If

    End Sub

    ''' <summary>
    ''' Shared Enter handler for the filter boxes. SuppressKeyPress stops the key from reaching the
    ''' control. SelectNextControl then moves forward over tab stops, including nested controls, and
    ''' wraps at the end.
    ''' </summary>
    Private Sub FinancYear_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles FinancYear.KeyDown, EDocDate.KeyDown, SDocDate.KeyDown, _
        ToCost.KeyDown, FromAsstant.KeyDown, ToAsstant.KeyDown, FromCost.KeyDown, FromTotal.KeyDown, ToTotal.KeyDown, FromDetail.KeyDown, ToDetail.KeyDown

        If e.KeyCode = 13 Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)

        End If


    End Sub

    ''' <summary>
    ''' F2 opens the detail-code search and writes into whichever box raised the event.
    ''' </summary>
    Private Sub FromDetail_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles FromDetail.KeyDown, ToDetail.KeyDown
        Select Case e.KeyCode
            Case System.Windows.Forms.Keys.F2
                DscSrch(enmSearchCode.enSrchDetailCode, sender, Nothing, 1, "", 0, 0, 0, DevTools.DataLoadType.Common)
        End Select

    End Sub

    Private Sub FromCost_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles FromCost.KeyDown, ToCost.KeyDown
        If e.KeyCode = Keys.F2 Then
            DscSrch(enmSearchCode.enmCost, sender, Nothing, 1, "", 0, 0, 0, DevTools.DataLoadType.Common)
        End If

    End Sub

    Private Sub FilterPanel_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles FilterPanel.GotFocus
        FinancYear.Focus()
    End Sub

    ''' <summary>
    ''' A blank FromDetail gets no default. Only rejected text is reset, to "0".
    ''' </summary>
    Private Sub FromDetail_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles FromDetail.Leave
        If Not IsNormal(FromDetail.Text) Then
            FromDetail.Text = "0"
        Else

        End If
    End Sub

    Private Sub ToDetail_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToDetail.Leave
        If Len(Trim(ToDetail.Text)) = 0 Then ToDetail.Text = 99999999
        If Not IsNormal(ToDetail.Text) Then
            ToDetail.Text = ""

        Else


        End If
    End Sub

    ''' <summary>
    ''' Rejected text falls back to TmpFcost, which is the user's inventory minimum or 0 after a
    ''' read-all reload.
    ''' </summary>
    Private Sub FromCost_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles FromCost.Leave
        If Not IsNormal(FromCost.Text) Then
            FromCost.Text = TmpFcost
        Else

        End If

    End Sub

    ''' <summary>
    ''' A blank box takes TmpTcost, but rejected text is cleared rather than restored.
    ''' </summary>
    Private Sub ToCost_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToCost.Leave
        If Len(Trim(ToCost.Text)) = 0 Then ToCost.Text = TmpTcost
        If Not IsNormal(ToCost.Text) Then
            ToCost.Text = ""

        Else


        End If


    End Sub

    Private Sub cmdChap_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub BtnAstChap_Click(sender As System.Object, e As System.EventArgs)
        Dim frm As New frmReportGenerator
        Dim StrWhere As String = ""

        StrWhere = " @@FirstDate = " & JMPUB.DateConvert.DtoN(SDocDate.Text)
        StrWhere = StrWhere & " and @@FDate = " & JMPUB.DateConvert.DtoN(SDocDate.Text) & " and @@TDate = " & JMPUB.DateConvert.DtoN(EDocDate.Text)
        StrWhere = StrWhere & " and @@FDetailCode =  " & FromDetail.Text & " and @@ToDetailCode =  " & ToDetail.Text
        StrWhere = StrWhere & " and @@FCostCenter =  " & FromCost.Text & " and @@ToCostCenter =  " & ToCost.Text
        StrWhere = StrWhere & " and @@FTotAcCcode =  " & FromTotal.Text & " and @@TTotAccCode =  " & ToTotal.Text
        StrWhere = StrWhere & " and @@FAstAcc =  " & FromAsstant.Text & " and @@TAstAcc =  " & ToAsstant.Text & " and @@DocType = " & SendReportGenerator_DocType
        StrWhere = StrWhere & " and @@Num1 = 0 and @@num2 =  99999999 "

        frm.outcall(520006, True, "گزارش تراز معین", Me, StrWhere, True, "", False)
        frm.RunRep()

    End Sub

    Private Sub BtnDetailChap_Click(sender As System.Object, e As System.EventArgs)
        Dim frm As New frmReportGenerator
        Dim StrWhere As String = ""

        StrWhere = " @@FirstDate = " & JMPUB.DateConvert.DtoN(SDocDate.Text)
        StrWhere = StrWhere & " and @@FDate = " & JMPUB.DateConvert.DtoN(SDocDate.Text) & " and @@TDate = " & JMPUB.DateConvert.DtoN(EDocDate.Text) & " and @@DocType = " & SendReportGenerator_DocType
        StrWhere = StrWhere & " and @@FTotAcCcode =  " & FromTotal.Text & " and @@TTotAccCode =  " & ToTotal.Text
        StrWhere = StrWhere & " and @@FAstAcc =  " & FromAsstant.Text & " and @@TAstAcc =  " & ToAsstant.Text
        StrWhere = StrWhere & " and @@FCostCenter =  " & FromCost.Text & " and @@ToCostCenter =  " & ToCost.Text
        StrWhere = StrWhere & " and @@FDetailCode =  " & FromDetail.Text & " and @@ToDetailCode = " & ToDetail.Text
        StrWhere = StrWhere & " and @@Num1 = 0 and @@num2 =  999999 "

        frm.outcall(520008, True, "گزارش تراز تفصیل", Me, StrWhere, True, "", False)
        frm.RunRep()

    End Sub

    Private Sub DetailDesc_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles DetailDesc.Enter
        DetailDesc.SelectAll()
    End Sub

    ''' <summary>
    ''' Enter moves to the next tab stop, as the shared filter handler does.
    ''' </summary>
    Private Sub DetailDesc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DetailDesc.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)

        End If


    End Sub


End Class
End Namespace
