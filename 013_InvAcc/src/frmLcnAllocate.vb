' Splits the quantity on the selected line of the parent goods in/out form across warehouse
' locations. outcall must run first: it copies the line's good, amount and batch data from
' pf.vsfGoodList, loads the good's units ratio and opens the dialog, whose Load then sets up the
' location pickers with InvCode already stored. cmdAllocate checks the total, and AllocateLcn
' fills fgList greedily by cell capacity. The user can then edit only the amount column, and
' calcSum keeps the allocated and remaining totals current. cmdOK accepts only a zero remainder,
' adds one parent row per non-zero allocation and removes the original row when its amount is
' non-zero.
Imports C1.Win.C1FlexGrid
Imports JMPUB

Friend Class frmLcnAllocate

    Dim InvCode As Short
    ''' <summary>
    ''' Units per allocation unit for the current good, loaded in outcall with null or 0 turned into
    ''' 1; parent amounts are divided by it for this form and multiplied by it when written back.
    ''' </summary>
    Dim UnitsRaio As Double
    ''' <summary>
    ''' A value of 1 uses the location-stock queries chosen by cmbPriority; any other value builds
    ''' the Cnd filter instead.
    ''' </summary>
    Dim _RDType As Short

    ''' <summary>
    ''' Must be assigned before outcall, which reads the inventory code and the current goods-grid
    ''' row from it; cmdOK writes the split rows back into its grid.
    ''' </summary>
    Public pf As frmGoodInOut


    ''' <summary>
    ''' Column positions in fgList: AllocateLcn writes by these indexes and cmdOK reads the batch,
    ''' location, stock and amount columns back.
    ''' </summary>
    Private Const clRowId As Short = 0
    Private Const clLcnCode As Short = 1
    Private Const clBatchNo As Short = 2
    Private Const clCellCap As Short = 3
    Private Const clStock As Short = 4
    Private Const clAmount As Short = 5
    Private Const clGHeight As Short = 6
    Private Const clGWidth As Short = 7
    Private Const clGLength As Short = 8
    Private Const clLcnHeight As Short = 9
    Private Const clLcnWidth As Short = 10
    Private Const clLcnLength As Short = 11
    Private Const clLcnID As Short = 12


    ''' <summary>
    ''' Sums the amount column over the data rows (row 0 is the header) and shows remaining as
    ''' totAmount minus that sum. For example, a total of 25 with 10 and 10 allocated shows 20
    ''' allocated and 5 remaining; cmdOK requires the remainder to be 0.
    ''' </summary>
    Public Sub calcSum()

        Dim row As Integer
        Dim sum As Double

        For row = 1 To fgList.Rows - 1 Step 1
            sum += fgList.ValueMatrix(row, clAmount)

        Next row

        allocatedAmount.Text = AmountFormat(sum)

        remainAmount.Text = AmountFormat(CStr(CDbl(totAmount.Text) - sum))

    End Sub


    Public Sub AllocateLcn()

        Me.Cursor = Cursors.WaitCursor
        ' Working balance in allocation units; each listed location takes up to its cell capacity
        ' from it.
        Dim restAmount As Double = Val(JMPUB.Tools.AmountUnFormat(totAmount.Text))


        fgList.Rows = 1


        Dim rs As DataTable
        Dim Cnd As String
        Dim Odr As String
        Dim Sqlstr As String

        If _RDType = 1 Then
            Cnd = ""
            Select Case cmbPriority.SelectedIndex
                Case 0
                    ' Partly filled locations holding this good in this inventory and year,
                    ' meaning stock in allocation units below the cell capacity (1 when capacity
                    ' is null), ordered by the number extracted from the location code.
                    Sqlstr = "(SELECT sl.LcnCode as flag ,sl.GoodCode, sl.BatchYear + Cast(sl.BatchNo as varchar(30)) as BatchNo" & _
                         ",sl.Stock,sl.GHeight,sl.GWidth,sl.GLength,sl.LcnID,sl.LcnHeight,sl.LcnWidth,sl.LcnLength,CellCap " & _
                         "FROM  dbo.goodStockBatch_Lcn sl WHERE sl.FinancYear = '" & Replace(txtFinancYear.Text, "'", "''") & "' AND  sl.Stock/sl.UnitsRatio < ISNULL(sl.CellCap,1) " & _
                         " AND ( sl.InvCode = " & InvCode & " )  AND sl.GoodCode = '" & Replace(txtGoodCode.Text, "'", "''") & "' ) "

                    Odr = " cast(dbo.extractinteger(LcnCode) as Float ) "
                Case 1
                    ' The same partly filled locations plus every empty location of the inventory
                    ' (stock null or 0, year null or matching) whatever good it is set for,
                    ' ordered by GCode descending and then by numeric location order.
                    Sqlstr = "(SELECT sl.LcnCode as flag ,sl.GoodCode, sl.BatchYear + Cast(sl.BatchNo as varchar(30)) as BatchNo" & _
                         ",sl.Stock,sl.GHeight,sl.GWidth,sl.GLength,sl.LcnID,sl.LcnHeight,sl.LcnWidth,sl.LcnLength,CellCap" & _
                         ",sl.GCode,cast(dbo.extractinteger(sl.LcnCode) as FLOAT) AS LcnOrder " & _
                         "FROM  dbo.goodStockBatch_Lcn sl WHERE sl.FinancYear = '" & Replace(txtFinancYear.Text, "'", "''") & "' AND  sl.Stock/sl.UnitsRatio < ISNULL(sl.CellCap,1) " & _
                         " AND ( sl.InvCode = " & InvCode & " )  AND sl.GoodCode = '" & Replace(txtGoodCode.Text, "'", "''") & "' ) UNION ALL " & _
                         "(SELECT sl.LcnCode as flag ,sl.GoodCode, sl.BatchYear + Cast(sl.BatchNo as varchar(30)) as BatchNo" & _
                         ",sl.Stock,sl.GHeight,sl.GWidth,sl.GLength,sl.LcnID,sl.LcnHeight,sl.LcnWidth,sl.LcnLength,CellCap" & _
                         ",sl.GCode,cast(dbo.extractinteger(sl.LcnCode) as FLOAT) AS LcnOrder " & _
                         "FROM  dbo.goodStockBatch_Lcn sl WHERE (sl.FinancYear is NULL OR sl.FinancYear = '" & Replace(txtFinancYear.Text, "'", "''") & "') AND   " & _
                         "ISNULL(sl.Stock,0) = 0  " & _
                         " AND ( sl.InvCode = " & InvCode & " )   )"

                    Odr = " GCode Desc,LcnOrder "
                Case 2
            End Select
        Else
            ' Filters by inventory and good, by open batches only when chkClosed is ticked, by the
            ' batch number range typed in fromLcn/ToLcn and, if given, by a batch description
            ' substring.
            Cnd = "GV.InvCode = " & InvCode & " and GB.GoodCode = '" & Replace(Trim(txtGoodCode.Text), "'", "''") & "' " & _
                  IIf(chkClosed.Checked, " AND GB.Closed = 0", "") & _
                  " and GB.BatchNo between '" & Replace(fromLcn.Text, "'", "''") & "' and '" & Replace(ToLcn.Text, "'", "''") & "'" & _
                  IIf(Trim(txtBatchDsc.Text) <> "", " AND GB.BatchDsc like '%" & Replace(Trim(txtBatchDsc.Text), "'", "''") & "%'", "")
        End If

        ' For type 1, Cnd is empty, so no Where is added; those filters sit inside the subqueries.
        Sqlstr = Sqlstr + IIf(Cnd.Trim <> "", " Where " & Cnd, "")

        rs = SQLLib.SelectX(Sqlstr, Nothing, Odr, True, 0, 200, False, False, 3600)

        Dim i As Int16 = 1

        For Each dr As DataRow In rs.Rows
            ' With the positive total that cmdAllocate requires, restAmount only ever drops to 0,
            ' never below it. So every returned row is listed, and the rows after the total is
            ' used up get an amount of 0.
            If restAmount < 0 Then
                Exit For
            Else
                fgList.Rows += 1

                fgList.TextMatrix(i, clRowId) = i
                fgList.TextMatrix(i, clLcnCode) = dr("flag")
                fgList.TextMatrix(i, clBatchNo) = NullCheck(dr.Item("BatchNo"), "")
                fgList.TextMatrix(i, clCellCap) = NullCheck(dr.Item("CellCap"), "")
                ' Stock is shown in allocation units: a stock of 240 with a ratio of 12 shows 20.
                fgList.TextMatrix(i, clStock) = Math.Round(NullCheck(dr.Item("Stock"), "0") / IIf(UnitsRaio = 0, 1, UnitsRaio), 0)
            End If

            fgList.TextMatrix(i, clGHeight) = NullCheck(dr.Item("GHeight"), "")
            fgList.TextMatrix(i, clGLength) = NullCheck(dr.Item("GLength"), "")
            fgList.TextMatrix(i, clGWidth) = NullCheck(dr.Item("GWidth"), "")
            fgList.TextMatrix(i, clLcnHeight) = NullCheck(dr.Item("LcnHeight"), "")
            fgList.TextMatrix(i, clLcnWidth) = NullCheck(dr.Item("LcnWidth"), "")
            fgList.TextMatrix(i, clLcnLength) = NullCheck(dr.Item("LcnLength"), "")
            fgList.TextMatrix(i, clLcnID) = NullCheck(dr.Item("LcnID"), "")


            ' Greedy fill: a total of 25 over capacities 10, 10, 10 gives 10, 10, 5 and leaves 0.
            ' Math.Round rounds halves to even.
            If NullCheck(dr.Item("CellCap"), 0) > restAmount Then
                fgList.TextMatrix(i, clAmount) = Math.Round(restAmount)
                restAmount = 0
            Else
                fgList.TextMatrix(i, clAmount) = Math.Round(NullCheck(dr.Item("CellCap"), 0))
                restAmount = restAmount - NullCheck(dr.Item("CellCap"), 0)
            End If

            i = i + 1
        Next

        calcSum()
        Me.Cursor = Cursors.Default
    End Sub


    Private Sub cmdAllocate_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAllocate.Click

        Dim Index As Short = cmdAllocate.GetIndex(eventSender)
        ' The Persian messages ask for an amount and require it to be greater than zero before any
        ' allocation runs.
        If Not IsNumeric(totAmount.Text) Then
            JMPUB.Message.Msg("مقدار را وارد كنيد", MsgBoxStyle.OkOnly)
            totAmount.Focus()
        ElseIf Val(totAmount.Text) <= 0 Then
            JMPUB.Message.Msg("مقدار بايد بزرگتر صفر باشد", MsgBoxStyle.OkOnly)
            totAmount.Focus()
        Else
            AllocateLcn()
        End If

    End Sub
    ''' <summary>
    ''' Opens the dialog for the parent grid's current row. pf must already be set; RdType picks the
    ''' query branch in AllocateLcn.
    ''' </summary>
    Public Sub outcall(ByVal RdType As Short, ByVal FinancYear As String)
        cmbPriority.SelectedIndex = 0
        _RDType = RdType
        txtFinancYear.Text = FinancYear
        ' Stored before ShowDialog so that Load can pass it to both location pickers.
        InvCode = pf.txtInvCode.Text
        txtGoodCode.Text = pf.vsfGoodList.TextMatrix(pf.vsfGoodList.Row, pf.vsfGoodList.ColIndex("GoodCode"))
        txtGoodName.Text = pf.vsfGoodList.TextMatrix(pf.vsfGoodList.Row, pf.vsfGoodList.ColIndex("GoodName"))
        ' Setting txtAmount raises txtAmount_TextChanged before this good's ratio is loaded, which
        ' is why totAmount is worked out again at the end of this method.
        txtAmount.Text = AmountFormat(pf.vsfGoodList.TextMatrix(pf.vsfGoodList.Row, pf.vsfGoodList.ColIndex("Amount")))
        fromLcn.Value = pf.vsfGoodList.TextMatrix(pf.vsfGoodList.Row, pf.vsfGoodList.ColIndex("LcnCodeS"))
        ToLcn.Value = pf.vsfGoodList.TextMatrix(pf.vsfGoodList.Row, pf.vsfGoodList.ColIndex("LcnCodeS"))
        txtBatchYear.Text = pf.vsfGoodList.TextMatrix(pf.vsfGoodList.Row, pf.vsfGoodList.ColIndex("BatchYear"))
        TxtBatchNo.Text = pf.vsfGoodList.TextMatrix(pf.vsfGoodList.Row, pf.vsfGoodList.ColIndex("BatchNo"))
        txtBatchDsc.Text = pf.vsfGoodList.TextMatrix(pf.vsfGoodList.Row, pf.vsfGoodList.ColIndex("BatchDsc"))

        Dim RsCheck As DataTable
        Dim Sqlstr As String
        Sqlstr = "Select UnitsRatio, GCode, GName From dbo.GoodV " & _
              " Where GoodCode = '" & Replace(Trim(txtGoodCode.Text), "'", "''") & "'"
        RsCheck = SQLLib.SelectX(Sqlstr, Nothing, "", True, 0, 200, False, False, 3600)
        ' When the good code is unknown, a message is shown and the dialog is never opened.
        If RsCheck.Rows.Count = 0 Then
            Sqlstr = " كد كالا نامعتبر است"
            JMPUB.Message.Msg(Sqlstr, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        UnitsRaio = IIf(IsDBNull(RsCheck.Rows(0)("UnitsRatio")), 1, RsCheck.Rows(0)("UnitsRatio"))
        txtGCode.Text = IIf(IsDBNull(RsCheck.Rows(0)("GCode")), 0, RsCheck.Rows(0)("GCode"))
        TxtGName.Text = IIf(IsDBNull(RsCheck.Rows(0)("GName")), 0, RsCheck.Rows(0)("GName"))

        If UnitsRaio = 0 Then UnitsRaio = 1
        ' Turns the parent amount into allocation units: 60 with a ratio of 12 gives a total of 5.
        totAmount.Text = AmountFormat(CStr(Math.Round(Val(AmountUnFormat(txtAmount.Text)) / UnitsRaio)))
        Me.ShowDialog()
    End Sub
    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOk.Click

        ' Recomputed here so the check sees the current grid values.
        calcSum()

        If fgList.Rows <= 1 Then
            JMPUB.Message.Msg(" ليست خالي است", MsgBoxStyle.OkOnly)
        ElseIf Val(remainAmount.Text) <> 0 Then
            JMPUB.Message.Msg("مقدار كل با مقدار تخصيص يافته برابر نمي باشد", MsgBoxStyle.OkOnly)
        Else
            Dim i, j As Int16
            Dim col As Integer
            j = 0
            With pf.vsfGoodList
                ' With R parent rows before the loop, the first split row is written to index R-1
                ' and each later one a row further down, while the row count grows by one per
                ' split.
                i = .Rows - 2
                Dim secondAmountFlag As Boolean
                secondAmountFlag = Not .ColHidden(.ColIndex("SecondAmount"))

                For row As Int16 = 1 To fgList.Rows - 1

                    If fgList.ValueMatrix(row, clAmount) > 0 Then

                        j = j + 1
                        .Rows = .Rows + 1

                        ' Copies every column except column 0 from the parent's current row, so
                        ' the split rows keep its other data before the location-specific columns
                        ' are overwritten.
                        For col = 1 To .Cols - 1
                            .TextMatrix(i + j, col) = .TextMatrix(.Row, col)
                        Next

                        .TextMatrix(i + j, .ColIndex("batchNo")) = fgList.TextMatrix(row, clBatchNo)
                        ' The LcnCodeS column of the parent grid receives the location code.
                        .TextMatrix(i + j, .ColIndex("LcnCodeS")) = fgList.TextMatrix(row, clLcnCode)
                        .TextMatrix(i + j, .ColIndex("Stock")) = fgList.TextMatrix(row, clStock)
                        ' Converts back to base units: 5 allocated with a ratio of 12 writes 60,
                        ' and SecondAmount then shows 60/12 = 5.
                        .TextMatrix(i + j, .ColIndex("Amount")) = fgList.ValueMatrix(row, clAmount) * UnitsRaio
                        If secondAmountFlag Then
                            .TextMatrix(i + j, .ColIndex("SecondAmount")) = .ValueMatrix(i + j, .ColIndex("Amount")) / UnitsRaio
                        End If
                    End If

                Next

                ' The source row is removed only when it still carries an amount, since its
                ' quantity now lives in the split rows.
                If .ValueMatrix(.Row, .ColIndex("Amount")) <> 0 Then .RemoveItem(.Row)
            End With

            Me.Close()
        End If

    End Sub


    Private Sub fgList_AfterEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles fgList.AfterEdit
        calcSum()

    End Sub

    Private Sub fgList_BeforeEdit(ByVal sender As Object, ByVal EventArgs As C1.Win.C1FlexGrid.RowColEventArgs) Handles fgList.BeforeEdit
        ' Only the amount column can be edited; every other column comes from the query.
        If EventArgs.Col <> clAmount Then EventArgs.Cancel = True
    End Sub


    ''' <summary>
    ''' Runs during ShowDialog in outcall, so InvCode is already set when both location trees are
    ''' loaded.
    ''' </summary>
    Private Sub frmLcnAllocate_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        fromLcn.DropDownFormClassName = "InvAcc.frmLocationTree, InvAcc"
        Dim frm As frmLocationTree = CType(fromLcn.DropDownForm, frmLocationTree)
        frm.SplitContainerControl1.PanelVisibility = DevExpress.XtraEditors.SplitPanelVisibility.Panel1
        frm.outcall(DevTools.LcnType.LcnZone, 0, True, Nothing, InvCode, "%", 0, -1, -1)

        ToLcn.DropDownFormClassName = "InvAcc.frmLocationTree, InvAcc"
        frm = CType(ToLcn.DropDownForm, frmLocationTree)
        frm.SplitContainerControl1.PanelVisibility = DevExpress.XtraEditors.SplitPanelVisibility.Panel1
        frm.outcall(DevTools.LcnType.LcnZone, 0, True, Nothing, InvCode, "%", 0, -1, -1)

        CmbDivType.SelectedIndex = 0

        ' The location ID stays in the grid but is hidden from the user.
        fgList.ColHidden(clLcnID) = True

    End Sub


    Private Sub CmbDivType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbDivType.SelectedIndexChanged
        ' Only relabels the stock and amount columns and the main amount label for the chosen
        ' packing unit; no values are converted.
        Select Case CmbDivType.SelectedIndex
            Case 0
                fgList.ColumnCollection(clStock).Caption = "موجودی (شیرینگ)"
                fgList.ColumnCollection(clAmount).Caption = "مقدار (شیرینگ)"
                LblAmountMain.Text = "مقدارشیرینگ"
            Case 1
                fgList.ColumnCollection(clStock).Caption = "موجودی (پالت)"
                fgList.ColumnCollection(clAmount).Caption = "مقدار (پالت)"
                LblAmountMain.Text = "مقدارپالت"
        End Select

    End Sub

    Private Sub txtAmount_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAmount.TextChanged
        ' Keeps totAmount equal to the base amount divided by the current ratio, rounded to a
        ' whole number.
        totAmount.Text = AmountFormat(CStr(Math.Round(Val(Tools.AmountUnFormat(txtAmount.Text)) / UnitsRaio)))
    End Sub


    Private Sub cmbPriority_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPriority.SelectedIndexChanged

        Select Case cmbPriority.SelectedIndex

            Case 0

            ' Fills the location range with the lowest and highest location codes recorded for the
            ' good's group in this year; when there are no rows, the range stays as it was.
            Case 1
                Dim rsLcn As DataTable
                Dim SqlS As String
                SqlS = "SELECT MAX(GV.LcnCode) as MXLcnCode, MIN(GV.LcnCode) as MNLcnCode " & _
                            " FROM dbo.GoodRecDlvV GV INNER JOIN dbo.GoodGroup GP ON GP.GId = GV.GGId" & _
                            " WHERE financyear = '" + Replace(txtFinancYear.Text, "'", "''") + "' AND  GP.GCode = '" + Replace(txtGCode.Text, "'", "''") + "'"
                rsLcn = SQLLib.SelectX(SqlS, Nothing, "", True, 0, 200, False, False, 3600)
                If rsLcn.Rows.Count > 0 Then
                    fromLcn.Text = Tools.NullCheck(rsLcn.Rows(0)("MNLcnCode"), "")
                    ToLcn.Text = Tools.NullCheck(rsLcn.Rows(0)("MXLcnCode"), "")
                End If
        End Select

    End Sub
End Class
