' Implements the keyboard and focus behaviour of the goods grid vsfGoodList on frmGoodInOut, plus
' a server check on whether a document may still be changed. KeyDownEdit maps function keys in
' particular columns to searches and allocation forms, writes the results back into grid cells and
' then calls vsfGoodList_AfterEdit, GoodDubl and fillDetails so the row's logic runs as if the
' user had typed the value. KeyUpEdit handles the location dropdown, printing, the column-18 good
' search and automatic Enter. Much of the work depends on the first row of rsCurRecDlvType, which
' holds the current delivery type's flags, and on the screen state C_State.
Imports JMPUB
Imports JMPUB.Pub1
Imports DevTools
Imports DevExpress.XtraPrinting
Imports System.Data
Imports C1.Win.C1FlexGrid.Classic
Partial Public Class frmGoodInOut
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Runs while a cell is being edited. The F4, F6 and F3 blocks run first. The Select Case then
    ''' handles F2 and F5, and its Case Else exits for every other key. Any runtime error jumps to
    ''' ErrHand.
    ''' </summary>
    Private Sub vsfGoodList_KeyDownEdit(ByVal sender As Object, ByVal eventArgs As C1.Win.C1FlexGrid.KeyEditEventArgs) Handles vsfGoodList.KeyDownEdit
        Dim ctr As Integer = 1
        ' ctr stays 1 for the whole method. It is handed to the SQLLib error routines in ErrHand.
        On Error GoTo ErrHand
        Dim i As Integer
        Dim j As Integer

        Dim tmpBatchs As frmBaseProdBatchSearch
        Dim ValBaseTypeClass As JMPUB.Pub1.enuSRCH_Type
        Dim rowBaseTypeNo As DataRow
        If eventArgs.KeyCode = Keys.F4 Then
            If (C_State = enmScreenState.ssSrcResult) Or _
               (C_State = enmScreenState.ssEdit) Then

                ' F4 only searches the base inventory from the good column (5), and only when the
                ' delivery type has BaseFlag set and BIReterive clear.
                If (vsfGoodList.Col = 5) And rsCurRecDlvType.Rows.Item(0).Item("BaseFlag") And (Not rsCurRecDlvType.Rows.Item(0).Item("BIReterive")) Then
                    txttmpGood.Text = ""
                    ' BaseFlag is already known to be true here, so this IIf always gives
                    ' enuSRCH_Type.BaseInv.
                    ValBaseTypeClass = IIf(rsCurRecDlvType.Rows.Item(0).Item("BaseFlag"), _
                                            enuSRCH_Type.BaseInv, _
                                            rsCurRecDlvType.Rows.Item(0).Item("BaseTypeClass"))
                    With rsCurRecDlvType.Rows.Item(0)
                        ' The detail code goes in the first slot when DetailNo is 1 and in the
                        ' second when DetailNo is 2. The slot that does not match gets -1. IIf
                        ' evaluates both branches, so Val(txtDetailCode.Text) runs either way.
                        NestedBaseSearch(ValBaseTypeClass, .Item("BaseTypeNo"), fraList.Text, Nothing, vsfGoodList, _
                                   IIf(rsCurRecDlvType.Rows.Item(0).Item("DetailNo") = 1, Val(txtDetailCode.Text), -1), _
                                    IIf(rsCurRecDlvType.Rows.Item(0).Item("DetailNo") = 2, Val(txtDetailCode.Text), -1), Nothing, _
                                    collock(5), 1, False, True, True, txtInvCode.Text)
                    End With
                    ' After the grid is filled, duplicate goods are checked and the detail fields
                    ' are refreshed.
                    GoodDubl()
                    fillDetails()

                End If
            End If
        End If

        ' F6 on column 7 opens batch allocation for the current row.
        If eventArgs.KeyCode = Keys.F6 And vsfGoodList.Col = 7 And (C_State = enmScreenState.ssSrcResult Or C_State = enmScreenState.ssEdit) Then
            ' The base columns 1–4 must all be positive only while column 3 is visible. With
            ' column 3 hidden, only the good column 5 must be filled.
            If Not (vsfGoodList.ColHidden(3)) Then
                If Not (vsfGoodList.ValueMatrix(Me.vsfGoodList.Row, 1) > 0 And vsfGoodList.ValueMatrix(Me.vsfGoodList.Row, 2) > 0 And vsfGoodList.ValueMatrix(Me.vsfGoodList.Row, 3) > 0 And vsfGoodList.ValueMatrix(Me.vsfGoodList.Row, 4) > 0) Then ' check no value 

                    Msg("ابتدا اطلاعات مبنا را كامل كنيد ", vbOKOnly)
                    vsfGoodList.Focus()
                    Exit Sub
                End If

            End If
            If vsfGoodList.TextMatrix(Me.vsfGoodList.Row, 5) = "" Then
                Msg("ابتدا كالا را وارد كنيد ", vbOKOnly)
                vsfGoodList.Focus()
                Exit Sub
            End If
            Dim frmbatchallocates As New frmBatchAllocate()
            frmbatchallocates.pf = Me
            ' The allocation form gets this form through pf, so it can work on this grid.
            frmbatchallocates.outcall(0)

            vsfGoodList.FinishEditing(True)

        End If

        ' F6 on column 21 opens location allocation. It has the same checks as column 7, and also
        ' needs the batch column 7. Each failed check restarts editing in the column that is
        ' missing.
        If eventArgs.KeyCode = Keys.F6 And vsfGoodList.Col = 21 And (C_State = enmScreenState.ssSrcResult Or C_State = enmScreenState.ssEdit) Then


            If Not (vsfGoodList.ColHidden(3)) Then
                If Not (vsfGoodList.ValueMatrix(Me.vsfGoodList.Row, 1) > 0 And vsfGoodList.ValueMatrix(Me.vsfGoodList.Row, 2) > 0 And vsfGoodList.ValueMatrix(Me.vsfGoodList.Row, 3) > 0 And vsfGoodList.ValueMatrix(Me.vsfGoodList.Row, 4) > 0) Then ' check no value 

                    Msg("ابتدا اطلاعات مبنا را كامل كنيد ", vbOKOnly)
                    vsfGoodList.StartEditing(Me.vsfGoodList.Row, 3)
                    Exit Sub
                End If

            End If
            If vsfGoodList.TextMatrix(Me.vsfGoodList.Row, 5) = "" Then
                Msg("ابتدا كالا را وارد كنيد ", vbOKOnly)
                vsfGoodList.StartEditing(Me.vsfGoodList.Row, 5)
                Exit Sub
            End If
            If vsfGoodList.TextMatrix(Me.vsfGoodList.Row, 7) = "" Then
                Msg("ابتدا سری کالا را وارد كنيد ", vbOKOnly)
                vsfGoodList.StartEditing(Me.vsfGoodList.Row, 7)
                Exit Sub
            End If
            Dim frmlcnallocates As New frmLcnAllocate()
            frmlcnallocates.pf = Me
            frmlcnallocates.outcall(varRdType, mseFinancYear.Text)

            vsfGoodList.FinishEditing(True)

        End If

        ' F3 on the good column does not check the screen state. SearchCatSpec fills txttmpGood,
        ' and that text is copied into column 5.
        If eventArgs.KeyCode = Keys.F3 Then
            If vsfGoodList.Col = 5 Then
                SearchCatSpec(txttmpGood.Text, Me.txtGoodName.Text)
                vsfGoodList.TextMatrix(vsfGoodList.Row, 5) = txttmpGood.Text

            End If

        End If

        Select Case eventArgs.KeyCode
            Case Keys.F2
                If (C_State = enmScreenState.ssSrcResult) Or _
                   (C_State = enmScreenState.ssEdit) Then
                    If vsfGoodList.Col = 5 Then
                        ' txttmpGood is cleared first, so a cancelled search writes an empty code
                        ' into the cell.
                        txttmpGood.Text = ""
                        DscSrch(enmSearchCode.GoodSearch, txttmpGood, Nothing, _
                                       varCallType, "", Nothing, 0, 0, DataLoadType.Common)
                        vsfGoodList.TextMatrix(eventArgs.Row, eventArgs.Col) = txttmpGood.Text
                        vsfGoodList.FinishEditing(True)
                        ' AfterEdit is raised by hand for column 5, because writing TextMatrix in
                        ' code does not run the row's edit logic.
                        vsfGoodList_AfterEdit(vsfGoodList, New C1.Win.C1FlexGrid.RowColEventArgs(eventArgs.Row, 5))


                    ElseIf vsfGoodList.Col = 3 Then

                        ' i keeps the row where the base search started. The loop below needs it
                        ' after the search may have filled several rows.
                        i = vsfGoodList.Row
                        ' When the BaseInv control is visible, it is passed to the search. The
                        ' returned class is stored back in the delivery type row, and
                        ' BaseInv_Leave is called to apply the choice.
                        If BaseInv.Visible Then
                            ValBaseTypeClass = rsCurRecDlvType.Rows.Item(0).Item("BaseTypeClass")

                            NestedBaseSearch(ValBaseTypeClass, rsCurRecDlvType.Rows.Item(0).Item("BaseTypeNo"), fraList.Text, Nothing, vsfGoodList, _
                                   IIf(NullCheck(rsCurRecDlvType.Rows.Item(0).Item("DetailNo"), -1) = 1, Val(txtDetailCode.Text), -1), _
                                    IIf(NullCheck(rsCurRecDlvType.Rows.Item(0).Item("PrjDetailType"), -1) = 2, Val(txtPrjDetailCode.Text), -1), _
                                    BaseInv, collock(5), 1, True, IIf(NullCheck(rsCurRecDlvType.Rows.Item(0).Item("DetailNo"), -1) = 1, False, True), _
                                    IIf(NullCheck(rsCurRecDlvType.Rows.Item(0).Item("PrjDetailType"), -1) = 2, False, True), txtInvCode.Text)
                            rsCurRecDlvType.Rows.Item(0).Item("BaseTypeClass") = ValBaseTypeClass

                            Call BaseInv_Leave(BaseInv, New System.EventArgs())

                        Else
                            ValBaseTypeClass = IIf(rsCurRecDlvType.Rows.Item(0).Item("BaseFlag"), _
                                                   enuSRCH_Type.BaseInv, _
                                                   rsCurRecDlvType.Rows.Item(0).Item("BaseTypeClass"))


                            NestedBaseSearch(ValBaseTypeClass, rsCurRecDlvType.Rows.Item(0).Item("BaseTypeNo"), fraList.Text, Nothing, vsfGoodList, _
                               IIf(NullCheck(rsCurRecDlvType.Rows.Item(0).Item("DetailNo"), -1) = 1, Val(txtDetailCode.Text), -1), _
                               IIf(NullCheck(rsCurRecDlvType.Rows.Item(0).Item("PrjDetailType"), -1) = 2, Val(txtPrjDetailCode.Text), -1), Nothing, _
                               collock(5), 1, True, IIf(NullCheck(rsCurRecDlvType.Rows.Item(0).Item("DetailNo"), -1) = 1, False, True), _
                               IIf(NullCheck(rsCurRecDlvType.Rows.Item(0).Item("PrjDetailType"), -1) = 2, False, True), txtInvCode.Text)

                        End If

                        vsfGoodList.FinishEditing(True)

                        ' For every row from i down to the end whose column 4 is not blank,
                        ' AfterEdit for column 3 is replayed, so each row the search filled gets
                        ' its own processing.
                        For j = i To vsfGoodList.Rows - 1
                            If Trim(vsfGoodList.TextMatrix(j, 4)) <> "" Then
                                vsfGoodList.Row = i
                                vsfGoodList_AfterEdit(vsfGoodList, New C1.Win.C1FlexGrid.RowColEventArgs(j, 3))
                            End If
                        Next 'j
                        GoodDubl()
                        fillDetails()

                        With vsfGoodList
                            ' The base type group is looked up from columns 2 and 3 of the edited
                            ' row. A positive code sets and locks the type group selector, so
                            ' later rows stay in that group.
                            Dim TmpBgCode As Integer = FindBaseTypeGroup(Trim(.TextMatrix(eventArgs.Row, 2)), Trim(.TextMatrix(eventArgs.Row, 3)))
                            If TmpBgCode > 0 Then
                                txtTypeGroups.Text = CStr(TmpBgCode)
                                cmbTypeGroups.SelectedValue = TmpBgCode
                                cmbTypeGroups.Enabled = False
                            End If
                        End With


                    End If
                End If

            Case Keys.F5
                ' F5 only works on the base column 3.
                If vsfGoodList.Col <> 3 Then Exit Sub
                tmpBatchs = New frmBaseProdBatchSearch
                With tmpBatchs
                    rowBaseTypeNo = rsCurRecDlvType.Rows.Item(0)
                    ' BaseTypeNo is narrowed to Short for outcall. Whatever value rBaseTypeNo
                    ' holds afterwards is written back into the delivery type row.
                    Dim rBaseTypeNo As Short = rowBaseTypeNo.Item("BaseTypeNo")
                    .outcall(rBaseTypeNo)
                    rowBaseTypeNo.Item("BaseTypeNo") = rBaseTypeNo
                End With
                ' The batch search results are copied into columns 2, 7, 3 and 1 only when both
                ' ProdFinancyear and ProdRDBaseno are non-zero. Otherwise the row is left as it
                ' was.
                If ProdFinancyear Then
                    If ProdRDBaseno Then
                        vsfGoodList.TextMatrix(eventArgs.Row, 2) = ProdFinancyear
                        vsfGoodList.TextMatrix(eventArgs.Row, 7) = ProdBatchNo
                        vsfGoodList.TextMatrix(eventArgs.Row, 3) = ProdRDBaseno
                        vsfGoodList.TextMatrix(eventArgs.Row, 1) = ProdBasetypeNo
                    End If
                End If
                vsfGoodList.FinishEditing(True)
                vsfGoodList_AfterEdit(vsfGoodList, New C1.Win.C1FlexGrid.RowColEventArgs(eventArgs.Row, 3))

                i = vsfGoodList.Row
                j = vsfGoodList.Col
                ' nextCol moves the cursor on from the current cell after the F5 result has been
                ' applied.
                nextCol(i, j)

            Case Else
                Exit Sub
        End Select

        Exit Sub
' The error is offered first to the ADO check, then to the VB check. If neither claims it, a
' generic message is pushed. cmdSave is then re-enabled and the cursor is reset.
ErrHand:
        If Not SQLLib.CheckAdoErr(Err, ctr, False) Then
            If Not SQLLib.CheckVBErr(ctr) Then
                SQLLib.PushErr("CmdSave: Unknown Error! ", ctr)
            End If
        End If

        QueryErrors(False)
        Me.cmdSave.Enabled = True
        Me.Cursor = System.Windows.Forms.Cursors.Default

    End Sub

    ''' <summary>
    ''' Runs on key release, after KeyDownEdit. Each block tests a different column or key, so more
    ''' than one block can act on a single key.
    ''' </summary>
    Private Sub vsfGoodList_KeyUpEdit(ByVal sender As Object, ByVal eventArgs As C1.Win.C1FlexGrid.KeyEditEventArgs) Handles vsfGoodList.KeyUpEdit

        If (eventArgs.Col = 21 And (eventArgs.KeyCode = Keys.F1 Or _
                                      eventArgs.KeyCode = Keys.F2 Or _
                                       eventArgs.KeyCode = Keys.F3)) Then
            ' F1, F2 and F3 on column 21 all open the location tree dropdown with only its first
            ' panel visible. Only F2 loads zone locations for the selected inventory before the
            ' dropdown opens.
            Lcndropdown.DropDownFormClassName = "InvAcc.frmLocationTree, InvAcc"
            With CType(Lcndropdown.DropDownForm, frmLocationTree)
                .SplitContainerControl1.PanelVisibility = DevExpress.XtraEditors.SplitPanelVisibility.Panel1
                If eventArgs.KeyCode = Keys.F2 Then
                    .outcall(LcnType.LcnZone, 0, True, Nothing, dcmInvCode.SelectedValue, "%", 0, -1, -1)
                End If
            End With
            Me.vsfGoodList.ColumnCollection(21).Editor = Lcndropdown
            Lcndropdown.OpenDropDown()

        End If

        If eventArgs.Col = 22 Then
            Dim r As Integer
            Dim c As Integer
            If eventArgs.KeyCode = Keys.P Then
                ' The handler is removed before it is added, so repeated P presses leave
                ' OnPrintPage attached once and each page is not drawn several times.
                RemoveHandler PrintDocument1.PrintPage, AddressOf OnPrintPage
                AddHandler PrintDocument1.PrintPage, AddressOf OnPrintPage
                With PageSetupDialog1
                    .Document = PrintDocument1
                    .PageSettings = PrintDocument1.DefaultPageSettings
                End With
                PrintDialog1.UseEXDialog = True
                PrintDialog1.Document = PrintDocument1
                PrintPreviewDialog1.Document = PrintDocument1
                ' The page settings come from PageSetupDialog1, which was just pointed at the
                ' document's own defaults. The dialog is never shown here, so the document prints
                ' with its current settings.
                PrintDocument1.DefaultPageSettings = PageSetupDialog1.PageSettings
                PrintDocument1.Print()
                vsfGoodList.Focus()
                r = eventArgs.Row
                c = vsfGoodList.Col
                nextCol(r, c)
            Else
                If eventArgs.KeyCode = Keys.Enter Then
                    ' Enter on column 22 passes the row first and the column second to nextCol,
                    ' the same order as the P branch.
                    vsfGoodList.Col = 22
                    c = eventArgs.Row
                    r = vsfGoodList.Col
                    nextCol(c, r)
                End If
            End If
        End If

        If eventArgs.KeyCode = Keys.F2 And eventArgs.Col = 18 Then

            ' The column-18 good search runs only in the Add or search-result state, and only when
            ' collock(5) is false.
            If Not ((C_State = enmScreenState.ssAdd) Or _
               (C_State = enmScreenState.ssSrcResult)) Or collock(5) Then Exit Sub

            DscSrch(enmSearchCode.GoodSearch, Me.txtGoodCode, Me.txtGoodName, IIf(SystemID = SYSTEM_ID.SID_Acc, CallTypeEnum.ClcAcc, CallTypeEnum.Clc), "", Nothing, 0, 0, DataLoadType.Common)
            ' The queued Enter key commits the cell after the search. The trimmed good code is
            ' then written into the cell.
            SendKeys.Send("{Enter}")
            vsfGoodList.TextMatrix(eventArgs.Row, eventArgs.Col) = Trim(txtGoodCode.Text)

        End If

        If ChangeFlag Then

            ' When ChangeFlag is set and the selection covers all of the trimmed edit text, Enter
            ' is sent to commit the cell automatically. Combo columns are skipped. For example,
            ' EditText "  12 " trims to "12", which is 2 characters, so a selection length of 2
            ' sends Enter.
            If Len(vsfGoodList.EditSelText) > 0 Then
                If Len(Trim(vsfGoodList.EditText)) = vsfGoodList.EditSelLength Then
                    If vsfGoodList.ComboList = "" Then
                        SendKeys.Send("{Enter}")
                    End If
                End If

            End If


        End If


    End Sub

    ''' <summary>
    ''' When focus leaves the grid, the current row is removed if its good column is empty, it is
    ''' not the last row, and Row is above 0. The rows are then renumbered.
    ''' </summary>
    Private Sub vsfGoodList_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles vsfGoodList.Leave

        If vsfGoodList.TextMatrix(vsfGoodList.Row, 5) = "" And vsfGoodList.Row <> vsfGoodList.Rows - 1 And (vsfGoodList.Row > 0) Then

            vsfGoodList.RemoveItem(CInt(vsfGoodList.Row))

            insertRowNumberOLE(vsfGoodList)

        End If
    End Sub

    ''' <summary>
    ''' Asks the I_AllowChangeGLVH procedure whether the document for this financial year, inventory
    ''' and date may still be changed. The result is False when no row comes back, or when Mode is
    ''' 11, 12 or 21. Each of those three modes shows its own message, and an empty result shows
    ''' nothing.
    ''' </summary>
    Function AllowForChange(ByRef Finance_ As String, ByRef InveCode_ As String, ByRef Date_ As String) As Boolean
        AllowForChange = False
        ' Single quotes in the year and date are doubled so they stay inside the SQL literals. The
        ' inventory code goes through Val, so "12abc" becomes 12 and non-numeric text becomes 0.
        Dim TmpSql As String = "I_AllowChangeGLVH '" & Replace(Finance_, "'", "''") & "'," & Val(InveCode_) & ",'" & Replace(Date_, "'", "''") & "'"
        Dim rstAllowChange As DataTable = SQLLib.SelectX(TmpSql, Nothing, "", True, 0, 200, False, False, 3600)
        If rstAllowChange.Rows.Count > 0 Then
            If rstAllowChange.Rows(0).Item("Mode") = 11 Then
                MsgBox(" براى انبار:" & InveCode_ & " رسيد انتقال پايان دوره صادر شده است.تغييرات ممكن نيست")
            ElseIf rstAllowChange.Rows(0).Item("Mode") = 12 Then
                MsgBox(" براى انبار:" & InveCode_ & " تحويل انتقال پايان دوره صادر شده است.تغييرات ممكن نيست")
            ElseIf rstAllowChange.Rows(0).Item("Mode") = 21 Then
                MsgBox("تاريخ آخرين انبار گردانى انبار:" & InveCode_ & " از تاريخ سند مذكور بزرگتر است")
            Else
                AllowForChange = True
            End If
        End If
        ' The result table is disposed whether or not a row was returned.
        rstAllowChange.Dispose()
    End Function


End Class
