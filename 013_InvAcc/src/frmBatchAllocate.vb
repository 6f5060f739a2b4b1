''' <summary>
''' Splits a requested quantity of one good across that good's stock batches in one inventory, then
''' writes the chosen batches back into the calling goods grid. The caller sets pf and calls
''' outcall. outcall reads the inventory and good code from pf's current row, loads the good's unit
''' ratio and name, and shows the form modally. AllocateBatch queries the batch stock, fills fgList
''' in the chosen priority order and assigns the total greedily. The user may then edit amounts,
''' with calcSum keeping the totals current. cmdOK_Click copies the result into pf.vsfGoodList, and
''' BatchType decides how.
''' </summary>
Friend Class frmBatchAllocate
	Inherits DevExpress.XtraEditors.XtraForm

    Dim InvCode As Short
    ''' <summary>
    ''' Taken from the Good table and forced to 1 when null or zero, so the SecondAmount division in
    ''' cmdOK_Click never divides by zero.
    ''' </summary>
    Dim UnitsRaio As Double
    Public pf As InvAcc.frmGoodInOut
    ''' <summary>
    ''' Column positions in fgList, shared by AllocateBatch and cmdOK_Click; row 0 is the header, so
    ''' data rows start at 1.
    ''' </summary>
    Const clBatchYear As Short = 1
    Const clBatchNo As Short = 2
    Const clBatchDsc As Short = 3
    Const clStock As Short = 4
    Const clAmount As Short = 5
    Const clExpireDate As Short = 6
    ''' <summary>
    ''' Set by outcall; 0 makes cmdOK_Click add one target row per allocated batch, other values
    ''' only stamp production batch fields.
    ''' </summary>
    Dim BatchType As Short = 1


    ''' <summary>
    ''' Remaining is total minus the summed amount column, e.g. total 10 with amounts 4 and 3 shows
    ''' 7 allocated and 3 remaining.
    ''' </summary>
    Public Sub calcSum()
        Dim SumG As Double = 0, I As Integer
        For I = 1 To fgList.Rows - 1
            SumG = SumG + fgList.ValueMatrix(I, clAmount)
        Next I
        allocatedAmount.Text = SumG
        remainAmount.Text = Val(totAmount.Text) - SumG
    End Sub
    Sub AllocateBatch()
        Dim tAmount As Double
        Dim d As DataTable
        Dim szSQL, szSort, szWhere As String
        Dim Priority, I As Short


        Cursor = System.Windows.Forms.Cursors.WaitCursor

        tAmount = Val(totAmount.Text)
        fgList.Rows = 1

        ' Doubling single quotes keeps user text inside the SQL literals; when chkClosed is
        ' checked only batches with Closed = 0 remain.
        szWhere = "GV.InvCode = " & InvCode & " and GB.GoodCode = '" & Replace(Trim(txtGoodCode.Text), "'", "''") & "' " & IIf(chkClosed.Checked, " AND GB.Closed = 0", "")
        szWhere = szWhere & " and GB.BatchNo between " & Val(fromBatch.Text) & " and " & Val(toBatch.Text) & IIf(Trim(txtBatchDsc.Text) <> "", " AND GB.BatchDsc like '%" & Replace(Trim(txtBatchDsc.Text), "'", "''") & "%'", "")
        ' Index 0 puts the largest stock first, 1 the earliest expiry, 2 batch year then number.
        ' Each movement counts as amount times (3 - 2*RDType), so RDType 0 adds it and RDType 1
        ' subtracts it.
        szSort = Interaction.Switch(cmbPriority.SelectedIndex = 0, " SUM( (-2 * ISNULL(GV.RDType,0) + 3 ) *  ISNULL(GV.Amount,0)) Desc", cmbPriority.SelectedIndex = 1, " GB.expireDate", cmbPriority.SelectedIndex = 2, " GV.BatchYear,GV.BatchNo")
        ' The outer join keeps batches without movements; ISNULL turns their amounts into 0, so
        ' they list with zero stock.
        szSQL = "SELECT GB.GoodCode,GB.batchNo,GB.FinancYear AS BatchYear,GB.batchDsc,GB.expireDate,GB.closed,SUM( (-2 * ISNULL(GV.RDType,0) +3 ) *  ISNULL(GV.Amount,0)) AS Stock   from  G_GoodBatch GB LEFT OUTER JOIN  GoodRecDlvV GV ON GB.FinancYear = GV.BatchYear AND GB.GoodCode = GV.GoodCode AND GB.batchNo = GV.BatchNo "
        szSQL = szSQL & "Where " & szWhere & "  GROUP BY GB.FinancYear, GB.GoodCode, GB.batchNo, GB.batchDsc, GB.closed, GB.expireDate  "

        d = JMPUB.SQLLib.SelectX(szSQL, Nothing, szSort, True, 0, 200, False, False, 3600)

        Priority = 1

        For Each r As DataRow In d.Rows
            If tAmount < 0 Then Exit For
            fgList.Rows = fgList.Rows + 1
            fgList.TextMatrix(Priority, 1) = CStr(r("batchyear"))
            fgList.TextMatrix(Priority, 2) = CStr(r("BatchNo"))
            fgList.TextMatrix(Priority, 3) = CStr(JMPUB.Tools.NullCheck(r("BatchDsc"), ""))
            fgList.TextMatrix(Priority, 4) = CStr(r("stock"))
            fgList.TextMatrix(Priority, 6) = JMPUB.DateConvert.NtoD(JMPUB.Tools.NullCheck(r("expireDate"), 0))


            ' Each batch gets the lesser of its stock and what is still needed; e.g. need 10 with
            ' stocks 6 then 8 gives 6 (4 left) then 4 (0 left), and later batches still list with
            ' amount 0.
            If r("stock") > tAmount Then
                fgList.TextMatrix(Priority, 5) = CStr(tAmount)
                tAmount = 0
            Else
                fgList.TextMatrix(Priority, 5) = CStr(r("stock"))
                tAmount = tAmount - r("stock")
            End If

            Priority = Priority + 1

        Next

        calcSum()

        Cursor = System.Windows.Forms.Cursors.Default

    End Sub

    Private Sub cmdAllocate_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAllocate.Click

        Dim I As Short = cmdAllocate.GetIndex(eventSender)
        If Not IsNumeric(totAmount.Text) And BatchType = 0 Then
            JMPUB.Message.Msg("مقدار را وارد كنيد", MsgBoxStyle.OkOnly)
            totAmount.Focus()
            Exit Sub
        End If

        ' Allocation runs only for a positive total.
        If Val(totAmount.Text) <= 0 Then
            JMPUB.Message.Msg("مقدار بايد بزرگتر صفر باشد", MsgBoxStyle.OkOnly)
            totAmount.Focus()
            Exit Sub
        End If

        AllocateBatch()

    End Sub


    Public Sub outcall(ByVal BType As Short)
        Dim a As DataTable
        cmbPriority.SelectedIndex = 0

        BatchType = BType
        InvCode = pf.txtInvCode.Text
        ' BatchType picks which good code column of the caller's current row is allocated.
        If BatchType = 0 Then
            txtGoodCode.Text = pf.vsfGoodList.TextMatrix(pf.vsfGoodList.Row, pf.vsfGoodList.ColIndex("GoodCode"))
        Else
            txtGoodCode.Text = pf.vsfGoodList.TextMatrix(pf.vsfGoodList.Row, pf.vsfGoodList.ColIndex("ProdGoodCode"))
        End If

        a = JMPUB.SQLLib.UseX("Good", "GoodCode = '" & Replace(Trim(txtGoodCode.Text), "'", "''") & "'", Nothing, "", 0, 200, False, 3600)

        ' An unknown good code stops here, so the form is never shown.
        If a.Rows.Count = 0 Then
            JMPUB.Message.Msg(" كد كالا نامعتبر است", MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        UnitsRaio = IIf(IsDBNull(a.Rows(0)("unitsratio")), 1, a.Rows(0)("unitsratio"))
        If UnitsRaio = 0 Then UnitsRaio = 1
        txtGoodName.Text = a.Rows(0)("goodname")

        Me.ShowDialog()

    End Sub

    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        Close()
    End Sub

    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOk.Click
        calcSum()
        Dim i As Short
        If fgList.Rows <= 1 Then
            JMPUB.Message.Msg(" ليست خالي است", MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        ' With BatchType 0 the allocated amounts must add up exactly to the total before anything
        ' is written back.
        If Val(remainAmount.Text) <> 0 And BatchType = 0 Then
            JMPUB.Message.Msg("مقدار كل با مقدار تخصيص يافته برابر نمي باشد", MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        Dim rIndex, cIndex As Short, flag As Boolean

        With pf.vsfGoodList
            ' Writes begin at the grid's former last row and each insertion adds one row, so one
            ' trailing row stays after the written ones.
            rIndex = .Rows - 2
            flag = Not .ColHidden(.ColIndex("SecondAmount"))
            Dim AddRow As Short = 0
            For i = 1 To fgList.Rows - 1
                If BatchType = 1 Then
                    .TextMatrix(rIndex + AddRow, .ColIndex("ProdBatchNo")) = fgList.TextMatrix(fgList.Row, 2)
                    .TextMatrix(rIndex + AddRow, .ColIndex("ProdBatchYear")) = fgList.TextMatrix(fgList.Row, 1)
                Else
                    If fgList.ValueMatrix(i, clAmount) > 0 Then
                        AddRow = AddRow + 1
                        .Rows = .Rows + 1
                        For cIndex = 1 To .Cols - 1
                            ' Each new row first copies every column of the caller's current row,
                            ' then batch, stock and amount are overwritten.
                            .TextMatrix(rIndex + AddRow, cIndex) = .TextMatrix(.Row, cIndex)
                        Next
                        .TextMatrix(rIndex + AddRow, .ColIndex("batchNo")) = fgList.TextMatrix(i, clBatchNo)
                        .TextMatrix(rIndex + AddRow, .ColIndex("BatchYear")) = fgList.TextMatrix(i, clBatchYear)
                        .TextMatrix(rIndex + AddRow, .ColIndex("Stock")) = fgList.TextMatrix(i, clStock)
                        .TextMatrix(rIndex + AddRow, .ColIndex("Amount")) = fgList.TextMatrix(i, clAmount)
                        If flag Then
                            ' Only when that column is visible; e.g. amount 12 with ratio 4 stores
                            ' 3.
                            .TextMatrix(rIndex + AddRow, .ColIndex("SecondAmount")) = .ValueMatrix(rIndex + AddRow, .ColIndex("Amount")) / UnitsRaio
                        End If
                    End If
                End If
            Next
            ' The original row is then removed, leaving the per-batch rows in its place.
            If (.ValueMatrix(.Row, 5) <> 0) And BatchType = 0 Then
                .RemoveItem(.Row)
            End If
        End With

        Close()

    End Sub

    Private Sub fgList_AfterEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles fgList.AfterEdit
        calcSum()
    End Sub
    Private Sub fgList_BeforeEdit(ByVal sender As Object, ByVal EventArgs As C1.Win.C1FlexGrid.RowColEventArgs) Handles fgList.BeforeEdit
        ' Only the amount column is editable; AfterEdit then recalculates the totals.
        If EventArgs.Col <> clAmount Then
            EventArgs.Cancel = True
        End If
    End Sub
End Class
