' Saves an order form, and keeps its two grids and total labels in step with what is typed.
' TlbSaveAs_Click checks the date, branch and detail codes, then checks each grid row with a
' positive amount for a valid validity choice (ItemDesc1). It then compares the chosen awards
' against the reduction total and the MaxSaleAward setting. Only then does it run DeleteProc and
' save inside one transaction. GridView1_ShownEditor builds the shared clone1 view, and
' GridView1_HiddenEditor reads it, copies the chosen ItemDesc2/ItemDesc5 codes, recomputes Price
' and the reduction values, and disposes it. GridView1_ValidateRow then checks the row and
' refreshes the total labels.
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports JMPUB
Imports JMPUB.SQLLib

Partial Friend Class frmGRDBchildGrid
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub TlbSaveAs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TlbSaveAs.Click
        Dim MvrecCount As Short
        Dim k As Integer
        Dim trns As SqlClient.SqlTransaction, IsRollbacked As Boolean
        Dim Ml As Short = 1
        ' Any runtime error jumps to L0, which logs it and then falls through into L1, so the
        ' transaction is still rolled back.
        On Error GoTo L0
        ' Closing any open editor first commits the pending cell values and fires the HiddenEditor
        ' recalculations before rows are read.
        GridView1.HideEditor()
        GridView2.HideEditor()
        If GridView1.HasColumnErrors Or GridView2.HasColumnErrors Then
            Exit Sub
        End If
        ' The buttons are disabled so a second click cannot start a parallel save; every early
        ' exit below re-enables them.
        TlbSaveAs.Enabled = False
        cmdFilter.Enabled = False
        With pub1.objYear
            If .DateCorrect(CStr(StrDate.Text), False) < 0 Then
                StrDate.Focus()
                TlbSaveAs.Enabled = True
                cmdFilter.Enabled = True
                Exit Sub
            End If
        End With
        If (Inv.Visible) Then
            If (Inv.SelectedIndex = -1) Then
                JMPUB.Message.Msg("شعبه مشخص نشده است", MsgBoxStyle.OkOnly)
                Inv.Focus()
                TlbSaveAs.Enabled = True
                cmdFilter.Enabled = True
                Exit Sub
            End If
        End If
        If DetailCode1.Visible And Len(DetailCode1.Text) = 0 Then

            JMPUB.Message.Msg(DetailName1.Text & " مشخص نشده است", MsgBoxStyle.OkOnly)
            DetailCode1.Focus()
            TlbSaveAs.Enabled = True
            cmdFilter.Enabled = True

            Exit Sub
        End If
        If DetailCode2.Visible And Len(DetailCode2.Text) = 0 Then
            JMPUB.Message.Msg(DetailName2.Text & " مشخص نشده است", MsgBoxStyle.OkOnly)
            DetailCode2.Focus()
            TlbSaveAs.Enabled = True
            cmdFilter.Enabled = True

            Exit Sub
        End If
        txtFind.Text = ""
        ' Filtering Amount to non-blank cells means the loop below only visits rows the user
        ' actually filled in.
        GridView1.Columns("Amount").FilterInfo = New ColumnFilterInfo(ColumnFilterType.Value, Nothing, "Trim([Amount]) <> ''", "مقدار دارها")
        For k = 0 To GridView1.RowCount - 1
            ' A filled row whose amount is not an integer blocks the save, but only when a
            ' validity choice is also present.
            If Not Tools.IsInt(GridView1.GetRowCellDisplayText(k, "Amount")) And Trim(GridView1.GetRowCellDisplayText(k, "ItemDesc1")) <> "" Then
                GridView1.FocusedRowHandle = k
                GridView1.SetColumnError(GridView1.Columns("Amount"), "مقدار صحیح انتخاب گردد")
                lblerr.Text = "مقدار صحیح انتخاب گردد"
                TlbSaveAs.Enabled = True
                cmdFilter.Enabled = True
                Exit Sub
            End If
            ' Only positive amounts count as items, and each one must have a real validity choice,
            ' not blank or the "0*0" placeholder.
            If Val(GridView1.GetRowCellValue(k, "Amount")) > 0 Then
                MvrecCount = MvrecCount + 1
                If Trim(GridView1.GetRowCellDisplayText(k, "ItemDesc1")) = "" Or Trim(GridView1.GetRowCellDisplayText(k, "ItemDesc1")) = "0*0" Then
                    GridView1.FocusedRowHandle = k
                    GridView1.SetColumnError(GridView1.Columns("ItemDesc1"), "مدت اعتبار تعیین گردد")
                    lblerr.Text = "مدت اعتبار تعیین گردد"
                    TlbSaveAs.Enabled = True
                    cmdFilter.Enabled = True
                    Exit Sub
                End If
            End If
        Next

        ' The save is refused when no row has a positive amount.
        If MvrecCount = 0 Then
            MsgBox("لیست اقلام خالی است")
            TlbSaveAs.Enabled = True
            cmdFilter.Enabled = True
            Exit Sub
        End If
        ' The award grid gets the same non-blank filter and validity check, but an empty award
        ' list is allowed.
        GridView2.Columns("Amount").FilterInfo = New ColumnFilterInfo(ColumnFilterType.Value, Nothing, "Trim([Amount]) <> ''", "مقدار دارها")
        For k = 0 To GridView2.RowCount - 1
            If Val(GridView2.GetRowCellValue(k, "Amount")) > 0 Then

                If Trim(GridView2.GetRowCellDisplayText(k, "ItemDesc1")) = "" Or Trim(GridView2.GetRowCellDisplayText(k, "ItemDesc1")) = "0*0" Then
                    GridView2.FocusedRowHandle = k
                    GridView2.SetColumnError(GridView2.Columns("ItemDesc1"), "مدت اعتبار تعیین گردد")
                    lblerr.Text = "مدت اعتبار تعیین گردد"
                    TlbSaveAs.Enabled = True
                    cmdFilter.Enabled = True
                    Exit Sub
                End If
            End If
        Next
        ' Rejects chosen awards worth more than 5000 above the reduction total when the price
        ' total exceeds MaxSaleAward. Example: Sumoftakhfif 20000 and a reduction label of 12000
        ' give 15000 > 12000, so the save stops.
        If Sumoftakhfif - 5000 > Val(Tools.PriceUnFormat(CStr(Lblsumreds.Text))) Then
            If pub1.rsConfig(0)("MaxSaleAward") < GridView1.Columns("Price").SummaryItem.SummaryValue Then
                MsgBox(" ریال جوایز انتخاب شده" & Tools.PriceFormat(Sumoftakhfif.ToString) & " ریال  جمع ریالی جوایز " & Lblsumreds.Text & " ریال ", MsgBoxStyle.OkOnly)
                TlbSaveAs.Enabled = True
                cmdFilter.Enabled = True
                Exit Sub
            End If
        End If
        ' When the purchase exceeds MaxSaleAward, there is a reduction total and no award has been
        ' picked, the user is asked; a Yes switches to tab 1 and aborts this save.
        If pub1.rsConfig(0)("MaxSaleAward") < GridView1.Columns("Price").SummaryItem.SummaryValue And Sumoftakhfif = 0 And Val(Tools.PriceUnFormat(CStr(Lblsumreds.Text))) > 0 Then
            If MsgBox("شما خرید بالاتر از" & Tools.PriceFormat(pub1.rsConfig(0)("MaxSaleAward").ToString) & "داشته اید آیا جایزه   می خواهید؟", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                GridView2.ClearColumnErrors()
                lblerr.Text = ""
                C1DockingTab1.SelectedIndex = 1
                TlbSaveAs.Enabled = True
                cmdFilter.Enabled = True

                Exit Sub
            End If
        End If
        ' IsRollbacked flags an open transaction, so L1 rolls it back exactly once on any failure
        ' path.
        trns = pub1.MyCn.BeginTransaction
        IsRollbacked = True

        ' In state 5 the existing record is deleted first, inside the same transaction, so the
        ' delete is undone if the save fails.
        If Cstate = 5 Then
            If DeleteProc(Ml + 1, trns) = False Then GoTo L1
        End If
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        If save(Ml + 1, trns) = False Then GoTo L1
        ' Commit happens only after both the delete and the save report success. Afterwards the
        ' form moves to state 4, with print and delete enabled and save disabled.
        trns.Commit()
        Me.Cursor = System.Windows.Forms.Cursors.Default
        TlbNew.Enabled = True
        TlbSaveAs.Enabled = False
        cmdFilter.Enabled = True
        Tlbchap.Enabled = True
        TlbDel.Enabled = True
        SetState(4)
        Exit Sub
L0:
        ' Tries the ADO error handler first, then the VB one, and logs a generic message if
        ' neither recognises the error.
        If CheckAdoErr(Err, Ml, False) = False Then
            If CheckVBErr(Ml) = False Then PushErr("CmdSave: Unknown Error! ", Ml)
        End If
L1:
        If IsRollbacked = True Then
            trns.Rollback()
            IsRollbacked = False
        End If
        PushErr("CmdSAve: Can't Complete The Operations!", Ml)
        DevTools.QueryErrors(False)
        TlbSaveAs.Enabled = True
        TlbNew.Enabled = True
        Me.Cursor = System.Windows.Forms.Cursors.Default

    End Sub

    Sub buildCreditComboforGoodGrid()
        Dim tblh As DataTable
        Dim sql As String
        ' Calls Darkhastdata with the current numeric date and the selected branch value.
        sql = "Darkhastdata " & pub1.curDateN.ToString & "," & Inv.SelectedValue
        tblh = SelectX(sql)
        ' The lookup is rebound only when rows come back; an empty result leaves the previous data
        ' source in place.
        If tblh.Rows.Count > 0 Then
            RepositoryItemGridLookUpEdit1.DataSource = tblh
        Else

        End If


    End Sub

    Sub buildCreditComboforGoodgridJavayez()
        Dim tblh As DataTable
        Dim sql As String
        ' Each ItemDesc column is built as "gaward*gcount" from its credit or award source, joined
        ' to GC by Aref and GoodCode, keeping only rows whose GAN award is 100.
        sql = " Select GC.GoodCode AS GoodCode ,(cast(GC.gaward as varchar(8)) + '*' + cast(GC.gcount as varchar(5))) as ItemDesc1, (cast(GA.gaward as varchar(8)) + '*' + cast(GA.gcount as varchar(5))) as ItemDesc2 , (cast(GAN.gaward as varchar(8)) + '*' + cast(GAN.gcount as varchar(5))) as ItemDesc5 from GetLastGCredit(" & pub1.curDateN.ToString & ") GC  Left outer join GetLastGAwardR(" & pub1.curDateN.ToString & ") GA on GC.Aref = GA.Aref and GC.GoodCode = GA.GoodCode Left outer join GetLastGAward(" & pub1.curDateN.ToString & ") GAN on GC.Aref = GAN.Aref and GC.GoodCode = GAN.GoodCode where  GAN.gaward = 100"
        tblh = SelectX(sql, , "GC.AId DESC")
        If tblh.Rows.Count > 0 Then
        Else
        End If


    End Sub


    Private Sub GridView1_Click(sender As Object, e As EventArgs) Handles GridView1.Click
        ' Only the clicked column of Amount or ItemDesc1 stays editable; the other is locked until
        ' it is clicked.
        If GridView1.FocusedColumn.FieldName = "Amount" Then
            GridView1.Columns("Amount").OptionsColumn.AllowEdit = True
            GridView1.Columns("ItemDesc1").OptionsColumn.AllowEdit = False
        ElseIf GridView1.FocusedColumn.FieldName = "ItemDesc1" Then
            GridView1.Columns("Amount").OptionsColumn.AllowEdit = False
            GridView1.Columns("ItemDesc1").OptionsColumn.AllowEdit = True
        End If
    End Sub


    Private Sub GridView1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles GridView1.KeyPress
        ' Letters and digits are captured into txtFind instead of reaching the grid cell.
        If Char.IsLetterOrDigit(e.KeyChar) Then
            ' اگر کلید فشرده شده یک عدد یا حرف بود
            e.Handled = True
            txtFind.Text = txtFind.Text & e.KeyChar
        ElseIf e.KeyChar = Convert.ToChar(Keys.Back) Or e.KeyChar = ChrW(127) Then
            ' اگر کلید فشرده شده از نوع پاک کردن بود
            e.Handled = True
            ' Backspace or Delete clears the whole search text rather than one character.
            If txtFind.TextLength > 0 Then txtFind.Text = ""
        End If
    End Sub

    Private Sub GridView1_ShownEditor(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView1.ShownEditor
        ' Creates clone1, the row-filtered view that GridView1_HiddenEditor later reads and
        ' disposes.
        Dim view As DevExpress.XtraGrid.Views.Grid.GridView = TryCast(sender, DevExpress.XtraGrid.Views.Grid.GridView)

        If view.FocusedColumn.FieldName = "ItemDesc1" AndAlso TypeOf view.ActiveEditor Is DevExpress.XtraEditors.GridLookUpEdit Then
            Dim editor As DevExpress.XtraEditors.GridLookUpEdit = DirectCast(view.ActiveEditor, DevExpress.XtraEditors.GridLookUpEdit)
            Dim tlb As DataTable = CType(editor.Properties.DataSource, DataTable)
            clone1 = New DataView(tlb)
            Dim row As DataRow = view.GetDataRow(view.FocusedRowHandle)
            ' Narrows the lookup to the focused row's GoodCode and drops options whose ItemDesc5
            ' is "100*0"; a null ItemDesc5 counts as '0' and is kept.
            clone1.RowFilter = "[GoodCode] = " & row("GoodCode").ToString & " And isnull(ItemDesc5,'0') <> '100*0'"
            editor.Properties.DataSource = clone1

        End If
        If TypeOf view.ActiveEditor Is DevExpress.XtraEditors.CalcEdit Then

        End If
    End Sub

    Private Sub GridView1_HiddenEditor(sender As Object, e As EventArgs) Handles GridView1.HiddenEditor
        Dim row As DataRow
        Dim arr(1) As String
        Dim view As DevExpress.XtraGrid.Views.Grid.GridView


        view = CType(sender, DevExpress.XtraGrid.Views.Grid.GridView)
        If view.FocusedColumn.FieldName = "ItemDesc1" Then
            ' clone1 exists only if ShownEditor opened the lookup for this cell; otherwise nothing
            ' is recalculated.
            If clone1 IsNot Nothing Then
                row = view.GetDataRow(view.FocusedRowHandle)
                If clone1.Count > 0 Then
                    ' Repositorylookupindex selects the row of the filtered view, and missing
                    ' values default to "0*0".
                    row("ItemDesc2") = Tools.NullCheck(clone1(Repositorylookupindex)("ItemDesc2"), "0*0")
                    row("ItemDesc5") = Tools.NullCheck(clone1(Repositorylookupindex)("ItemDesc5"), "0*0")
                    If Not IsDBNull(row("ItemDesc2")) Then

                        arr = Split(row("ItemDesc2"), "*")
                        ' A code "a*b" gives a*Price/b, and a zero count means a percentage.
                        ' Example: "10*0" on Price 5000 gives 500, while "1*5" on Price 1000 gives
                        ' 200.
                        If arr(1) = "0" Then
                            row("valcmred") = (Val(arr(0)) * row("Price")) / 100
                        Else
                            row("valcmred") = (Val(arr(0)) * row("Price")) / Val(arr(1))
                        End If
                    End If
                    If Not IsDBNull(row("ItemDesc5")) Then
                        arr = Split(row("ItemDesc5"), "*")
                        If arr(1) = "0" Then
                            row("valcmreds") = (Val(arr(0)) * row("Price")) / 100
                        Else
                            row("valcmreds") = (Val(arr(0)) * row("Price")) / Val(arr(1))
                        End If
                    End If
                End If
                ' The view is released here, so the next ShownEditor always builds a fresh one.
                clone1.Dispose()
                clone1 = Nothing
            End If
        ElseIf view.FocusedColumn.FieldName = "Amount" Then
            row = view.GetDataRow(view.FocusedRowHandle)
            ' Price is Fee × Amount. Example: Fee 2500 and Amount 4 give 10000.
            row("Price") = (row("Fee") * Val(row("Amount")))
            If Tools.NullCheck(row("ItemDesc2"), "") <> "" Then
                ' Here only the part before "*" is used, as a percentage. Example: "10*3" on Price
                ' 10000 gives 1000.
                row("valcmred") = Val(Mid(row("ItemDesc2"), 1, InStr(row("ItemDesc2"), "*", CompareMethod.Text) - 1)) * row("Price") / 100
            End If
            If Tools.NullCheck(row("ItemDesc5"), "") <> "" Then
                row("valcmreds") = Val(Mid(row("ItemDesc5"), 1, InStr(row("ItemDesc5"), "*", CompareMethod.Text) - 1)) * row("Price") / 100
            End If
            ' A zero amount resets the validity choice to the "0*0" placeholder, so the row no
            ' longer needs a validity choice.
            If Val(row("Amount")) = 0 Then
                row("ItemDesc1") = "0*0"
            End If

        End If
        ' Pushes the edited DataRow values back into the view, so the summaries and ValidateRow
        ' see them.
        GridView1.UpdateCurrentRow()


    End Sub

    Private Sub GridView1_ValidateRow(sender As Object, e As ValidateRowEventArgs) Handles GridView1.ValidateRow

        Dim column As GridColumn = GridView1.Columns("ItemDesc1")
        Dim view As ColumnView = DirectCast(sender, ColumnView)


        If Not e.Row Is Nothing Then
            ' A blank amount is accepted; only non-blank, non-integer text is rejected.
            If Not Tools.IsInt(e.Row("Amount")) And Trim(e.Row("Amount")) <> "" Then
                e.Valid = False
                view.SetColumnError(column, "مقدار صحیح وارد شود  ")
                lblerr.Text = "مقدار صحیح وارد شود "
            Else
                ' A positive amount with the "0*0" placeholder is invalid, because a validity
                ' choice is required.
                If e.Row("ItemDesc1") = "0*0" AndAlso Val(e.Row("Amount")) > 0 Then
                    e.Valid = False
                    view.SetColumnError(column, "مدت اعتبار تعیین گردد  ")
                    lblerr.Text = "مدت اعتبار تعیین گردد "
                ElseIf Val(Mid(e.Row("ItemDesc5"), InStr(e.Row("ItemDesc5"), "*", CompareMethod.Text) + 1)) > Val(e.Row("Amount")) AndAlso Val(e.Row("Amount")) > 0 Then

                Else
                    e.Valid = True
                    GridView1.ClearColumnErrors()
                End If

            End If
        End If
        ' Totals are refreshed after every validation, whether the row is valid or not, so the
        ' labels always match the grid.
        Me.GridView1.UpdateTotalSummary()
        LblsumPrice.Text = Tools.PriceFormat(GridView1.Columns("Price").SummaryText)
        Lblsumreds.Text = Tools.PriceFormat(GridView1.Columns("valcmred").SummaryText)
        Lblsumnreds.Text = Tools.PriceFormat(GridView1.Columns("valcmreds").SummaryText)


        If e.Valid Then lblerr.Text = ""

    End Sub

    Private Sub GridView2_HiddenEditor(sender As Object, e As EventArgs) Handles GridView2.HiddenEditor
        Dim view As DevExpress.XtraGrid.Views.Grid.GridView = DirectCast(sender, DevExpress.XtraGrid.Views.Grid.GridView)
        If view.FocusedColumn.FieldName = "Amount" Then

            ' On the award grid only Price is recalculated as Amount × Fee; no reduction values
            ' are derived here.
            view.SetFocusedRowCellValue("Price", Val(view.GetRowCellValue(view.FocusedRowHandle, "Amount")) * view.GetRowCellValue(view.FocusedRowHandle, "Fee"))
        End If
    End Sub

End Class
