' Handles the end of an edit in the goods list grid while the form is in new or update state, and
' acts on the column that was edited. It validates the value, fills dependent cells of the same
' row and checks codes, bases and batches against the database through SelectX and UseX. Every
' branch is steered by settings in the first row of rsCurRecDlvType. The branches also share the
' form-level values OldValue, OldCell, cond and GoodComboList: the base-number branch builds
' GoodComboList in "*|ItemRow<Tab>GoodCode<Tab>GoodName" form, and the item-row branch parses that
' form back. Edits that reach the end renumber the rows and run GoodDubl. SqlNumber normalizes
' numeric cell text before it is put into SQL.
Imports JMPUB
Imports DevExpress.Utils.Menu
Imports System.ComponentModel
Imports C1.Win.C1FlexGrid.Classic

Partial Public Class frmGoodInOut
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub vsfGoodList_AfterEdit(ByVal sender As Object, ByVal eventArgs As C1.Win.C1FlexGrid.RowColEventArgs) Handles vsfGoodList.AfterEdit
        ' Any runtime error, such as a failed conversion or SqlNumber rejecting text, jumps to the
        ' handler at the end. The handler shows the error text, and the rest of the method,
        ' including renumbering and GoodDubl, is skipped.
        On Error GoTo ErrorHandler
        ChangeFlag = False
        ' An edit of column 3 that leaves its trimmed text equal to OldValue ends the method
        ' before the state check, so nothing further runs.
        If eventArgs.Col = 3 And Trim(vsfGoodList.TextMatrix(eventArgs.Row, eventArgs.Col)) = Trim(OldValue) Then Exit Sub
        ' stop after edit for 3 row automatically

        If Not (C_State = enmScreenState.sNew Or C_State = enmScreenState.sUpdate) Then
            Exit Sub
        End If
        ' When the last row has a good code or item row and column 4 or 5 is edited, one blank row
        ' is appended. While the BaseNo column is visible, the new row is given TypeNo from
        ' BaseTypeNo and the current financial year, so the base lookups can run on it.
        If eventArgs.Row = vsfGoodList.Rows - 1 And (eventArgs.Col = 5 Or eventArgs.Col = 4) Then
            ' add Brank Row in endRows if cellContents valid    
            If Trim(vsfGoodList.TextMatrix(eventArgs.Row, DlvColIndex.GoodCode)) <> "" _
            Or Trim(vsfGoodList.TextMatrix(eventArgs.Row, DlvColIndex.ItemRow)) <> "" Then
                vsfGoodList.Rows = vsfGoodList.Rows + 1
                If vsfGoodList.ColHidden(DlvColIndex.BaseNo) = False And vsfGoodList.Rows > 1 Then
                    vsfGoodList.TextMatrix(vsfGoodList.Rows - 1, DlvColIndex.TypeNo) = rsCurRecDlvType.Rows(0)("BaseTypeNo")
                    vsfGoodList.TextMatrix(vsfGoodList.Rows - 1, DlvColIndex.FinancYear) = objYear.Financyear

                End If

            End If

        End If
        ' An unchanged cell (trimmed text equal to OldCell) stops here, so none of the
        ' calculations, renumbering or GoodDubl run.
        If Trim(vsfGoodList.TextMatrix(eventArgs.Row, eventArgs.Col)) = OldCell Then
            Exit Sub
        ElseIf eventArgs.Col = DlvColIndex.GoodCode Then
            If vsfGoodList.TextMatrix(eventArgs.Row, eventArgs.Col) = "" Then
                ' Clearing the good code blanks every cell to its right in the row, from Col + 1
                ' through the last column.
                vsfGoodList.Cell(CellPropertySettings.flexcpText, eventArgs.Row, eventArgs.Col + 1, eventArgs.Row, vsfGoodList.Cols - 1) = ""
                Exit Sub
            Else
                If vsfGoodList.TextMatrix(eventArgs.Row, eventArgs.Col).Contains("|") Then
                    ' Text chosen from a list may carry more after a pipe. Only the trimmed part
                    ' before the first "|" is kept, e.g. "A100 | Bolt" becomes "A100".
                    vsfGoodList.TextMatrix(eventArgs.Row, eventArgs.Col) = vsfGoodList.TextMatrix(eventArgs.Row, eventArgs.Col).Split("|")(0).Trim()

                End If
            End If
            If rsCurRecDlvType.Rows(0)!BaseFlag And rsCurRecDlvType.Rows(0)!BIReterive Then
                With vsfGoodList
                    ' برگشت از فروش 
                    Dim rs As DataTable
                    ' Embedded single quotes in the old code, new code and OldGoodCode are
                    ' doubled. The invoiceNo cell is passed as a number, and the function's single
                    ' result replaces that cell.
                    Dim str As String = "select dbo.I_fnGoodSubsAmount('" & Replace(.TextMatrix(eventArgs.Row, DlvColIndex.GoodCodeOLD), "'", "''") & "' , '" & Replace(.TextMatrix(eventArgs.Row, DlvColIndex.GoodCode), "'", "''") & "' , '" & Replace(OldGoodCode, "'", "''") & " ' , " & .ValueMatrix(eventArgs.Row, DlvColIndex.invoiceNo) & ")"
                    rs = SelectX(str)
                    If rs.Rows.Count > 0 Then
                        .TextMatrix(eventArgs.Row, DlvColIndex.invoiceNo) = rs.Rows(0)(0)
                        ' The second quantity is the quantity divided by the units ratio (column 17), e.g.
                        ' 24 / 12 = 2, as the base lines load it; a ratio of zero leaves it.
                        If Val(.TextMatrix(eventArgs.Row, DlvColIndex.Price)) > 0 Then .TextMatrix(eventArgs.Row, DlvColIndex.InvoiceVAmount) = Val(.TextMatrix(eventArgs.Row, DlvColIndex.invoiceNo)) / Val(.TextMatrix(eventArgs.Row, DlvColIndex.Price))

                    End If

                End With
            Else
                ' On a failed GoodCode_Valid check, the code, old code and name cells are cleared,
                ' and the method ends before the quantity checks.
                If Not GoodCode_Valid(eventArgs.Row, eventArgs.Col) Then
                    vsfGoodList.TextMatrix(eventArgs.Row, DlvColIndex.GoodCode) = ""
                    vsfGoodList.TextMatrix(eventArgs.Row, DlvColIndex.GoodCodeOLD) = ""
                    vsfGoodList.TextMatrix(eventArgs.Row, DlvColIndex.GoodName) = ""
                    Exit Sub
                End If
            End If
        ' Column 11 holds the second quantity and column 17 the units ratio, so the quantity is their product.
        ElseIf eventArgs.Col = DlvColIndex.InvoiceVAmount And Val(vsfGoodList.TextMatrix(eventArgs.Row, DlvColIndex.InvoiceVAmount)) > 0 And Val(vsfGoodList.TextMatrix(eventArgs.Row, DlvColIndex.Price)) > 0 Then
            ' Worked example: a second quantity of 3 and a Price cell of 5 give invoiceNo 15. If
            ' either value is zero or non-numeric, Val yields 0 and invoiceNo is left unchanged.
            vsfGoodList.TextMatrix(eventArgs.Row, DlvColIndex.invoiceNo) = Val(vsfGoodList.TextMatrix(eventArgs.Row, DlvColIndex.InvoiceVAmount)) * Val(vsfGoodList.TextMatrix(eventArgs.Row, DlvColIndex.Price))

        End If
        If eventArgs.Col = DlvColIndex.invoiceNo Or eventArgs.Col = DlvColIndex.InvoiceVAmount Then
            ' The check reads invoiceNo even when InvoiceVAmount was the edited cell. Val of empty
            ' or non-numeric text is 0, so such input is rejected and invoiceNo is emptied.
            If Val(vsfGoodList.TextMatrix(eventArgs.Row, DlvColIndex.invoiceNo)) <= 0 Then
                MsgBox("مقدار نادرست است.")
                vsfGoodList.TextMatrix(eventArgs.Row, DlvColIndex.invoiceNo) = String.Empty
                Exit Sub
            End If
        End If
        If eventArgs.Col = DlvColIndex.invoiceNo Then

            ' A second quantity already present is left alone. It is filled, as the quantity divided
            ' by the units ratio, only while column 11 is visible, the ratio above zero and the
            ' second quantity empty.
            If (Not vsfGoodList.ColHidden(11) And Val(vsfGoodList.TextMatrix(eventArgs.Row, DlvColIndex.invoiceNo)) > 0 And Val(vsfGoodList.TextMatrix(eventArgs.Row, DlvColIndex.Price)) > 0 And vsfGoodList.TextMatrix(eventArgs.Row, DlvColIndex.InvoiceVAmount) = "") Then
                vsfGoodList.TextMatrix(eventArgs.Row, DlvColIndex.InvoiceVAmount) = Val(vsfGoodList.TextMatrix(eventArgs.Row, DlvColIndex.invoiceNo)) / Val(vsfGoodList.TextMatrix(eventArgs.Row, DlvColIndex.Price))

            End If
        End If
        If eventArgs.Col = 15 Then
            ' Column 16 is recalculated as column 15 times column 13, e.g. 4 × 2.5 = 10.
            ' Non-numeric text counts as 0.
            vsfGoodList.TextMatrix(eventArgs.Row, 16) = Val(vsfGoodList.TextMatrix(eventArgs.Row, 15)) * Val(vsfGoodList.TextMatrix(eventArgs.Row, 13))

        End If
        If eventArgs.Col = 16 And Val(vsfGoodList.TextMatrix(eventArgs.Row, DlvColIndex.invoiceNo)) > 0 Then
            ' This is the inverse of the step above, e.g. 10 / 2.5 = 4 in column 15. It runs only
            ' while invoiceNo is above zero.
            vsfGoodList.TextMatrix(eventArgs.Row, 15) = Val(vsfGoodList.TextMatrix(eventArgs.Row, 16)) / Val(vsfGoodList.TextMatrix(eventArgs.Row, 13))

        End If
        If eventArgs.Col = DlvColIndex.FinancYear Then
            ' Changing the financial year blanks every later cell of the row, including BaseNo and
            ' everything filled from it.
            vsfGoodList.Cell(CellPropertySettings.flexcpText, eventArgs.Row, eventArgs.Col + 1, eventArgs.Row, vsfGoodList.Cols - 1) = ""
        End If
        If eventArgs.Col = DlvColIndex.BaseNo Then
            ' For base types of class below 3, a base inventory is required first. Without one,
            ' the base number is cleared and focus moves to BaseInv.
            If rsCurRecDlvType.Rows(0)("BaseFlag") And rsCurRecDlvType.Rows(0)("BaseTypeClass") < 3 And BaseInv.Text = "" Then
                Dim str As String
                str = "انبار مبنا را مشخص كنيد"
                Message.Msg(str, MsgBoxStyle.OkOnly)
                vsfGoodList.TextMatrix(eventArgs.Row, DlvColIndex.BaseNo) = ""
                BaseInv.Focus()
                Exit Sub
            ElseIf vsfGoodList.TextMatrix(eventArgs.Row, DlvColIndex.GoodCode).Trim = "" Then
                vsfGoodList.Cell(CellPropertySettings.flexcpText, eventArgs.Row, eventArgs.Col + 1, eventArgs.Row, vsfGoodList.Cols - 1) = ""
            End If
            ' The base lookup needs TypeNo, FinancYear and BaseNo all present. Otherwise
            ' GoodComboList is emptied.
            If Trim(vsfGoodList.TextMatrix(eventArgs.Row, DlvColIndex.TypeNo)) <> "" And Trim(vsfGoodList.TextMatrix(eventArgs.Row, DlvColIndex.FinancYear)) <> "" And Trim(vsfGoodList.TextMatrix(eventArgs.Row, DlvColIndex.BaseNo)) <> "" Then
                Dim BaseTypeNo As Short
                Dim str As String, RecBase As DataTable, Qry As String
                BaseTypeNo = rsCurRecDlvType.Rows(0)("BaseTypeNo")
                ' cond is a form-level string that this branch builds and the item-row branch
                ' overwrites. Year and base number pass through SqlNumber, and InvCode and RDType
                ' are added only for base types of class below 3.
                cond = "  TypeNo = " & rsCurRecDlvType.Rows(0)("BaseTypeNo") & "  and FinancYear = " & SqlNumber(vsfGoodList.TextMatrix(eventArgs.Row, DlvColIndex.FinancYear)) & " and  RDBaseNo = " & SqlNumber(vsfGoodList.TextMatrix(eventArgs.Row, DlvColIndex.BaseNo)) _
                       & IIf(rsCurRecDlvType.Rows(0)("BaseFlag") And rsCurRecDlvType.Rows(0)("BaseTypeClass") < 3, " and InvCode = " & SqlNumber(BaseInv.Text) & " and RDType = " & rsCurRecDlvType.Rows(0)("BaseTypeClass"), "")
                If rsCurRecDlvType.Rows(0)!BaseFlag Then
                    ' A BaseTypeClass of 3 selects G_GRD_vwBase; any other class selects
                    ' G_GRD_vwBaseRD.
                    Qry = IIf(rsCurRecDlvType.Rows(0)!BaseTypeClass = 3, " G_GRD_vwBase ", " G_GRD_vwBaseRD ")
                End If
                ' The count runs before the detail-code filters are appended to cond, so recCount
                ' says whether the base exists at all, regardless of its detail account.
                str = "select count(*) as recCount from " & Qry & " where " & cond
                RecBase = SelectX(str)
                If Trim(txtDetailCode.Text) <> "" Then
                    Dim str1 As String = ""
                    ' DetailNo 1 filters on DetailCode1 and DetailNo 2 on DetailCode2. Any other
                    ' value adds no filter.
                    If rsCurRecDlvType.Rows(0)("DetailFlag") And rsCurRecDlvType.Rows(0)!DetailNo = 1 Then
                        str1 = " and DetailCode1 = " & SqlNumber(txtDetailCode.Text)

                    ElseIf rsCurRecDlvType.Rows(0)("DetailFlag") And rsCurRecDlvType.Rows(0)!DetailNo = 2 Then
                        str1 = " and DetailCode2 = " & SqlNumber(txtDetailCode.Text)

                    End If

                    cond = cond & str1

                End If
                If Trim(txtPrjDetailCode.Text <> "") And txtPrjDetailCode.Visible = True And rsCurRecDlvType.Rows(0)!BHReterive Then
                    ' The project detail filter is added only while its box is visible and
                    ' BHReterive is set. PrjDetailType picks the column in the same way as
                    ' DetailNo.
                    If rsCurRecDlvType.Rows(0)("PrjDetailType") = 1 Then cond = cond & " and DetailCode1 = " & SqlNumber(txtPrjDetailCode.Text)
                    If rsCurRecDlvType.Rows(0)("PrjDetailType") = 2 Then cond = cond & " and DetailCode2 = " & SqlNumber(txtPrjDetailCode.Text)
                End If
                Dim RecBaseItemRow As DataTable
                ' Item rows are fetched with the narrowed cond. They are fewer than the count
                ' above only when the detail filters exclude them.
                RecBaseItemRow = UseX(Qry, cond, Nothing, "BaseItemRow")
                ' A zero count means the base is absent. A nonzero count with no item rows means
                ' it belongs to another detail account, which is the second message. In both cases
                ' the base number and the combo list are cleared.
                If RecBaseItemRow.Rows.Count = 0 Or RecBase.Rows(0)("recCount") = 0 Then
                    If RecBase.Rows(0)("RecCount") = 0 Then
                        str = "اين مبناوجود ندارد یا متعلق به دیگری است."
                        Message.Msg(str, MsgBoxStyle.OkOnly)
                    Else
                        str = " این مبنا مربوط به " & lblDetailName.Text & "دیگری می باشد "
                        Message.Msg(str, MsgBoxStyle.OkOnly)
                    End If
                    vsfGoodList.TextMatrix(eventArgs.Row, eventArgs.Col) = ""
                    GoodComboList = ""
                Else
                    If txtDetailCode.Text = "" And txtDetailCode.Visible Then
                        ' An empty, visible detail code is taken from the first item row, using
                        ' DetailCode1 or DetailCode2 according to DetailNo (0 for any other
                        ' value). A null PrjDetailType counts as 0 and fills nothing.
                        txtDetailCode.Text = IIf(rsCurRecDlvType.Rows(0)("DetailNo") = 1, RecBaseItemRow.Rows(0)("DetailCode1"), IIf(rsCurRecDlvType.Rows(0)("DetailNo") = 2, RecBaseItemRow.Rows(0)("DetailCode2"), 0))
                        If NullCheck(rsCurRecDlvType.Rows(0)("PrjDetailType"), 0) = 1 Then
                            txtPrjDetailCode.Text = RecBaseItemRow.Rows(0)("DetailCode1")
                        End If
                        If NullCheck(rsCurRecDlvType.Rows(0)("PrjDetailType"), 0) = 2 Then
                            txtPrjDetailCode.Text = RecBaseItemRow.Rows(0)("DetailCode2")
                        End If
                        ' RetDetailAcc is called for both codes after they are filled.
                        RetDetailAcc(txtDetailCode.Text, txtDetailDesc.Text)
                        RetDetailAcc(txtPrjDetailCode.Text, txtPrjDetailDesc.Text)
                    End If

                    ' The leading "*" entry lets the user keep a free good code. Two item rows
                    ' give "*|1<Tab>A100<Tab>Bolt|2<Tab>B200<Tab>Nut", and each entry is split
                    ' back into its fields by the item-row branch.
                    GoodComboList = "*"
                    If RecBaseItemRow.Rows.Count > 0 Then
                        For Each rowRec As DataRow In RecBaseItemRow.Rows
                            GoodComboList = GoodComboList & "|" & rowRec("ItemRow") & vbTab & rowRec("GoodCode") & vbTab & rowRec("GoodName")
                        Next
                    End If

                End If
            Else
                GoodComboList = ""

            End If

            With vsfGoodList
                ' This runs on every base-number edit, including a rejected one whose cell was
                ' just cleared. A result of zero or less leaves both type-group controls as they
                ' are.
                Dim TypeGroup As Integer = FindBaseTypeGroup(Trim(.TextMatrix(eventArgs.Row, DlvColIndex.FinancYear)), Trim(.TextMatrix(eventArgs.Row, DlvColIndex.BaseNo)))
                If TypeGroup > 0 Then
                    txtTypeGroups.Text = TypeGroup
                    cmbTypeGroups.SelectedValue = TypeGroup
                End If
            End With


        ElseIf eventArgs.Col = DlvColIndex.ItemRow Then
            ' This test reads the grid's current row, not eventArgs.Row.
            If vsfGoodList.TextMatrix(vsfGoodList.Row, DlvColIndex.ItemRow) = "" Then Exit Sub

            ' "*" means no base item was chosen, so the typed good code is validated on its own.
            If vsfGoodList.TextMatrix(eventArgs.Row, eventArgs.Col) = "*" Then
                If Not GoodCode_Valid(eventArgs.Row, DlvColIndex.GoodCode) Then
                    vsfGoodList.TextMatrix(eventArgs.Row, DlvColIndex.GoodCode) = ""
                    vsfGoodList.TextMatrix(eventArgs.Row, DlvColIndex.GoodCodeOLD) = ""
                    Exit Sub
                End If
            Else
                If InStr(vsfGoodList.TextMatrix(eventArgs.Row, eventArgs.Col), vbTab, CompareMethod.Text) > 0 Then
                    ' A pick from the combo list arrives as ItemRow<Tab>GoodCode<Tab>GoodName.
                    ' Only the trimmed text before the first tab is kept, e.g.
                    ' "2<Tab>B200<Tab>Nut" becomes "2".
                    vsfGoodList.TextMatrix(eventArgs.Row, eventArgs.Col) = Trim(Strings.Left(vsfGoodList.TextMatrix(eventArgs.Row, eventArgs.Col), InStr(vsfGoodList.TextMatrix(eventArgs.Row, eventArgs.Col), vbTab, CompareMethod.Text) - 1))
                End If
                ' cond is rebuilt to match one item row by year, base and ItemRow, all read from
                ' the current row. Base types of class below 3 add InvCode and RDType; other types
                ' add the row's TypeNo.
                cond = " FinancYear = " & SqlNumber(vsfGoodList.TextMatrix(vsfGoodList.Row, DlvColIndex.FinancYear)) & " and RDBaseNo = " & SqlNumber(vsfGoodList.TextMatrix(vsfGoodList.Row, DlvColIndex.BaseNo)) & " and ItemRow  = " & SqlNumber(vsfGoodList.TextMatrix(vsfGoodList.Row, DlvColIndex.ItemRow)) _
                     & IIf(rsCurRecDlvType.Rows(0)("BaseFlag") And rsCurRecDlvType.Rows(0)("BaseTypeClass") < 3, " and InvCode = " & SqlNumber(BaseInv.Text) & " and RDType = " & rsCurRecDlvType.Rows(0)("BaseTypeClass"), " and TypeNo = " & SqlNumber(vsfGoodList.TextMatrix(vsfGoodList.Row, DlvColIndex.TypeNo)))
                Dim RecBaseItemRow As DataTable
                Dim Qry As String = IIf(rsCurRecDlvType.Rows(0)!BaseTypeClass = 3, " G_GRD_vwBase ", " G_GRD_vwBaseRD ")
                RecBaseItemRow = UseX(Qry, cond)
                If RecBaseItemRow.Rows.Count > 0 Then
                    vsfGoodList.TextMatrix(eventArgs.Row, DlvColIndex.GoodCode) = RecBaseItemRow.Rows(0)("GoodCode")
                    vsfGoodList.TextMatrix(eventArgs.Row, DlvColIndex.GoodCodeOLD) = RecBaseItemRow.Rows(0)("GoodCode")
                    vsfGoodList.TextMatrix(eventArgs.Row, DlvColIndex.Prodbatchno) = NullCheck(RecBaseItemRow.Rows(0)("ProdBatchNo"), "")
                    vsfGoodList.TextMatrix(eventArgs.Row, DlvColIndex.Prodbatchyear) = NullCheck(RecBaseItemRow.Rows(0)("prodbatchyear"), "")
                    vsfGoodList.TextMatrix(eventArgs.Row, 18) = NullCheck(RecBaseItemRow.Rows(0)("Prodgoodcode"), "")
                    If vsfGoodList.ColHidden(DlvColIndex.RowDesc) = False Then vsfGoodList.TextMatrix(eventArgs.Row, DlvColIndex.RowDesc) = NullCheck(RecBaseItemRow.Rows(0)("RowDesc"), "")
                    If vsfGoodList.ColHidden(DlvColIndex.BaseNo) Then
                        ' With BaseNo hidden, the quantity is the remainder Amount −
                        ' compeletedAmount, e.g. 100 − 30 = 70.
                        vsfGoodList.TextMatrix(eventArgs.Row, DlvColIndex.invoiceNo) = RecBaseItemRow.Rows(0)("Amount") - RecBaseItemRow.Rows(0)("compeletedAmount")
                    Else 'وقتي واحد كاركرد مناقصه نباشد
                        ' With BaseNo visible, BaseCompAmountInForm for the same year, base and
                        ' item row is also subtracted, given this row's index. For example, a
                        ' returned 20 turns 70 into 50.
                        vsfGoodList.TextMatrix(eventArgs.Row, DlvColIndex.invoiceNo) = RecBaseItemRow.Rows(0)("Amount") - RecBaseItemRow.Rows(0)("compeletedAmount") - BaseCompAmountInForm(vsfGoodList.TextMatrix(eventArgs.Row, DlvColIndex.FinancYear), vsfGoodList.TextMatrix(eventArgs.Row, DlvColIndex.BaseNo), vsfGoodList.TextMatrix(eventArgs.Row, DlvColIndex.ItemRow), CShort(eventArgs.Row)) 'انكال به لديليست   
                    End If
                    If Not vsfGoodList.ColHidden(DlvColIndex.BatchNo) And rsCurRecDlvType.Rows(0)("batchFlag") Then
                        vsfGoodList.TextMatrix(eventArgs.Row, DlvColIndex.BatchNo) = IIf(IsDBNull(RecBaseItemRow.Rows(0)("BatchNo")), "", RecBaseItemRow.Rows(0)("BatchNo"))
                        vsfGoodList.TextMatrix(eventArgs.Row, DlvColIndex.BatchYear) = IIf(IsDBNull(RecBaseItemRow.Rows(0)("batchyear")), "", RecBaseItemRow.Rows(0)("batchyear"))
                        ' Column 9 gets batchDsc and strExpireDate joined by "#", the same format
                        ' the batch branch writes to strEXpireDate. A null part becomes empty.
                        vsfGoodList.TextMatrix(eventArgs.Row, 9) = NullCheck(RecBaseItemRow.Rows(0)("batchDsc"), "") + "#" + NullCheck(RecBaseItemRow.Rows(0)("strExpireDate"), "")
                    End If
                    ' Class-3 bases store the view's id in int_MRUID; other classes store RD_UID
                    ' in ItemRowBase.
                    If rsCurRecDlvType.Rows(0)("BaseTypeClass") = 3 Then
                        vsfGoodList.TextMatrix(eventArgs.Row, DlvColIndex.int_MRUID) = RecBaseItemRow.Rows(0)("id")
                    Else
                        vsfGoodList.TextMatrix(eventArgs.Row, DlvColIndex.ItemRowBase) = RecBaseItemRow.Rows(0)("RD_UID")
                    End If
                    ' The good code filled from the base row is validated like a typed one. On
                    ' failure, both code cells are cleared.
                    If Not GoodCode_Valid(eventArgs.Row, DlvColIndex.GoodCode) Then ' because of BaseItemRow added to select goodcode
                        vsfGoodList.TextMatrix(eventArgs.Row, DlvColIndex.GoodCode) = ""
                        vsfGoodList.TextMatrix(eventArgs.Row, DlvColIndex.GoodCodeOLD) = ""
                        Exit Sub
                    End If
                End If
            End If


        ElseIf eventArgs.Col = DlvColIndex.Prodgoodcode Then
            With vsfGoodList
                Dim rsCode As DataTable
                ' The product code must exist in Good. If it does not, a message is shown and the
                ' method ends with the code left in the cell.
                rsCode = SelectX("Select * from Good where GoodCode ='" & Replace(Trim(.TextMatrix(.Row, DlvColIndex.Prodgoodcode)), "'", "''") & "'")
                If rsCode.Rows.Count = 0 Then
                    MsgBox("كد محصول جاري نامعتبر است.")
                    Exit Sub
                End If
                rsCode.Dispose()
            End With
        ElseIf eventArgs.Col = 19 Or eventArgs.Col = 20 Then
            With vsfGoodList
                Dim rsCode As DataTable
                ' Without a product code, the product batch number and year are cleared. While
                ' either of them is blank, no lookup is made.
                If Trim(.TextMatrix(.Row, DlvColIndex.Prodgoodcode)) = "" Then
                    .TextMatrix(.Row, DlvColIndex.Prodbatchno) = ""
                    .TextMatrix(.Row, DlvColIndex.Prodbatchyear) = ""
                    Exit Sub
                ElseIf Trim(.TextMatrix(.Row, DlvColIndex.Prodbatchno)) = "" Or Trim(.TextMatrix(.Row, DlvColIndex.Prodbatchyear)) = "" Then
                    Exit Sub
                End If
                ' The batch is matched on product code, product batch year and batch number.
                ' Quotes are doubled in the text values.
                rsCode = SelectX("Select * from G_GoodBatch where GoodCode ='" & Replace(Trim(.TextMatrix(.Row, DlvColIndex.Prodgoodcode)), "'", "''") & "' And FinancYear='" & Replace(Trim(.TextMatrix(.Row, DlvColIndex.Prodbatchyear)), "'", "''") & "'" &
                                 "  And BatchNo = " & SqlNumber(.TextMatrix(.Row, DlvColIndex.Prodbatchno)), , )
                If rsCode.Rows.Count = 0 Then
                    MsgBox(" بج محصولي با شماره سري و سال مذكور يافت نميشود ")
                    .TextMatrix(.Row, DlvColIndex.Prodbatchno) = ""
                    .TextMatrix(.Row, DlvColIndex.Prodbatchyear) = ""
                    Exit Sub
                End If
                rsCode.Dispose()
            End With
        ElseIf eventArgs.Col = DlvColIndex.BatchNo Then '7
            With vsfGoodList
                If rsCurRecDlvType.Rows(0)("RecDlvType") = 1810 Or rsCurRecDlvType.Rows(0)("RecDlvType") = 1811 Then
                    Dim strInvLength() As String = New String(3) {}
                    strInvLength = Split(vsfGoodList.TextMatrix(eventArgs.Row, DlvColIndex.BatchNo), ":") '7
                    ' For these two RecDlvType values, the batch text is split on ":". The part
                    ' after the first colon, minus its last character, becomes invoiceNo, e.g.
                    ' "B7:25;" gives "25".
                    vsfGoodList.TextMatrix(eventArgs.Row, DlvColIndex.invoiceNo) = Mid(strInvLength(1), 1, Len(strInvLength(1)) - 1)
                End If

                ' The BatchNo and BatchYear cells used below are read after this call.
                Call CuttingBatch(eventArgs.Row, eventArgs.Col, Trim(.TextMatrix(eventArgs.Row, eventArgs.Col)))
                Dim strPara As String = ""
                ' The function is given the form's financial year, the inventory code, the row's
                ' good code and Null, with quotes doubled in the text values.
                strPara = "'" & Replace(Trim(mseFinancYear.Text), "'", "''") & "'," & SqlNumber(txtInvCode.Text) & ",'" & Replace(.TextMatrix(eventArgs.Row, DlvColIndex.GoodCode), "'", "''") & "',Null"
                Dim strConBatch As String
                If Trim(vsfGoodList.TextMatrix(eventArgs.Row, DlvColIndex.BatchNo)) <> "" Then
                    ' With BatchNo 5 and year text "X", the filter is " where BatchNo = 5 And
                    ' BatchYear ='X'". A year alone filters only by year, and with both blank
                    ' every batch of the good is returned.
                    strConBatch = " where BatchNo = " & IIf(Trim(.TextMatrix(eventArgs.Row, DlvColIndex.BatchNo)) = "", "BatchNo", SqlNumber(.TextMatrix(eventArgs.Row, DlvColIndex.BatchNo)))
                End If
                If Trim(vsfGoodList.TextMatrix(eventArgs.Row, DlvColIndex.BatchYear)) <> "" And Trim(strConBatch) <> "" Then '''''''''''''''''توجه برای شرط سال''''''''''''''''
                    strConBatch = strConBatch & IIf(Trim(.TextMatrix(eventArgs.Row, DlvColIndex.BatchYear)) = "", " And BatchYear ='BatchYear", " And BatchYear ='" & Replace(Trim(.TextMatrix(eventArgs.Row, DlvColIndex.BatchYear)), "'", "''")) & "'"
                ElseIf Trim(vsfGoodList.TextMatrix(eventArgs.Row, DlvColIndex.BatchYear)) <> "" Then
                    strConBatch = " where BatchYear ='" & IIf(Trim(.TextMatrix(eventArgs.Row, DlvColIndex.BatchYear)) = "", "BatchYear", Replace(Trim(.TextMatrix(eventArgs.Row, DlvColIndex.BatchYear)), "'", "''")) & "'"
                End If
                Dim rs As DataTable
                rs = SelectX("Select * from dbo.INV_fnBatchList(" & strPara & ") " & strConBatch)
                If Trim(.TextMatrix(eventArgs.Row, DlvColIndex.BatchNo)) = "" Then
                    .TextMatrix(eventArgs.Row, DlvColIndex.BatchNo) = ""
                    .TextMatrix(eventArgs.Row, DlvColIndex.BatchYear) = ""
                    .TextMatrix(eventArgs.Row, DlvColIndex.strEXpireDate) = ""
                    ' A blank batch number clears the batch cells and shows the TotalStock of the
                    ' first returned row.
                    .TextMatrix(eventArgs.Row, DlvColIndex.lbstock) = rs.Rows(0)("TotalStock")
                ElseIf rs.Rows.Count = 0 Then
                    MsgBox("هيج  سري با اين شماره موجود نيست ", , " خطاي سري ساخت ")
                    .TextMatrix(eventArgs.Row, DlvColIndex.BatchNo) = ""
                    .TextMatrix(eventArgs.Row, DlvColIndex.BatchYear) = ""
                    .TextMatrix(eventArgs.Row, DlvColIndex.strEXpireDate) = ""
                Else
                    ' On a match, the first returned row fills the batch number, year and the
                    ' "#"-joined description and expiry text.
                    .TextMatrix(eventArgs.Row, DlvColIndex.BatchNo) = Trim(rs.Rows(0)("BatchNo"))
                    .TextMatrix(eventArgs.Row, DlvColIndex.BatchYear) = Trim(rs.Rows(0)("batchyear"))
                    .TextMatrix(eventArgs.Row, DlvColIndex.strEXpireDate) = Trim(NullCheck(rs.Rows(0)("batchDsc"), "") + "#" + NullCheck(rs.Rows(0)("strExpireDate"), ""))
                    rs.Select("invCode =" & dcmInvCode.SelectedValue, "invCode")
                    If rs.Rows.Count > 0 Then
                        Dim visNum As Double = 0
                        ' The loop starts at 1 to skip the header row. It totals invoiceNo over
                        ' the other rows with the same good code and batch number.
                        For i As Integer = 1 To .Rows - 1
                            If i <> eventArgs.Row Then
                                If .TextMatrix(i, DlvColIndex.GoodCode) = .TextMatrix(eventArgs.Row, DlvColIndex.GoodCode) And .TextMatrix(i, DlvColIndex.BatchNo) = .TextMatrix(eventArgs.Row, DlvColIndex.BatchNo) Then
                                    visNum = visNum + .ValueMatrix(i, DlvColIndex.invoiceNo)
                                End If
                            End If
                        Next
                        ' For RDType 1 that total is added to the stock, otherwise subtracted.
                        ' Stock 50 with 8 on other rows shows 58 or 42.
                        If rsCurRecDlvType.Rows(0)("RDType") = 1 Then
                            .TextMatrix(eventArgs.Row, DlvColIndex.lbstock) = rs.Rows(0)("stock") + visNum
                        Else
                            .TextMatrix(eventArgs.Row, DlvColIndex.lbstock) = rs.Rows(0)("stock") - visNum
                        End If
                    End If
                End If
                rs.Dispose()
            End With
        End If
        ' Only edits that reach this point renumber the rows and run GoodDubl. Every Exit Sub
        ' above skips both.
        insertRowNumberOLE(vsfGoodList)
        GoodDubl()


        Exit Sub
ErrorHandler:
        MsgBox(Err.Description)

    End Sub

    ''' <summary>
    ''' Normalizes a cell's number before it is concatenated into SQL. The text is trimmed, and
    ''' empty text is returned as empty.
    ''' </summary>
    Private Function SqlNumber(ByVal value As String) As String
        Dim text As String = Trim(value)
        If text = "" Then Return text
        ' Only a leading sign and a decimal point are accepted, under invariant culture, so "
        ' -12.50 " becomes "-12.50" and "+5" becomes "5". Group separators, exponents or letters
        ' throw, and the caller's error handler shows the message.
        Return Decimal.Parse(text, System.Globalization.NumberStyles.AllowLeadingSign Or System.Globalization.NumberStyles.AllowDecimalPoint, System.Globalization.CultureInfo.InvariantCulture).ToString(System.Globalization.CultureInfo.InvariantCulture)
    End Function

End Class
