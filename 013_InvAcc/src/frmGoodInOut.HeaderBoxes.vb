' Fills and maintains the header area of the goods receipt and delivery form. fullBaseRetrieve
' copies a base document's items into the goods grid. It checks each good against the category
' rules of the current document type, fills the stock, batch and unit columns, and flags duplicate
' goods. It reads all its switches from the first row of rsCurRecDlvType, so that table must be
' loaded before it runs. The relation menu finds the current document and opens the relation form
' for it, and the other handlers set ChangeFlag, show status hints, filter keys and match typed
' codes to combo boxes.
Option Strict Off
Option Explicit On


Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Imports JMPUB
Imports C1.Win.C1FlexGrid.Classic
Imports System.Windows.Forms
Imports System.Drawing
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid
Imports DevExpress.XtraBars

Partial Public Class frmGoodInOut
    Inherits DevExpress.XtraEditors.XtraForm


    ''' <summary>
    ''' Copies the items of a base document, given by financial year and number, into vsfGoodList,
    ''' and may also fill the header detail codes. It stops quietly on a zero or negative number or
    ''' an empty year. It asks for a warehouse when none is selected and rejects a number that is
    ''' not numeric. The Val check runs first, so text such as "abc" gives 0 and returns before the
    ''' IsNumeric message is shown.
    ''' </summary>
    Private Sub fullBaseRetrieve(ByRef txtBaseYear As String, ByRef txtBaseNo As String)
        ' Any runtime error jumps to the end of the method, which shows the error message. Rows
        ' filled so far stay in the grid.
        On Error GoTo OnError
        Dim varCount As Short
        Dim rsBaseFB As DataTable
        Dim TableParent As String
        Dim rsTemp As DataTable
        Dim rsStockDoc As DataTable
        Dim str As String

        If Val(txtBaseNo) <= 0 Then
            Exit Sub
        End If
        If Trim(txtBaseYear) = "" Then
            Exit Sub
        End If
        If dcmInvCode.SelectedIndex = -1 Then
            str = "انبار را انتخاب كنيد"
            JMPUB.Message.Msg(str)
            Exit Sub
        End If

        If Not IsNumeric(txtBaseNo) Then
            MsgBox("مقدار اشتباه است")
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor

        ' When BaseFlag is set, BaseTypeClass 3 reads G_GRD_vwBase and any other class reads
        ' G_GRD_vwBaseRD. For classes below 3 the filter below also narrows by the warehouse in
        ' BaseInv and by RDType.
        If rsCurRecDlvType.Rows(0)("BaseFlag") Then TableParent = IIf(rsCurRecDlvType.Rows(0)("BaseTypeClass") = 3, " G_GRD_vwBase ", " G_GRD_vwBaseRD ")

        'cur: datatypeedition
        rsBaseFB = JMPUB.SQLLib.UseX(TableParent,
                                                                                            "TypeNo = " & rsCurRecDlvType.Rows(0)("BaseTypeNo") & " and FinancYear = " & Val(txtBaseYear) & " and RDBaseNo = " & txtBaseNo &
        IIf(rsCurRecDlvType.Rows(0)("BaseFlag") And rsCurRecDlvType.Rows(0)("BaseTypeClass") < 3, " and InvCode = " & Val(BaseInv.Text) & " and RDType = " & rsCurRecDlvType.Rows(0)("BaseTypeClass"), ""), Nothing, "BaseItemRow")

        If rsBaseFB.Rows.Count = 0 Then
            str = "اين " + rsCurRecDlvType.Rows(0)("BaseName") + " وجود ندارد"
            JMPUB.Message.Msg(str)

            Me.Cursor = Cursors.Default

            Exit Sub
        End If
        'cur: datatypeedition
        If rsCurRecDlvType.Rows(0)("BHReterive") And txtDetailCode.Visible = True Then
            ' DetailNo 1 takes DetailCode1 and any other value takes DetailCode2. The Leave
            ' handler is called after the text is set, so the lookup runs on the new code.
            txtDetailCode.Text = IIf(rsCurRecDlvType.Rows(0)("DetailNo") = 1, rsBaseFB.Rows(0)("DetailCode1"), rsBaseFB.Rows(0)("DetailCode2"))
            txtDetailCode_Leave(txtDetailCode, New System.EventArgs())

            If txtPrjDetailCode.Visible = True And JMPUB.Tools.NullCheck(rsCurRecDlvType.Rows(0)("PrjDetailType"), 0) > 0 Then
                txtPrjDetailCode.Text = IIf(rsCurRecDlvType.Rows(0)("PrjDetailType") = 1, rsBaseFB.Rows(0)("DetailCode1"), rsBaseFB.Rows(0)("DetailCode2"))
                txtPrjDetailCode_Leave(txtPrjDetailCode, New System.EventArgs())
            End If
        End If


        ' With BIReterive off, only the header fields above are filled and the grid is left
        ' untouched.
        If Not rsCurRecDlvType.Rows(0)("BIReterive") Then
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        With vsfGoodList
            ' New rows start on the last grid row when its good code is empty or "*". Otherwise a
            ' fresh row is appended first.
            If Trim(vsfGoodList.TextMatrix(vsfGoodList.Rows - 1, 5)) = "" Or Trim(vsfGoodList.TextMatrix(vsfGoodList.Rows - 1, 5)) = "*" Then
                varCount = vsfGoodList.Rows - 1
            Else
                varCount = vsfGoodList.Rows
                .Rows = .Rows + 1
            End If
            ' A good the document type may not use only shows a message. varCount does not advance
            ' for it, so the next allowed good is written to the same row.
            For Each rsParent As DataRow In rsBaseFB.Rows
                'cur: datatypeedition
                JMPUB.Pub1.cond = " GoodCode = '" & Replace(rsParent("GoodCode").ToString(), "'", "''") & "'"

                JMPUB.Pub1.cond = JMPUB.Pub1.cond & " AND  RdType = " & varRdType & " AND RecDlvType = " & dcmTypeNo.SelectedValue

                'cur: datatypeedition
                rsTemp = JMPUB.SQLLib.UseX("I_vwCatRDTypeAllowV", JMPUB.Pub1.cond, Nothing, "")
                ' A good with no category row stops the whole import. Rows already written stay in
                ' the grid and the trailing row count is not reset.
                If rsTemp.Rows.Count = 0 Then
                    MsgBox("Error In find GoodCode " & rsParent("GoodCode") & " IN I_vwCatRDTypeAllowV")
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If
                'cur: datatypeedition
                If Not rsTemp.Rows(0)("AllowFlag") Then
                    MsgBox("كالاي " & rsParent("GoodCode") & " مربوط به طبقه ايي است كه اجازه دسترسي به آن براي " & Trim(dcmTypeNo.Text) & " وجود ندارد ")
                Else
                    'cur: datatypeedition
                    .TextMatrix(varCount, 5) = rsParent("GoodCode")
                    .TextMatrix(varCount, 28) = rsParent("GoodCode")
                    .TextMatrix(varCount, 6) = rsParent("GoodName")
                    ' Remaining amount is Amount minus compeletedAmount, never below zero. For
                    ' example, 10 ordered and 12 completed gives 0, and 10 ordered and 4 completed
                    ' gives 6.
                    .TextMatrix(varCount, 13) = IIf((rsParent("Amount") - rsParent("compeletedAmount")) > 0, rsParent("Amount") - rsParent("compeletedAmount"), 0)
                    .TextMatrix(varCount, 14) = rsParent("countunit")
                    .TextMatrix(varCount, 3) = rsParent("RDBaseNo")
                    .TextMatrix(varCount, 1) = rsParent("typeNo")
                    .TextMatrix(varCount, 2) = rsParent("financYear")
                    .TextMatrix(varCount, 4) = rsParent("ItemRow")
                    If rsCurRecDlvType.Rows(0)("RowDescFlag") Then
                        .TextMatrix(varCount, 23) = JMPUB.Tools.NullCheck(rsParent("RowDesc"), "")
                    End If

                    vsfGoodList.TextMatrix(varCount, 19) = JMPUB.Tools.NullCheck(rsParent("ProdBatchNo"), "")
                    vsfGoodList.TextMatrix(varCount, 20) = JMPUB.Tools.NullCheck(rsParent("prodbatchyear"), "")
                    vsfGoodList.TextMatrix(varCount, 18) = JMPUB.Tools.NullCheck(rsParent("Prodgoodcode"), "")

                    ' The second unit columns are filled only when column 11 is shown. Column 11
                    ' uses the full Amount, not the remainder, so Amount 12 with unitsratio 4
                    ' gives 3, and a ratio of 0 or less leaves it blank.
                    If Not .ColHidden(11) Then
                        .TextMatrix(varCount, 17) = rsParent("unitsratio")
                        If rsParent("unitsratio") > 0 Then
                            .TextMatrix(varCount, 11) = rsParent("Amount") / rsParent("unitsratio")
                        End If
                        .TextMatrix(varCount, 12) = IIf(IsDBNull(rsParent("secondunit")), "", Trim(CStr(rsParent("secondunit"))))
                    End If
                    ' The row keeps its link to the base record: id for class 3 bases and RD_UID
                    ' for the lower classes.
                    If rsCurRecDlvType.Rows(0)("BaseFlag") And rsCurRecDlvType.Rows(0)("BaseTypeClass") = 3 Then
                        .TextMatrix(varCount, 24) = rsParent("id")
                    End If
                    If rsCurRecDlvType.Rows(0)("BaseFlag") And rsCurRecDlvType.Rows(0)("BaseTypeClass") < 3 Then
                        .TextMatrix(varCount, 26) = rsParent("RD_UID")
                    End If
                    Dim varRemain As Double
                    varRemain = .TextMatrix(varCount, 13)
                    ' StableAmount is called only after column 13 holds the remaining amount, and
                    ' it receives that value.
                    Call StableAmount(varCount, varRemain)

                    If rsCurRecDlvType.Rows(0)("batchFlag") Then
                        vsfGoodList.TextMatrix(varCount, 7) = IIf(IsDBNull(rsParent("BatchNo")), "", rsParent("BatchNo"))
                        vsfGoodList.TextMatrix(varCount, 8) = IIf(IsDBNull(rsParent("batchyear")), "", rsParent("batchyear"))
                        ' Column 9 joins the batch description and expiry date with "#", and
                        ' either part may be empty.
                        vsfGoodList.TextMatrix(varCount, 9) = JMPUB.Tools.NullCheck(rsParent("batchDsc"), "") + "#" + JMPUB.Tools.NullCheck(rsParent("strExpireDate"), "")
                    End If


                    ' Stock is read for the selected warehouse and the good. With batches on, it
                    ' uses the batch number and year just written to columns 7 and 8. With batches
                    ' off, it uses batch 0 and the current financial year.
                    rsStockDoc = JMPUB.SQLLib.UseX("GoodStock", "InvCode = " & dcmInvCode.SelectedValue &
                            " and GoodCode    =  '" & Replace(rsParent("GoodCode").ToString(), "'", "''") & "'" &
                            " and batchNo     =   " & IIf(rsCurRecDlvType.Rows(0)("batchFlag"), vsfGoodList.ValueMatrix(varCount, 7), 0) &
                            " and batchYear   =   " & IIf(rsCurRecDlvType.Rows(0)("batchFlag"), vsfGoodList.ValueMatrix(varCount, 8), JMPUB.Pub1.objYear.Financyear) &
                            " and FinancYear ='" & Replace(mseFinancYear.Text, "'", "''") & "'", Nothing, "")

                    ' When no stock row matches, column 10 keeps whatever it held before.
                    If rsStockDoc.Rows.Count > 0 Then
                        .TextMatrix(varCount, 10) = rsStockDoc.Rows(0)("stock")
                    End If
                    rsStockDoc.Dispose()
                    'Chk Duplicate Good
                    Dim mGoodCode As String
                    Dim varNewRow As Integer

                    mGoodCode = vsfGoodList.TextMatrix(varCount, 5)
                    JMPUB.Pub1.cond = "GoodCode = '" & Replace(mGoodCode, "'", "''") & "'"
                    ' The search for the same good code in column 5 starts at the first data row.
                    ' If the first hit is the current row, it searches again below it. A hit in
                    ' any other row paints the current row yellow; otherwise the row is painted
                    ' white.
                    varNewRow = vsfGoodList.FindRow(mGoodCode, vsfGoodList.FixedRows, 5, False)
                    If varNewRow = varCount Then varNewRow = vsfGoodList.FindRow(mGoodCode, varCount + 1, 5, False)
                    If varNewRow > 0 And varNewRow <> varCount Then
                        vsfGoodList.Cell(CellPropertySettings.flexcpBackColor, varCount, 1, varCount, vsfGoodList.Cols - 1) = Color.Yellow
                    Else
                        vsfGoodList.Cell(CellPropertySettings.flexcpBackColor, varCount, 1, varCount, vsfGoodList.Cols - 1) = Color.White
                    End If
                    varCount = varCount + 1

                End If
                ' The grid grows by one row per base item. The reset after the loop trims it back
                ' to the filled rows plus one empty row.
                .Rows = .Rows + 1
            Next
            '*****************************************************
            .Rows = varCount + 1
            ' When column 3 is visible, the trailing empty row gets the base type number and the
            ' current financial year in advance.
            If Not (vsfGoodList.ColHidden(3)) And (vsfGoodList.Rows > 1) Then
                vsfGoodList.TextMatrix(vsfGoodList.Rows - 1, 1) = rsCurRecDlvType.Rows(0)("BaseTypeNo")
                vsfGoodList.TextMatrix(vsfGoodList.Rows - 1, 2) = Pub1.objYear.Financyear
            End If
            '**************************************************************************************************
            varCount = .FindRow("*", .FixedRows, 4)
            If varCount <> -1 Then vsfGoodList.RemoveItem(varCount)
            JMPUB.Tools.insertRowNumberOLE(vsfGoodList)
        End With

        Me.Cursor = Cursors.Default
        '30/04/1389
        Exit Sub


        '*********************************************************
OnError:
        ' The cursor is restored here as well, so a failure never leaves the wait cursor showing.
        Me.Cursor = Cursors.Default
        MsgBox(Err.Description)
    End Sub

    Private Sub tempDocNo_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tempDocNo.TextChanged
        ' Any edit to these header fields sets ChangeFlag.
        ChangeFlag = True
    End Sub
    '2385758
    Private Sub tlbMain_ButtonMenuClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles HeaderRelation.Click, DetailRelation.Click
        Dim Menu As ToolStripItem = CType(eventSender, ToolStripMenuItem)
        Dim varCondi As String = ""
        Dim varRS As DataTable
        Dim varRefNo As Integer
        Dim frmObjRel As New frmObjectRelation
        If Trim(mseRDNo.Text) = "" Then
            Exit Sub
        End If
        ' The filter is built from the header text boxes, not the combo boxes, so it reflects the
        ' codes typed there.
        varCondi = " RdType = " & varRdType & " and FinancYear = '" & Replace(Trim(mseFinancYear.Text), "'", "''") & "' and RDNo=" & Val(mseRDNo.Text) & " and TypeNo = " & Val(Trim(txtTypeNo.Text)) & " and invcode = " & Val(Trim(txtInvCode.Text))
        varRS = JMPUB.SQLLib.UseX("goodrecdlvv", varCondi, Nothing, "")
        If varRS.Rows.Count = 0 Then
            varRS.Dispose()
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        '2004/04/24 جهت باز نمودن صفحه ارجاع يا مرجع که از چه سند ارجاع داده شده و يا به چه سندي ارجاع شده
        varRefNo = varRS.Rows(0)("idRD")
        varRS.Dispose()
        Select Case Menu.Name
            Case "DetailRelation"
                ' The reference toolbar item is tagged "D" for detail or "H" for header. The last
                ' argument of outcall differs the same way: True for detail and False for header.
                Me.tlbMain.Items("TlbRefrence").Tag = "D"
                frmObjRel.outcall(varRdType, Trim(mseFinancYear.Text), Trim(txtTypeNo.Text), Trim(mseRDNo.Text), varRefNo, True, True)
            Case "HeaderRelation"
                Me.tlbMain.Items("TlbRefrence").Tag = "H"
                frmObjRel.outcall(varRdType, Trim(mseFinancYear.Text), Trim(txtTypeNo.Text), Trim(mseRDNo.Text), varRefNo, True, False)
        End Select
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub txtDesc_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtDesc.TextChanged, mseStrDate.TextChanged
        ChangeFlag = True
    End Sub
    Private Sub txtDetailCode_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtDetailCode.TextChanged
        ChangeFlag = True
    End Sub

    Private Sub txtDetailCode_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtDetailCode.Enter
        Dim str As String
        ' A status bar hint shows that F2 searches the detail accounts while the box has focus.
        str = "F2:جستجو حساب تفصيل"
        DevTools.stbMsg(str)
    End Sub
    Private Sub txtDetailCode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtDetailCode.Leave
        ' RetDetailAcc is given the code and its description box, and the hint is cleared when
        ' focus leaves.
        JMPUB.Tools.RetDetailAcc(txtDetailCode.Text, txtDetailDesc.Text)
        Dim str As String
        str = ""
        DevTools.stbMsg(str)

    End Sub

    Private Sub txtInvCode_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInvCode.Enter
    End Sub

    Private Sub txtInvCode_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtInvCode.KeyPress
        ' The key is passed through the numeric filter. If the filter sets it to 0, Handled drops
        ' the key.
        Dim KeyAscii As Short = AscW(eventArgs.KeyChar)
        JMPUB.Tools.PrgKeyPress(KeyAscii, KeyMode.Numeric)
        eventArgs.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub txtInvCode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInvCode.Leave
    End Sub

    Private Sub txtInvCode_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles txtInvCode.Validating
        Dim Cancel As Boolean = eventArgs.Cancel

        ' The typed code selects the matching warehouse. With no match, the code, type number and
        ' type name are cleared. Cancel is never set, so focus always moves on.
        ' The code is given in the list's own type: Mono's combo matches a value without converting it (the text "1" found no warehouse).
        dcmInvCode.SelectedValue = Convert.ChangeType(Val(txtInvCode.Text), Invs.Columns("InvCode").DataType)
        ' The empty Else branch leaves the matched warehouse selected with no further change.
        If dcmInvCode.SelectedIndex = -1 Then
            txtInvCode.Text = ""
            txtTypeNo.Text = ""
            dcmTypeNo.Text = ""
        Else
        End If
        eventArgs.Cancel = Cancel
    End Sub
    Private Sub txtPrjDetailCode_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtPrjDetailCode.TextChanged
        ChangeFlag = True
    End Sub
    Private Sub txtPrjDetailCode_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtPrjDetailCode.Enter
        Dim str As String
        str = "F2:جستجو حساب تفصيل"
        DevTools.stbMsg(str)
    End Sub

    Private Sub txtPrjDetailCode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtPrjDetailCode.Leave
        ' Works like the detail code box, but for the project detail code and its description.
        JMPUB.Tools.RetDetailAcc(txtPrjDetailCode.Text, txtPrjDetailDesc.Text)
        Dim str As String
        str = ""
        DevTools.stbMsg(str)
    End Sub

    Private Sub txtRecDeliver_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtRecDeliver.TextChanged
        ChangeFlag = True
    End Sub

    Private Sub txtRecDeliver_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtRecDeliver.Leave
    End Sub
    Private Sub txtSerialNo_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtSerialNo.TextChanged
        ChangeFlag = True
    End Sub
    Private Sub txtTypeGroups_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtTypeGroups.KeyPress
        Dim KeyAscii As Short = AscW(eventArgs.KeyChar)
        ' Uses the same numeric key filter as the warehouse code box.
        JMPUB.Tools.PrgKeyPress(KeyAscii, KeyMode.Numeric)
        eventArgs.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub txtTypeGroups_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles txtTypeGroups.Validating
        Dim Cancel As Boolean = eventArgs.Cancel
        ' Matches on the trimmed text as a string. With no match the text is cleared, and Cancel
        ' is left as it was.
        cmbTypeGroups.SelectedValue = Trim(txtTypeGroups.Text)
        If cmbTypeGroups.SelectedIndex = -1 Then
            txtTypeGroups.Text = ""
            'cur: datatypeedition
        End If
        eventArgs.Cancel = Cancel
    End Sub

    Private Sub txtTypeNo_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTypeNo.Enter
    End Sub
End Class
