' Builds a DevExpress grid whose columns come from a dataset, then writes one set of editor values
' onto every selected grid row. SaveData picks a validation level from the combo box and runs
' check_validation. If that passes, SetValue copies each editor into the matching column, skipping
' "!", the "{نابرابر}" marker and columns the grid lacks. Leaving any document number or year box
' refreshes the two document labels, and the document checks in check_validation read those
' labels, so they reflect the last Leave. A mouse-up with rows selected reloads the editors
' through LoadData.
Imports JMPUB.Tools
Imports JMPUB.Pub1
Imports JMPUB.DateConvert

Partial Public Class frmImportData
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

    '****************************************************************************
    Private Sub TXTPerson_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtPerson.KeyDown
        ' F2 is the only key handled; it runs the person search through DscSrch, which fills both
        ' the code box and its description box.
        Select Case e.KeyCode
            Case Keys.F2
                DscSrch(enmSearchCode.enmPerson, TxtPerson, TXtPersonDesc, CallTypeEnum.Determined, , , , , DevTools.DataLoadType.Common)
        End Select
    End Sub
    '****************************************************************************
    Private Sub TXTPerson_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtPerson.Leave
        ' The code and description texts are passed to RetDetailAcc, which resolves the detail
        ' account for the entered code.
        RetDetailAcc(TxtPerson.Text, TXtPersonDesc.Text)
        ' A code of "0" blanks the description after RetDetailAcc runs, so whatever that call left
        ' there is discarded.
        If TxtPerson.Text = "0" Then Me.TXtPersonDesc.Text = ""
    End Sub
    '****************************************************************************
    Private Sub txtSccj_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSccj.KeyDown
        Select Case e.KeyCode
            Case Keys.F2
                ' The producer code box uses the same person search code as TxtPerson, so both
                ' pick from one list.
                DscSrch(enmSearchCode.enmPerson, txtSccj, txtSccjDesc, CallTypeEnum.Determined, , , , , DevTools.DataLoadType.Common)
        End Select
    End Sub
    '****************************************************************************
    Private Sub txtSccj_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSccj.Leave
        ' Unlike TXTPerson_Leave, a code of "0" does not clear the description here.
        RetDetailAcc(txtSccj.Text, txtSccjDesc.Text)
    End Sub
    '****************************************************************************
    Private Sub GetDocDesciption()
        ' A description is fetched only when Val gives a positive number for both the document
        ' number and the year. Otherwise the label shows "-", which check_validation treats as an
        ' unknown document. For example, number "12" with year "0" gives "-".
        If Val(TxtTempDocNo.Text) > 0 And Val(TxtYearDocNoBuy.Text) > 0 Then
            LBLDocBuyStr.Text = oper.GetDocDesc(TxtYearDocNoBuy.Text, TxtTempDocNo.Text)
        Else
            LBLDocBuyStr.Text = "-"
        End If
        If Val(TxtTempDocNoUse.Text) > 0 And Val(TxtYearDocNoUse.Text) > 0 Then
            LBLDocUseStr.Text = oper.GetDocDesc(TxtYearDocNoUse.Text, TxtTempDocNoUse.Text)
        Else
            LBLDocUseStr.Text = "-"
        End If
    End Sub
    '****************************************************************************
    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Columns are rebuilt on every load from table 0 of the list dataset, with an unbound
        ' boolean "Selected" column always placed first.
        Dim ds As DataSet
        ds = oper.GetDataGridViewList()
        EqGrid.Columns.Clear()
        Dim gridcol As New DevExpress.XtraGrid.Columns.GridColumn
        gridcol.Caption = "انتخاب"
        gridcol.Width = 50
        gridcol.Visible = True
        gridcol.FieldName = "Selected"
        gridcol.UnboundType = DevExpress.Data.UnboundColumnType.Boolean
        EqGrid.Columns.Add(gridcol)
        ' Each data row defines one column: its caption, width, visibility and field name.
        For I As Integer = 0 To ds.Tables(0).Rows.Count - 1
            gridcol = New DevExpress.XtraGrid.Columns.GridColumn
            gridcol.Caption = ds.Tables(0).Rows(I)("title").ToString
            ' Convert.ToInt16 throws if the width text is not a whole number in Int16 range.
            gridcol.Width = Convert.ToInt16(ds.Tables(0).Rows(I)("width").ToString)
            gridcol.Visible = Convert.ToBoolean(ds.Tables(0).Rows(I)("visible").ToString)
            ' Field names are lower-cased so that the lower-case names used by SetValue and
            ' GetValue, such as "sl", find these columns.
            gridcol.FieldName = LCase(ds.Tables(0).Rows(I)("filedname").ToString)
            gridcol.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            gridcol.UnboundType = DevExpress.Data.UnboundColumnType.String
            ' The calcsum flag adds a footer sum shown with no decimals. The footer is switched on
            ' by the first such column.
            If ds.Tables(0).Rows(I)("calcsum") = True Then
                If EqGrid.OptionsView.ShowFooter = False Then
                    EqGrid.OptionsView.ShowFooter = True
                End If
                gridcol.SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
                gridcol.SummaryItem.DisplayFormat = "{0:n0}"
                gridcol.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
                gridcol.DisplayFormat.FormatString = "n0"
            End If
            EqGrid.Columns.Add(gridcol)
        Next
        ' SaveData maps these exact three strings to levels 0, 3 and 4, so any change to the text
        ' here must be matched there.
        CType(Me.CMbValidation.Edit, DevExpress.XtraEditors.Repository.RepositoryItemComboBox).Items.Add("فاقد عملیات اعتبار سنجی")
        CType(Me.CMbValidation.Edit, DevExpress.XtraEditors.Repository.RepositoryItemComboBox).Items.Add("اعتبار سنجی در سطح محاسبه استهلاک")
        CType(Me.CMbValidation.Edit, DevExpress.XtraEditors.Repository.RepositoryItemComboBox).Items.Add("اعتبار سنجی در سطح خرید")
        Me.CMbValidation.EditValue = "اعتبار سنجی در سطح محاسبه استهلاک"
        ' The grid is filled from Tmp only when Tmp has been set.
        If Tmp IsNot Nothing Then GridDataRefresh(Tmp)
    End Sub
    '****************************************************************************
    Private Sub EqGrid_RowStyle(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowStyleEventArgs) Handles EqGrid.RowStyle
        Dim gridview As DevExpress.XtraGrid.Views.Grid.GridView = ((CType(sender, DevExpress.XtraGrid.Views.Grid.GridView)))
        ' Negative row handles belong to rows that are not data rows, so they keep the default
        ' style.
        If e.RowHandle >= 0 Then
            Dim val As Object
            val = gridview.GetRowCellValue(e.RowHandle, gridview.Columns("Selected"))
            If Not val Is Nothing Then
                ' A "True" in Selected colours the row green-yellow, and "False" gives yellow and
                ' seashell. Any other text, such as the marker, gives orange-red. A row whose
                ' value is Nothing keeps the default style.
                If val.ToString = "True" Or val.ToString = "False" Then
                    If val = True And val IsNot Nothing And Not IsDBNull(val) Then
                        e.Appearance.BackColor2 = Color.GreenYellow
                        e.Appearance.BackColor = Color.GreenYellow
                    Else
                        e.Appearance.BackColor2 = Color.Yellow
                        e.Appearance.BackColor = Color.SeaShell
                    End If
                Else
                    e.Appearance.BackColor2 = Color.OrangeRed
                    e.Appearance.BackColor = Color.SeaShell
                End If
            End If
        End If
    End Sub
    '****************************************************************************
    Private Sub EqGrid_refresh() Handles EqGrid.MouseUp
        ' Releasing the mouse over the grid reloads the editors only when at least one row is
        ' selected.
        If EqGrid.SelectedRowsCount > 0 Then
            LoadData()
        End If
    End Sub
    '****************************************************************************
    Private Sub SaveData() Handles savebtn.Click
        ' If the combo text matches none of the three cases, the level stays 0 and every
        ' validation check is skipped.
        Dim validationlevel As Integer = 0
        Select Case CMbValidation.EditValue
            Case "فاقد عملیات اعتبار سنجی"
                validationlevel = 0
            Case "اعتبار سنجی در سطح محاسبه استهلاک"
                validationlevel = 3
            Case "اعتبار سنجی در سطح خرید"
                validationlevel = 4
        End Select
        ' A failed check returns before any row is touched, so no row is changed.
        If Not (check_validation(validationlevel)) Then Exit Sub
        Cursor = Cursors.WaitCursor
        EqGrid.ClearColumnErrors()
        ' Every selected row receives the same editor values. GetSelectedRows is queried again on
        ' each pass.
        For n As Integer = 0 To EqGrid.SelectedRowsCount - 1
            Dim irow As Integer = EqGrid.GetSelectedRows()(n)
            ' A checked box writes 1 and an unchecked box writes 0. Any other state becomes the
            ' marker, which SetValue ignores, so the cell keeps its value.
            SetValue(irow, "Selected", IIf(chkSelected.EditValue.ToString = "True", 1, IIf(chkSelected.EditValue.ToString = "False", 0, "{نابرابر}")))
            SetValue(irow, "bh", txtBH.Text)
            SetValue(irow, "xh", txtXH.Text)
            ' Empty combo texts become "!" so SetValue leaves the cell unchanged. Plain text boxes
            ' such as txtBH pass empty strings through and do overwrite the cell.
            SetValue(irow, "zclb", IIf(cmbZclb.Text = "", "!", cmbZclb.Text))
            SetValue(irow, "xxpz", txtXxpz.Text)
            ' mc and gbbh are written together, and only when the code box holds no marker and the
            ' name combo is not empty.
            If txtGjbh.Text <> "{نابرابر}" And Not CmbMC.Text = "" Then
                SetValue(irow, "mc", CmbMC.Text)
                SetValue(irow, "gbbh", txtGjbh.Text)
            End If
            SetValue(irow, "sccj", txtSccj.Text)
            SetValue(irow, "sccjdesc", txtSccjDesc.Text)
            SetValue(irow, "ccrq", dtpCcrq.Text)
            SetValue(irow, "zjfs", IIf(cmbZjfs.Text = "", "!", cmbZjfs.Text))
            SetValue(irow, "sybm", IIf(cmbSybm.Text = "", "!", cmbSybm.Text))
            SetValue(irow, "syqk", IIf(cmbSyqk.Text = "", "!", cmbSyqk.Text))
            SetValue(irow, "cfdd", IIf(cmbCfdd.Text = "", "!", cmbCfdd.Text))
            SetValue(irow, "bgry", IIf(cmbBgry.Text = "", "!", cmbBgry.Text))
            SetValue(irow, "rzrq", dtpRzrq.Text)
            SetValue(irow, "sl", txtSL.Text)
            SetValue(irow, "dw", IIf(Cmbdw.Text = "", "!", Cmbdw.Text))
            SetValue(irow, "dj", txtdj.Text)
            ' zcyz is recomputed only when both editors hold real values. For example, sl "3" and
            ' dj "1500" give 4500.
            If txtSL.Text <> "{نابرابر}" And txtdj.Text <> "{نابرابر}" Then
                SetValue(irow, "zcyz", Val(txtSL.Text) * Val(txtdj.Text))
            End If
            SetValue(irow, "ljzj", txtLjzj.Text)
            ' zcjz is read back from the row's cells after the writes above, so a marker leaves
            ' the old sl or dj in the formula. For example, sl 3, dj 1500 and ljzj 500 give 4000.
            SetValue(irow, "zcjz", Val(GetValue(irow, "sl") * GetValue(irow, "dj")) - Val(GetValue(irow, "ljzj")))
            SetValue(irow, "jczl", TxtJczl.Text)
            SetValue(irow, "zjff", IIf(CMBZJFF.Text = "", "!", CMBZJFF.Text))
            SetValue(irow, "nx", TxtNx.Text)
            SetValue(irow, "djrq", dtpLogin.Text)
            ' The djr value is stored wrapped in single quotes.
            SetValue(irow, "djr", "'" + txtLoginer.Text + "'")
            SetValue(irow, "tempdocno", TxtTempDocNo.Text)
            SetValue(irow, "rdno", TxtRdNoBuy.Text)
            SetValue(irow, "docyear", TxtYearDocNoBuy.Text)
            SetValue(irow, "tempdocnouse", TxtTempDocNoUse.Text)
            SetValue(irow, "docyearuse", TxtYearDocNoUse.Text)
            SetValue(irow, "detailcode", TxtPerson.Text)
            SetValue(irow, "detailcodedesc", TXtPersonDesc.Text)
            SetValue(irow, "valdispose", txtValdispose.Text)
        Next
        Cursor = Cursors.Default
    End Sub
    '****************************************************************************
    Private Sub SetValue(irow As Integer, icol As String, value As Object)
        ' The value must not be Nothing, because ToString is called on it. Writes whose column is
        ' missing from this grid's layout are dropped without notice.
        If value.ToString <> "!" And value.ToString <> "{نابرابر}" And EqGrid.Columns(icol) IsNot Nothing Then
            EqGrid.SetRowCellValue(irow, EqGrid.Columns(icol), value)
        End If
    End Sub
    '****************************************************************************
    Private Function check_validation(Level As Integer) As Boolean
        'validation level:
        ' validationlevel = 0 No Validation
        ' validationlevel = 3 Validation in Depreciation Level
        ' validationlevel = 4 Validation in Buy Level
        check_validation = True
        ' Earlier error icons are cleared. Each check then stops at its first failure, sets an
        ' error or shows a message, and focuses the offending control.
        ErrText.Clear()
        ' Levels 3 and 4 share this block, and level 0 skips it entirely. Most checks are bypassed
        ' when the editor holds the marker.
        If Level >= 3 Then
            ' The goods code must exist according to oper.CheckExistanceGood. This is the one
            ' check that uses a message box instead of the error provider.
            If oper.CheckExistanceGood(txtGjbh.Text) = False And Trim(txtGjbh.Text) <> "{نابرابر}" Then
                MsgBox("کد کالا وجود ندارد", MsgBoxStyle.OkOnly, "اخطار")
                txtGjbh.Focus()
                check_validation = False
                Exit Function
            End If
            If ((CmbMC.ItemIndex = -1) Or (Trim(CmbMC.Text) = "")) And Trim(txtGjbh.Text) <> "{نابرابر}" Then
                ErrText.SetError(CmbMC, "لطفا نام دارایی وارد گردد!")
                CmbMC.Focus()
                check_validation = False
                Exit Function
            End If
            ' The method combo index decides which figure is required: index 2 needs a positive
            ' TxtJczl and index 1 needs a positive TxtNx.
            If CMBZJFF.SelectedIndex = 2 And Val(TxtJczl.Text) <= 0 And Me.TxtJczl.Text <> "{نابرابر}" Then
                ErrText.SetError(TxtJczl, "لطفا نرخ استهلاک را با توجه به روش نزولی وارد گردد!")
                CMBZJFF.Focus()
                check_validation = False
                Exit Function
            End If
            If CMBZJFF.SelectedIndex = 1 And Val(TxtNx.Text) <= 0 And Me.TxtNx.Text <> "{نابرابر}" Then
                ErrText.SetError(TxtNx, "لطفا عمر مفید دارایی با توجه به روش مستقیم وارد گردد!")
                CMBZJFF.Focus()
                check_validation = False
                Exit Function
            End If
            ' Only emptiness is checked here. A quantity of "0" passes this check but fails the
            ' price-product check further down.
            If txtSL.Text = "" And Me.txtSL.Text <> "{نابرابر}" Then
                ErrText.SetError(txtSL, "لطفا تعداد کالا مشخص گردد!")
                txtSL.Focus()
                check_validation = False
                Exit Function
            End If
            ' A positive company code with an empty description means no description was filled in
            ' for that code.
            If txtSccjDesc.Text.Trim = "" And Val(txtSccj.Text) > 0 And Me.txtSccj.Text <> "{نابرابر}" Then
                ErrText.SetError(txtSccjDesc, "کد شرکت وارد شده نا معتبر می باشد!")
                txtSccjDesc.Focus()
                check_validation = False
                Exit Function
            End If
            If TXtPersonDesc.Text.Trim = "" And Val(TxtPerson.Text) > 0 And Me.TxtPerson.Text <> "{نابرابر}" Then
                ErrText.SetError(TxtPerson, "کد تحویل گیرنده وارد شده نا معتبر می باشد!")
                TxtPerson.Focus()
                check_validation = False
                Exit Function
            End If
            If Cmbdw.Text = "" And Me.Cmbdw.Text <> "{نابرابر}" Then
                ErrText.SetError(Cmbdw, "لطفا واحد شمارش را انتخاب نمایید!")
                Cmbdw.Focus()
                check_validation = False
                Exit Function
            End If
            If txtdj.Text = "" And Me.txtdj.Text <> "{نابرابر}" Then
                ErrText.SetError(txtdj, "لطفا قیمت واحد مشخص گردد!")
                txtdj.Focus()
                check_validation = False
                Exit Function
            End If
            ' Quantity times unit price must be positive. For example, 2 * 0 = 0 fails. The check
            ' is skipped when dj or sl holds the marker.
            If Val(Val(txtSL.Text) * Val(txtdj.Text)) <= 0 And (Me.txtdj.Text <> "{نابرابر}" AndAlso Me.txtSL.Text <> "{نابرابر}") Then
                ErrText.SetError(txtdj, "قیمت خرید نمی تواند صفر یا منفی شود!")
                txtdj.Focus()
                check_validation = False
                Exit Function
            End If
            ' An empty or "-" label with both number and year positive means GetDocDesciption
            ' returned nothing for that pair.
            If Val(TxtTempDocNo.Text) > 0 And Val(TxtYearDocNoBuy.Text) > 0 And (LBLDocBuyStr.Text = "" Or LBLDocBuyStr.Text = "-") Then
                ErrText.SetError(TxtTempDocNo, "شماره و سال سند خرید اشتباه وارد شده است!")
                TxtTempDocNo.Focus()
                check_validation = False
                Exit Function
            End If
            ' The number and year must be both positive or both not positive. For example, number
            ' 5 with year 0 fails.
            If (Val(TxtTempDocNo.Text) > 0 And Val(TxtYearDocNoBuy.Text) <= 0) Or (Val(TxtTempDocNo.Text) <= 0 And Val(TxtYearDocNoBuy.Text) > 0) Then
                ErrText.SetError(TxtTempDocNo, "شماره و سال سند خرید مرتبط به یکدیگر بوده و می بایست  هر دو وارد شود و یا صفر درنظر گرفته شود! ")
                TxtTempDocNo.Focus()
                check_validation = False
                Exit Function
            End If
            If Val(TxtTempDocNoUse.Text) > 0 And Val(TxtYearDocNoUse.Text) > 0 And (LBLDocUseStr.Text = "" Or LBLDocUseStr.Text = "-") Then
                ErrText.SetError(TxtTempDocNoUse, "شماره و سال سند مصرف اشتباه وارد شده است!")
                TxtTempDocNoUse.Focus()
                check_validation = False
                Exit Function
            End If
            If (Val(TxtTempDocNoUse.Text) > 0 And Val(TxtYearDocNoUse.Text) <= 0) Or (Val(TxtTempDocNoUse.Text) <= 0 And Val(TxtYearDocNoUse.Text) > 0) Then
                ErrText.SetError(TxtTempDocNoUse, "شماره و سال سند مصرف مرتبط به یکدیگر بوده و می بایست  هر دو وارد شود و یا صفر درنظر گرفته شود! ")
                TxtTempDocNoUse.Focus()
                check_validation = False
                Exit Function
            End If

            ' A disposal value below zero is rejected, while zero or an empty box passes.
            If Val(txtValdispose.Text) < 0 And Me.txtValdispose.Text <> "{نابرابر}" Then
                ErrText.SetError(txtValdispose, "ارزش اسقاط نمی تواند کمتر از صفر باشد!")
                txtValdispose.Focus()
                check_validation = False
                Exit Function
            End If
            If Val(txtJZ.Text) < 0 And Me.txtJZ.Text <> "{نابرابر}" Then
                ErrText.SetError(txtJZ, "قیمت تمام شده دارایی نمی تواند کمتر از صفر باشد!")
                txtJZ.Focus()
                check_validation = False
                Exit Function
            End If
            ' The in-service date is checked with IsDate unless it holds the marker.
            If Not IsDate(dtpRzrq.Text) And dtpRzrq.Text <> "{نابرابر}" Then
                ErrText.SetError(dtpRzrq, "لطفا تاریخ بهره برداری صحیح وارد گردد!")
                dtpRzrq.Focus()
                check_validation = False
                Exit Function
            End If
            ' DtoN turns both dates into numbers for comparison. The check runs only when the
            ' purchase date itself is a valid date.
            If DtoN(dtpRzrq.Text) < DtoN(dtpCcrq.Text) And IsDate(dtpCcrq.Text) Then
                ErrText.SetError(dtpRzrq, "لطفا تاریخ بهره برداری نمی تواند کمتر از تاریخ خرید باشد!")
                dtpRzrq.Focus()
                check_validation = False
                Exit Function
            End If
        End If
        ' Level 4 adds a required company description and a real purchase date on top of the
        ' checks above.
        If Level = 4 Then
            If Trim(txtSccjDesc.Text) = "" And txtSccjDesc.Text <> "{نابرابر}" Then
                ErrText.SetError(txtSccjDesc, "لطفا شرکت مورد نظر را انتخاب نمایید!")
                txtSccjDesc.Focus()
                check_validation = False
                Exit Function
            End If
            ' The two masked placeholders "____/__/__" and "13__/__/__" are rejected outright, as
            ' is any text that DtoN turns into zero or less.
            If dtpCcrq.Text = "____/__/__" Or dtpCcrq.Text = "13__/__/__" Or (DtoN(dtpCcrq.Text) <= 0 And dtpCcrq.Text <> "{نابرابر}") Then
                ErrText.SetError(dtpCcrq, "لطفا تاریخ خرید/تولید صحیح وارد گردد!")
                dtpCcrq.Focus()
                check_validation = False
                Exit Function
            End If
        End If
    End Function

    ''' <summary>
    ''' Each of these four Leave handlers refreshes both document labels, not only the one tied to
    ''' the box that lost focus.
    ''' </summary>
    Private Sub TxtTempDocNo_Leave(sender As Object, e As EventArgs) Handles TxtTempDocNo.Leave
        GetDocDesciption()
    End Sub

    Private Sub TxtYearRdNoBuy_Leave(sender As Object, e As EventArgs) Handles TxtYearDocNoBuy.Leave
        GetDocDesciption()
    End Sub
    Private Sub TxtUseRdNo_Leave(sender As Object, e As EventArgs) Handles TxtTempDocNoUse.Leave
        GetDocDesciption()
    End Sub

    Private Sub TxtYearRdNoUse_Leave(sender As Object, e As EventArgs) Handles TxtYearDocNoUse.Leave
        GetDocDesciption()
    End Sub
End Class
