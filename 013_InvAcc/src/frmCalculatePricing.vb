' Loads the goods of a category for a financial year up to a chosen date, shows each good's
' receipt and delivery days, and runs a day-by-day average price calculation for them on a
' background worker. cmdLoadData fills flxGoods through Ina_spCalculatePriceList and ReportFGOLE,
' and FillGoodDays fills flxGoodDays for the selected good. cmdCalculate starts BackgroundWorker1.
' For each good, the worker asks ProgressChanged on the UI thread to load that good's days, waits
' on IsDataLoaded, and then calls Ina_spAVGCalculatePrice once per day. Row colors kept in
' RowData, the resume indexes CalculateI and StandardI, and ErrTbl carry state between these
' steps, and Pause lets the next Calculate continue from the good it stopped at.
Option Strict Off
Option Explicit On

Friend Class frmCalculatePricing
    Inherits System.Windows.Forms.Form
    Private UserAcR As JMPUB.Pub1.typAccess
    ''' <summary>
    ''' Set by outcall before ShowDialog, so Load can read it: 2 lists only categories of class 4,
    ''' any other value lists the rest, and 1 also changes the title.
    ''' </summary>
    Public CallType As Byte

    ''' <summary>
    ''' Column indexes of flxGoods. FillGoodDays and FillErrDesc use the literals 1, 6 and 11, which
    ''' match clGoodCode, clPricingTypeDesc and clPricingType. The four date and type columns are
    ''' hidden on Load but still feed the start date logic.
    ''' </summary>
    Const clRowID As Short = 0
    Const clGoodCode As Short = 1
    Const clGoodName As Short = 2
    Const clCatCode As Short = 3
    Const clstrMinActDate As Short = 4
    Const clstrMaxActDate As Short = 5
    Const clPricingTypeDesc As Short = 6
    Const clCalculatePricingTypeDesc As Short = 7
    Const clMinActDate As Short = 8
    Const clAdjustmentDate As Short = 9
    Const clMaxActDate As Short = 10
    Const clPricingType As Short = 11
    Const clCalculatePricingType As Short = 12

    ''' <summary>
    ''' Column indexes of flxGoodDays. The literal 4 used for the error text and 5 used for RDDate
    ''' elsewhere match clErrDesc and clRDDate, so a column change must update both.
    ''' </summary>
    Const clstrDate As Short = 1
    Const clRecieptCoun As Short = 2
    Const clDeliverCount As Short = 3
    Const clErrDesc As Short = 4
    Const clRDDate As Short = 5



    ''' <summary>
    ''' Row states. PaleGreen means every day of a good was calculated, Pink means a day failed,
    ''' Yellow marks a good flagged by IsStandardPricing, White is the reset state, and LimeGreen
    ''' marks the good or day being calculated. The worker reads these states from RowData, not from
    ''' the painted cells.
    ''' </summary>
    Private clrFullOK As Color = Color.PaleGreen
    Private clrHalfOK As Color = Color.Pink
    Private clrWarning As Color = Color.Yellow
    Private clrReset As Color = Color.White
    Private clrRunTime As Color = Color.LimeGreen


    ''' <summary>
    ''' Set by cmdPause and read by the worker loop and IsStandardPricing, which stop at the current
    ''' row and save it as their resume point.
    ''' </summary>
    Private PauseCalculate As Boolean
    ''' <summary>
    ''' True from the start of DoWork until RunWorkerCompleted. While it is set, clicks and row
    ''' changes on flxGoods do not reload the day grid.
    ''' </summary>
    Private RunCalculate As Boolean

    ''' <summary>
    ''' Set to True only after IsStandardPricing finishes a full pass without a pause, and cleared
    ''' by every data load.
    ''' </summary>
    Private OkStandardCheck As Boolean
    ''' <summary>
    ''' Row where IsStandardPricing and the calculation loop start next. Both are reset to 1 by
    ''' cmdLoadData and advanced only by a pause.
    ''' </summary>
    Private StandardI As Integer
    Private CalculateI As Integer
    ''' <summary>
    ''' In-memory list of failed calculation days, with the same columns as #GoodList. FillGoodDays
    ''' replays it so that the failures stay visible when a good is selected again.
    ''' </summary>
    Private ErrTbl As DataTable
    ''' <summary>
    ''' Last error text. RunWorkerCompleted shows it when the run was cancelled for a reason other
    ''' than a pause.
    ''' </summary>
    Private ErrMsg As String
    ''' <summary>
    ''' Handshake flag. The worker clears it before ReportProgress and spins until ProgressChanged
    ''' sets it, so the day grid is filled before the worker reads it.
    ''' </summary>
    Private IsDataLoaded As Boolean

    Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub
    Private Sub cmdLoadData_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdLoadData.Click
        ' ******************************************************************************
        ' Buttons
        ' * cmdLoadData
        ' ******************************************************************************
        Dim MyCommand As String
        Dim flxGoodsView As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic

        ' Checks run in order: year, then date, then goods. The first failure shows a message,
        ' focuses the control and stops the load.
        If Trim(txtFinancYear.Text) = "" Then
            MsgBox(" سال مالي را وارد نماييد")
            If txtFinancYear.Enabled Then txtFinancYear.Focus()
            Exit Sub
        End If
        ' DtoN returns a negative number for a date text it cannot convert, so a negative value
        ' means the date is invalid.
        If JMPUB.DateConvert.DtoN(mseToDate.Text) < 0 Then
            MsgBox(" تاريخ درست را وارد نماييد")
            If mseToDate.Enabled Then mseToDate.Focus()
            Exit Sub
        End If

        ' The goods check rejects both no value and an empty value, so at least one good must be
        ' checked.
        If ChkComboGood.EditValue Is Nothing Then
            MsgBox(" لطفا کالا ها را انتخاب فرمایید")
            If ChkComboGood.Enabled Then ChkComboGood.Focus()
            Exit Sub
        End If
        If ChkComboGood.EditValue = "" Then
            MsgBox(" لطفا کالا ها را انتخاب فرمایید")
            If ChkComboGood.Enabled Then ChkComboGood.Focus()
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        Dim ErrLevel As Short = 1

        flxGoodsView = flxGoods
        ' Starting a new load clears any pause and resets both resume indexes to the first data
        ' row. Calculate stays disabled until the day grid has been filled.
        cmdCalculate.Enabled = False
        prgCalculate.Visible = False
        PauseCalculate = False
        OkStandardCheck = False
        ' Rows = 1 keeps only the header row, so both grids start empty.
        flxGoodsView.Rows = 1
        CalculateI = 1
        StandardI = 1

        flxGoodDays.Rows = 1


        ' Repainting is turned off while the grids are filled and turned back on before each
        ' normal exit.
        flxGoodsView.Redraw = C1.Win.C1FlexGrid.Classic.RedrawSettings.flexRDNone
        flxGoodDays.Redraw = C1.Win.C1FlexGrid.Classic.RedrawSettings.flexRDNone
        If Trim(txtCatCode.Text) = 11 Or Trim(txtCatCode.Text) = 21 Then

            ' Arguments are the year, the date as a number, the category or SQL Null when none is
            ' selected, and the checked goods. When every item is checked, '%' is sent instead of
            ' the list.
            MyCommand = "dbo.Ina_spCalculatePriceList '" & SqlLiteralText(Trim(txtFinancYear.Text)) & "'," & JMPUB.DateConvert.DtoN(mseToDate.Text) & "," & IIf(CStr(cmbCatCode.SelectedValue) = "", "Null", CStr(cmbCatCode.SelectedValue)) & ",'" & SqlLiteralText(IIf(ChkComboGood.Properties.GetItems.Count = ChkComboGood.Properties.GetItems.GetCheckedValues.Count, "%", ChkComboGood.EditValue)) & "' "

        Else

            MyCommand = "dbo.Ina_spCalculatePriceList '" & SqlLiteralText(Trim(txtFinancYear.Text)) & "'," & JMPUB.DateConvert.DtoN(mseToDate.Text) & "," & IIf(CStr(cmbCatCode.SelectedValue) = "", "Null", CStr(cmbCatCode.SelectedValue)) & ",'" & SqlLiteralText(IIf(ChkComboGood.Properties.GetItems.Count = ChkComboGood.Properties.GetItems.GetCheckedValues.Count, "%", ChkComboGood.EditValue)) & "' "

        End If

        ' TableNameFlag is False, so the stored procedure call is sent exactly as built. A failure
        ' jumps to EndofSub, which reports the queued errors.
        If Not ReportFGOLE(MyCommand, flxGoods, "", False, False, False, 0, ErrLevel + 1) Then GoTo EndofSub

        ' No goods were returned, so the grids are repainted and Calculate stays disabled.
        If flxGoodsView.Rows = 1 Then
            flxGoodsView.Redraw = C1.Win.C1FlexGrid.Classic.RedrawSettings.flexRDDirect
            flxGoodDays.Redraw = C1.Win.C1FlexGrid.Classic.RedrawSettings.flexRDDirect

            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        ' Every cell is painted white. ProgressChanged only loads and marks goods whose cells are
        ' still in this reset state.
        flxGoodsView.set_Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpBackColor, 1, 1, flxGoodsView.Rows - 1, flxGoodsView.Cols - 1, clrReset)
        ' Errors from an earlier load are dropped, so old pink marks are not replayed onto the new
        ' rows.
        ErrTbl.Rows.Clear()

        ' Shows the days of the first good. If that fails, the grids are still repainted but
        ' Calculate stays disabled.
        Dim Filled As Boolean = FillGoodDays(1, ErrMsg)

        flxGoodsView.Redraw = C1.Win.C1FlexGrid.Classic.RedrawSettings.flexRDDirect
        flxGoodDays.Redraw = C1.Win.C1FlexGrid.Classic.RedrawSettings.flexRDDirect
        Me.Cursor = Cursors.Default
        If Not Filled Then Exit Sub

        cmdCalculate.Enabled = True
        flxGoodsView = Nothing
        Exit Sub
' Reached only when ReportFGOLE fails. QueryErrors(False) handles the errors queued on the error
' stack.
EndofSub:
        DevTools.QueryErrors(False)
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub cmdPause_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPause.Click
        ' Only raises the flag. The running loop sees it at its next check, records the current
        ' row and cancels.
        PauseCalculate = True
    End Sub

    Private Sub flxGoodDays_BeforeEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles flxGoodDays.BeforeEdit
        e.Cancel = True
    End Sub
    ''' <summary>
    ''' Reloads the day grid only when the selected row index actually changes and no run is active.
    ''' During a run, the change is cancelled because ProgressChanged drives the selection instead.
    ''' </summary>
    Private Sub flxGoods_AfterRowColChange(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RangeEventArgs) Handles flxGoods.AfterRowColChange
        If Not RunCalculate Then
            If Not flxGoods.Rows = 1 Then
                If Not e.OldRange.r1 = e.NewRange.r1 And Not RunCalculate Then
                    If Not FillGoodDays(e.NewRange.r1, ErrMsg) Then Exit Sub
                End If
            End If
        Else
            e.Cancel = True
        End If

    End Sub
    ''' <summary>
    ''' Both grids are display-only. Every edit attempt is cancelled.
    ''' </summary>
    Private Sub flxGoods_BeforeEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles flxGoods.BeforeEdit
        e.Cancel = True
    End Sub
    ''' <summary>
    ''' Clicking a good reloads its days even if the row did not change, but not while a calculation
    ''' is running.
    ''' </summary>
    Private Sub flxGoods_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles flxGoods.Click
        If Not RunCalculate Then
            With flxGoods
                If Not FillGoodDays(.Row, ErrMsg) Then Exit Sub
            End With
        End If
    End Sub
    ''' <summary>
    ''' Positions the form, loads access rights and the category list, fills in the default year and
    ''' date, hides the internal columns, builds ErrTbl and creates #GoodList.
    ''' </summary>
    Private Sub frmCalculatePricing_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Dim dt As DataTable

        '## Control Form Position on the MDI
        JMPUB.Tools.CFP(Me)
        '## Load User Access Right
        UserAcR = JMPUB.UserAccess.AccessRight(0, 0, 2)

        '### Load Category
        If CallType <> 2 Then
            ' CallType 2 lists only categories whose class code is 4; every other value lists the
            ' remaining categories, ordered by code.
            dt = JMPUB.SQLLib.SelectX(" Select CatCode , Ltrim(RTrim(CatName)) as CatName From  GoodCategory  Where CatClassCode<>4 Order By CatCode ", , , True)
        ElseIf CallType = 2 Then
            dt = JMPUB.SQLLib.SelectX(" Select CatCode , Ltrim(RTrim(CatName)) as CatName From  GoodCategory  Where CatClassCode=4 Order By CatCode ", , , True)

        End If

        If dt IsNot Nothing AndAlso dt.Rows.Count > 0 Then
            cmbCatCode.DataSource = dt
            ' Clearing the selection first makes the assignment below a real change.
            ' SelectedIndexChanged then runs and loads the goods of the first category.
            cmbCatCode.SelectedIndex = -1
            cmbCatCode.SelectedValue = dt.Rows(0).Item("CatCode")
            txtCatCode.Text = dt.Rows(0).Item("CatCode")
        End If
        txtFinancYear.Text = JMPUB.Pub1.objYear.Financyear
        mseToDate.Text = JMPUB.Pub1.curDate

        With flxGoods

            ' These columns hold the raw dates and type codes that FillGoodDays and FillErrDesc
            ' read. They are hidden only for display.
            .set_ColHidden(clPricingType, True)
            .set_ColHidden(clMinActDate, True)
            .set_ColHidden(clMaxActDate, True)
            .set_ColHidden(clAdjustmentDate, True)
            .set_ColHidden(clCalculatePricingType, True)
        End With
        With flxGoodDays
            .set_ColHidden(clRDDate, True)
        End With
        flxGoodDays.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        flxGoods.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        ' The columns mirror #GoodList: an error row is keyed by good code and RDDate, and also
        ' stores the pricing type and its text.
        ErrTbl = New DataTable
        ErrTbl.Columns.Add("GoodCode")
        ErrTbl.Columns.Add("RDDate")
        ErrTbl.Columns.Add("ErrDesc")
        ErrTbl.Columns.Add("PricingType")
        ErrTbl.Columns.Add("strPricingType")
        CreateTempTable()
    End Sub

    ''' <summary>
    ''' CallType must be set before ShowDialog, because Load reads it while the dialog opens.
    ''' </summary>
    Public Sub outcall(ByRef pCallType As Short)
        CallType = pCallType
        If CallType = 1 Then Me.Text = "برگشت عمليات پايان دوره"
        Me.ShowDialog()

    End Sub
    Private Sub frmCalculatePricing_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
    End Sub
    Private Sub mseToDate_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles mseToDate.KeyPress
        ' PrgKeyPress gets the key by reference and sets it to 0 to reject it. A rejected key is
        ' then marked handled, so only date input reaches the box.
        Dim KeyAscii As Short = AscW(eventArgs.KeyChar)
        JMPUB.Tools.PrgKeyPress(KeyAscii, JMPUB.mduRS.KeyMode.Date_Anl)
        eventArgs.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    Private Sub txtCatCode_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtCatCode.TextChanged
        ' Val reads the leading number of the text, for example "12x" gives 12 and "" gives 0. The
        ' combo then selects that category, and its change handler writes the code back into this
        ' box.
        cmbCatCode.SelectedValue = CInt(Val(txtCatCode.Text))
    End Sub

    ''' <summary>
    ''' Doubles each single quote so the value can sit inside a quoted SQL literal, for example ab'c
    ''' becomes ab''c. Non-string values are first converted with CStr.
    ''' </summary>
    Private Function SqlLiteralText(ByVal Value As Object) As String
        Return Replace(CStr(Value), "'", "''")
    End Function


    ''' <summary>
    ''' Fills flxGoodDays with one row per movement date of the good at Row_ and marks any recorded
    ''' errors for it. It returns False with ErrStr set when the query or the code fails. An empty
    ''' day list still returns True.
    ''' </summary>
    Public Function FillGoodDays(ByVal Row_ As Int32, ByRef ErrStr As String) As Boolean
        Dim MyCommand As String
        Dim StartDate As String
        On Error GoTo L0
        Dim ErrLevel As Short = 1
        FillGoodDays = True

        With flxGoods
            ' A MinActDate of "0" means the start is the beginning of the year. Otherwise, a
            ' nonzero AdjustmentDate that is not after a nonzero MaxActDate becomes the start, and
            ' every other case starts at MinActDate. Example: Min 100, Adj 150, Max 200 gives 150;
            ' with Adj 250 the start is 100; with Max 0 the start is also 100.
            If Trim(.get_TextMatrix(Row_, clMinActDate)) <> "0" Then
                If .get_ValueMatrix(Row_, clAdjustmentDate) = 0 Then
                    If .get_ValueMatrix(Row_, clMaxActDate) <> 0 Then
                        StartDate = .get_ValueMatrix(Row_, clMinActDate)
                    Else
                        StartDate = .get_ValueMatrix(Row_, clMinActDate)
                    End If
                Else
                    If .get_ValueMatrix(Row_, clMaxActDate) <> 0 Then

                        If .get_ValueMatrix(Row_, clAdjustmentDate) <= .get_ValueMatrix(Row_, clMaxActDate) Then
                            StartDate = Trim(.get_TextMatrix(Row_, clAdjustmentDate))

                        Else
                            StartDate = CDbl(.get_TextMatrix(Row_, clMinActDate))

                        End If
                    Else
                        StartDate = Trim(.get_TextMatrix(Row_, clMinActDate))

                    End If
                End If
            Else
                StartDate = JMPUB.Pub1.objYear.StartDate
            End If
        End With


        flxGoodDays.Rows = 1
        ' The inner query sums movements per date. The outer query turns each sum and count into
        ' display text. The leading parenthesis and the alias closed below form a derived table,
        ' because ReportFGOLE prefixes "Select * From".
        MyCommand = "( Select FinancYear , GoodCode , RDDate , strDate , ErrDesc "
        ' Each cell reads as sum(count). For example, receipts of 5 and 3 on one date show as
        ' 8(2). STR uses no decimal places by default, so any fraction is rounded away.
        MyCommand = MyCommand & ",   rtrim(ltrim(str( RecieptSum )))+'('+rtrim(ltrim(str(RecieptCount)))+')' as RecieptCount "
        MyCommand = MyCommand & ",   rtrim(ltrim(str( DeliverSum )))+'('+rtrim(ltrim(str(DeliverCount)))+')' as DeliverCount  From    ("
        MyCommand = MyCommand & "    Select  GV.FinancYear , GV.GoodCode , GV.RDDate , GV.strDate , '' as ErrDesc "
        ' RDType 1 is counted and summed as a receipt and RDType 2 as a delivery. Other types add
        ' 0 to all four columns but still create a row for their date.
        MyCommand = MyCommand & ",   Sum(Case  GV.RDType   When    1   Then    1   Else    0   End ) as RecieptCount "
        MyCommand = MyCommand & ",   Sum(Case  GV.RDType   When    2   Then    1   Else    0   End ) as DeliverCount "
        MyCommand = MyCommand & ",   Sum(Case  GV.RDType   When    1   Then    Amount   Else    0   End ) as RecieptSum "
        MyCommand = MyCommand & ",   Sum(Case  GV.RDType   When    2   Then    Amount   Else    0   End ) as DeliverSum "
        MyCommand = MyCommand & " From    GoodRecDlvV GV   "
        ' Only priced movements (PricingType not 0) between the start date and the chosen date,
        ' inclusive, in the selected year are included.
        MyCommand = MyCommand & "   Where GV.PricingType  <>  0   And   GV.RDDate   Between " & StartDate & "  And " & JMPUB.DateConvert.DtoN(mseToDate.Text) & " And GV.FinancYear   = '" & SqlLiteralText(Trim(txtFinancYear.Text)) & "'"
        ' The good code from column 1 is compared with LIKE, so a % or _ inside a code acts as a
        ' wildcard.
        MyCommand = MyCommand & " And GV.GoodCode like  '" & SqlLiteralText(Trim(flxGoods.get_TextMatrix(Row_, 1))) & "'"

        MyCommand = MyCommand & "  Group   By  GV.FinancYear , GV.GoodCode , GV.RDDate , GV.strDate   ) T"
        MyCommand = MyCommand & ") T Order By RDDate"


        If Not ReportFGOLE(MyCommand, flxGoodDays, "", False, True, False, 0, ErrLevel + 1) Then GoTo EndofSub


        ' Without days there is nothing to mark, so the function returns True early.
        If flxGoodDays.Rows = 1 Then Exit Function
        Dim DR As DataRow
        ' Each recorded error for this good paints the good cell pink, finds its day by RDDate in
        ' column 5 and writes the error text into column 4. A missing day triggers a message box
        ' instead.
        For Each DR In ErrTbl.Rows
            If Trim(DR.Item("GoodCode")) = Trim(flxGoods(Row_, 1)) Then
                flxGoods.set_Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpBackColor, Row_, 1, clrHalfOK)
                Dim DayRow As Integer = flxGoodDays.FindRow(DR.Item("RDDate"), 1, 5)
                If DayRow > 0 Then
                    flxGoodDays.set_Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpBackColor, DayRow, 1, DayRow, flxGoodDays.Cols - 1, Color.Pink)
                    flxGoodDays.set_TextMatrix(DayRow, 4, Trim(DR.Item("ErrDesc")))
                Else
                    MsgBox("err not found in detail")
                End If
            End If
        Next

        Exit Function
' Any runtime error in this function lands here and returns its description.
L0:
        ErrStr = Err.Description
        FillGoodDays = False
        Exit Function
' Reached when ReportFGOLE fails, and returns the accumulated error list as text.
EndofSub:
        ErrStr = JMPUB.Pub1.ErrorList.ToString
        FillGoodDays = False
    End Function
    Private Sub txtCatCode_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtCatCode.KeyPress
        Dim KeyAscii As Short = AscW(eventArgs.KeyChar)
        JMPUB.Tools.PrgKeyPress(KeyAscii, JMPUB.mduRS.KeyMode.Number)
        eventArgs.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Runs a query and copies the result into VSList by matching each grid column's Name to a
    ''' result column of the same name. It returns True on success. Errors go to the error stack
    ''' when ErrLevel is above 0, otherwise to a message box.
    ''' </summary>
    Public Function ReportFGOLE(ByRef viewName As String, ByRef VSList As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic, Optional ByRef Cluase As String = "", Optional ByRef Append As Boolean = False, Optional ByRef TableNameFlag As Boolean = True, Optional ByRef UseSecondCnn As Boolean = False, Optional ByVal pTimeOut As Short = -1, Optional ByRef ErrLevel As Short = 1, Optional ByRef Owntrans As IDbTransaction = Nothing, Optional ByRef OrderClause As String = "") As Boolean

        Dim MyCommand As String
        Dim GoodList As String
        On Error GoTo L0
        ReportFGOLE = False
        Dim dt As DataTable

        Dim SI As Short, SV As Integer
        Dim if1 As Integer
        ' In append mode, the new rows go after the existing data rows. Otherwise, filling starts
        ' again at row 1, just below the header.
        If Not Append Then
            SI = 0
        Else
            SI = VSList.Rows - 1
        End If

        ' With TableNameFlag, viewName is a table, view or derived table that gets "Select * From"
        ' and an optional Where clause. Without it, viewName is run as a complete command.
        If TableNameFlag Then
            MyCommand = " Select * From " & viewName + IIf(Cluase = "", "", " Where " & Cluase)
        Else
            MyCommand = viewName
        End If
        If OrderClause <> "" Then
            MyCommand = MyCommand & " ORDER BY  " & OrderClause
        End If
        If pTimeOut >= 0 Then
        End If

        ' Both branches use JMPUB.SQLLib.SelectX with the optional transaction and differ only in
        ' the flags passed to it.
        If UseSecondCnn Then
            dt = JMPUB.SQLLib.SelectX(MyCommand, Owntrans, , , , 0, True)
        Else
            dt = JMPUB.SQLLib.SelectX(MyCommand, Owntrans, , True, , 0, False)
        End If

        ' The grid is sized for header, existing rows and all result rows before filling. SV is
        ' the first row to write.
        VSList.Rows = dt.Rows.Count + SI + 1
        SV = SI + 1
        Dim dr1 As DataRow

        For Each dr1 In dt.Rows
            For if1 = 0 To VSList.Cols - 1
                ' Columns with a blank Name are left untouched. A column named RowId gets the
                ' running row number. Any other Name must exist in the result, or the lookup fails
                ' and the error path runs.
                If Trim(VSList.ColumnCollection(if1).Name) = "" Then GoTo EndS
                If Trim(VSList.ColumnCollection(if1).Name) = "RowId" Then
                    VSList(SV, if1) = SV
                    GoTo EndS
                End If
                ' Values are trimmed and written as text. A database NULL becomes an empty cell.
                If (Not IsDBNull(dr1.Item(Trim(VSList.ColumnCollection(if1).Name)))) Then
                    GoodList = Trim(dr1.Item(Trim(VSList.ColumnCollection(if1).Name)))
                    VSList.set_Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpText, SV, if1, SV, if1, GoodList)
                Else
                    VSList.set_Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpText, SV, if1, SV, if1, "")
                End If


EndS:
            Next
            SV = SV + 1
        Next
        dt.Dispose()
        ' The final row count matches the rows actually written.
        VSList.Rows = SV
        ReportFGOLE = True
        Exit Function
' When ErrLevel is above 0, the ADO, VB or unknown error is pushed, followed by a "field not
' found" entry naming the column index that was being read.
L0:
        If ErrLevel > 0 Then
            ' Has GoTo error handler
            If Not JMPUB.SQLLib.CheckAdoErr(Err(), ErrLevel, False) Then
                If Not JMPUB.SQLLib.CheckVBErr(ErrLevel) Then
                    JMPUB.SQLLib.PushErr("CmdSave: Unknown Error! ", ErrLevel)
                End If
            End If
            JMPUB.SQLLib.PushErr("Field ( " & Trim(VSList.get_ColKey(if1)) & " ) not Found ", ErrLevel)
        Else

            ' No GoTo error handler
            MsgBox(Err.Description)
        End If

    End Function
    ''' <summary>
    ''' Replaces the session temporary table #GoodList, which uses the same layout as ErrTbl. Errors
    ''' are ignored through Resume Next.
    ''' </summary>
    Public Sub CreateTempTable()
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor

        Dim ErrLevel As Short = 1
        Dim SqlCommand As String
        ' A # table exists only for its connection session. Dropping it first lets the form be
        ' opened again on the same connection without a "table already exists" error.
        SqlCommand = "  IF OBJECT_ID('tempdb..#GoodList') IS NOT NULL  Drop Table [#GoodList] "
        SqlCommand = SqlCommand & " CREATE TABLE #GoodList ( [GoodCode] [varchar] (20) NOT NULL ,[RDDate] [int] NOT NULL ,[ErrDesc] [char] (250) NULL , [PricingType] [Int] Null, [strPricingType] [char] (100) Null  )  "
        ' The primary key allows one row per good per date.
        SqlCommand = SqlCommand & " ALTER TABLE #GoodList ADD CONSTRAINT   PK_#GoodList PRIMARY KEY CLUSTERED ( GoodCode, RDDate ) ON [PRIMARY]"
        If ExecuteX(SqlCommand, , , , , ErrLevel + 1) < 0 Then
            Resume Next
        End If
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Drops #GoodList from the connection session. Errors such as a missing table are ignored.
    ''' </summary>
    Public Sub DropTempTable()

        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor
        Const ErrLevel As Short = 1
        Dim SqlCommand As String

        SqlCommand = "Drop TABLE #GoodList "

        If ExecuteX(SqlCommand, , , , , ErrLevel + 1) < 0 Then
            Resume Next
        End If
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Records a failed calculation day in ErrTbl and shows the message in the grids. An empty or
    ''' blank message records nothing.
    ''' </summary>
    Public Sub FillErrDesc(ByVal GoodRow_ As Int32, ByVal RDDateRow_ As Int32, ByVal ErrMsg As String)
        With flxGoodDays
            If Trim(ErrMsg) <> "" Then
                ' The pricing type and its text are copied from columns 11 and 6 before the lines
                ' below overwrite those columns with the message.
                Dim DR As DataRow = ErrTbl.NewRow
                DR.Item("GoodCode") = flxGoods.get_TextMatrix(GoodRow_, 1)
                DR.Item("RDDate") = flxGoodDays.get_TextMatrix(RDDateRow_, 5)
                DR.Item("ErrDesc") = ErrMsg
                DR.Item("PricingType") = flxGoods.get_TextMatrix(GoodRow_, 11)
                DR.Item("strPricingType") = flxGoods.get_TextMatrix(GoodRow_, 6)
                ErrTbl.Rows.Add(DR)
                ErrTbl.AcceptChanges()
                .set_TextMatrix(RDDateRow_, 4, Trim(ErrMsg))
                ' The error text replaces the good's pricing type text and pricing type code in
                ' the grid. The original values remain only in the ErrTbl row.
                flxGoods.set_TextMatrix(GoodRow_, 6, ErrMsg)
                flxGoods.set_TextMatrix(GoodRow_, 11, ErrMsg)

            End If
        End With
    End Sub
    ''' <summary>
    ''' Checks each good from StandardI onward against Ina_fnNegCardexList and marks goods that
    ''' return rows as warnings. It returns True if any good in this pass was marked. A pause saves
    ''' the row reached and leaves OkStandardCheck False.
    ''' </summary>
    Public Function IsStandardPricing() As Boolean
        Dim MyCommand As String
        Dim i As Integer

        Dim Pattern As C1.Win.C1FlexGrid.CellStyle

        IsStandardPricing = False
        OkStandardCheck = False
        Me.Cursor = Cursors.WaitCursor
        prgCalculate.Visible = True
        With flxGoods
            prgCalculate.Minimum = 0
            prgCalculate.Maximum = .Rows - 1
            For i = StandardI To .Rows - 1
                ' DoEvents lets the Pause click run during this UI-thread loop, so PauseCalculate
                ' can change between goods.
                System.Windows.Forms.Application.DoEvents()
                If PauseCalculate Then
                    StandardI = i
                    Me.Cursor = Cursors.Default
                    GoTo ends
                End If
                prgCalculate.Value = i
                If Trim(txtCatCode.Text) = 11 Or Trim(txtCatCode.Text) = 21 Then

                    ' Calls the table function with the year, the date as a number, the category
                    ' (parsed so only a number is inserted) and the good code, then filters the
                    ' result again by that good code.
                    MyCommand = "( Select * from Ina_fnNegCardexList('" & SqlLiteralText(Trim(txtFinancYear.Text)) & "'," & JMPUB.DateConvert.DtoN(mseToDate.Text) & "," & CLng(Trim(txtCatCode.Text)).ToString(System.Globalization.CultureInfo.InvariantCulture) & ",'" & SqlLiteralText(Trim(.get_TextMatrix(i, 1))) & "' ) ) T "

                Else

                    MyCommand = "( Select * from Ina_fnNegCardexList('" & SqlLiteralText(Trim(txtFinancYear.Text)) & "'," & JMPUB.DateConvert.DtoN(mseToDate.Text) & "," & CLng(Trim(txtCatCode.Text)).ToString(System.Globalization.CultureInfo.InvariantCulture) & ",'" & SqlLiteralText(Trim(.get_TextMatrix(i, 1))) & "' ) ) T "

                End If

                If JMPUB.SQLLib.UseX(MyCommand, " GoodCode='" & SqlLiteralText(Trim(.get_TextMatrix(i, 1))) & "'").Rows.Count > 0 Then
                    Pattern = .Styles.Add("WarningStyle")
                    Pattern.BackColor = clrWarning
                    Pattern.Font = New Font("Tahoma", 8.25!, FontStyle.Bold, GraphicsUnit.Point, CType(178, Byte))
                    .SetCellStyle(i, 1, Pattern)
                    ' RowData set to warning makes the calculation loop skip this good, because it
                    ' only processes rows whose RowData is empty or LimeGreen.
                    .RowData(i) = clrWarning
                    IsStandardPricing = True
                End If
                .Row = i
            Next
        End With
        Me.Cursor = Cursors.Default
        prgCalculate.Visible = False
        OkStandardCheck = True

ends:
    End Function
    ''' <summary>
    ''' Runs a non-query command and returns ExecuteNonQuery's row count. On error it returns a
    ''' negative code, sets SqlError and ErrMsg, and pushes the error to the error stack. Callers
    ''' treat a result below 0 as failure.
    ''' </summary>
    Public Function ExecuteX(ByRef cmd As String, Optional ByRef MsgFlag As Boolean = False, Optional ByRef pTimeOut As Integer = 200, Optional ByRef UseSecondCnn As Boolean = False, Optional ByRef cmdMsgFlag As Boolean = True, Optional ByRef ErrLevel As Short = 0, Optional ByRef OwnTrans As IDbTransaction = Nothing, Optional ByRef ErrMsg As String = "") As Integer
        ' * sql execution
        ' ******************************************************************************
        JMPUB.SQLLib.SqlError = 0
        JMPUB.SQLLib.SqlErrorDesc = ""
        Err.Clear()
        On Error GoTo L0
        Dim da As Odbc.OdbcDataAdapter
        Dim Cm As Odbc.OdbcCommand
        Dim MyCN As Odbc.OdbcConnection
        Dim da1 As SqlClient.SqlDataAdapter
        Dim Cm1 As SqlClient.SqlCommand
        Dim MyCN1 As SqlClient.SqlConnection
        ' UseSecondCnn runs through the ODBC connection MyCn2. Otherwise the SqlClient connection
        ' MyCn is used. Either connection is opened on demand, and CreateTemporaries is called
        ' only when it had to be opened.
        If UseSecondCnn Then
            If JMPUB.Pub1.MyCn2.State <> ConnectionState.Open Then
                JMPUB.Pub1.MyCn2.Open()
                JMPUB.CreateDoc.CreateTemporaries()
            End If
            MyCN = JMPUB.Pub1.MyCn2
            da = New Odbc.OdbcDataAdapter
            If OwnTrans Is Nothing Then
                Cm = New Odbc.OdbcCommand(cmd, MyCN)
            Else
                Cm = New Odbc.OdbcCommand(cmd, MyCN, OwnTrans)
            End If
            ' A CommandTimeout of 0 means no time limit. The ODBC path always uses 0, and the
            ' SqlClient path uses pTimeOut only when it is positive.
            Cm.CommandTimeout = 0
            ExecuteX = Cm.ExecuteNonQuery
            da.Dispose()
            Cm.Dispose()
        Else
            If JMPUB.Pub1.MyCn.State <> ConnectionState.Open Then
                JMPUB.Pub1.MyCn.Open()
                JMPUB.CreateDoc.CreateTemporaries()
            End If
            MyCN1 = JMPUB.Pub1.MyCn
            da1 = New SqlClient.SqlDataAdapter
            If OwnTrans Is Nothing Then
                Cm1 = New SqlClient.SqlCommand(cmd, MyCN1)
            Else
                Cm1 = New SqlClient.SqlCommand(cmd, MyCN1, OwnTrans)
            End If
            Cm1.CommandTimeout = IIf((pTimeOut > 0), pTimeOut, 0)
            ExecuteX = Cm1.ExecuteNonQuery
            Cm1.Dispose()
            da1.Dispose()
        End If

        JMPUB.SQLLib.SqlError = JMPUB.mduRS.SQLErrType.No_Error
        Exit Function
' Disposal is skipped when the error happened before the adapter or command was created.
L0:
        JMPUB.SQLLib.SqlError = JMPUB.mduRS.SQLErrType.Invalid
        ErrMsg = Err.Description
        ExecuteX = JMPUB.mduRS.DAO_Error.Unspecified_Error

        If UseSecondCnn Then
            If da Is Nothing Or Cm Is Nothing Then
            Else
                da.Dispose()
                Cm.Dispose()
            End If

            If TypeOf Err.GetException Is Odbc.OdbcException Then
                ' The ODBC error code is returned as it is.
                ExecuteX = CType(Err.GetException, Odbc.OdbcException).ErrorCode
            End If
        Else
            If da1 Is Nothing Or Cm1 Is Nothing Then
            Else
                da1.Dispose()
                Cm1.Dispose()
            End If
            ' SqlException numbers are positive, so they are negated to keep the result below 0.
            ' For example, Number 2627 returns -2627.
            If TypeOf Err.GetException Is SqlClient.SqlException Then
                ExecuteX = (-1) * CType(Err.GetException, SqlClient.SqlException).Number
            End If
        End If
        Dim ErrShowAscii As String
        ' MsgFlag shows the error at once. cmdMsgFlag also adds the command text and error number
        ' to the message.
        If MsgFlag Then
            ErrShowAscii = Err.Description & IIf(Not cmdMsgFlag, "", vbCr & vbCr & " Command : " & cmd & vbCr & " Errore Code : " & Err.Number)
            MsgBox(ErrShowAscii, , "Errore in ExecuteX ")
        End If

        ' The error is queued one level deeper than ErrLevel. Unrecognised errors push an "Unknown
        ' Error" entry and then an empty entry.
        If Not JMPUB.SQLLib.CheckAdoErr(Err(), ErrLevel + 1, False) Then
            If Not JMPUB.SQLLib.CheckVBErr(ErrLevel + 1) Then
                JMPUB.SQLLib.PushErr("Unknown Error! ", ErrLevel + 1)
                JMPUB.SQLLib.PushErr("", ErrLevel + 1)
            End If
        End If

    End Function

    ''' <summary>
    ''' Locks the form for a run: Calculate becomes Pause, Load and Exit are disabled, and both
    ''' grids become read-only. The worker then starts from CalculateI, which is 1 after a load or
    ''' the row where the last pause stopped.
    ''' </summary>
    Private Sub cmdCalculate_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCalculate.Click
        PauseCalculate = False
        cmdCalculate.Visible = False
        cmdPause.Visible = True
        cmdLoadData.Enabled = False
        prgCalculate.Minimum = 0
        prgCalculate.Maximum = flxGoods.Rows - 1
        prgCalculate.Visible = True
        cmdExit.Enabled = False
        flxGoods.Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDNone
        flxGoodDays.Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDNone
        Me.Cursor = Cursors.WaitCursor


        If Not OkStandardCheck Then

        End If
        prgCalculate.Visible = True
        cmdExit.Enabled = False
        ' The progress range starts at the resume row, so a resumed run shows only the remaining
        ' goods.
        prgCalculate.Minimum = CalculateI
        prgCalculate.Maximum = flxGoods.Rows - 1
        flxGoods.Row = CalculateI
        BackgroundWorker1.RunWorkerAsync()
        Me.Cursor = Cursors.Default
        Exit Sub
    End Sub
    ''' <summary>
    ''' Runs the calculation off the UI thread. It records one INA_CalculateHistory row per run, so
    ''' a resume after a pause adds another. It then calculates every day of each pending good and
    ''' colors the result. Setting e.Cancel makes RunWorkerCompleted report a pause or an error
    ''' instead of success.
    ''' </summary>
    Private Sub BackgroundWorker1_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        Dim MyCommand As String
        Dim dtId As DataTable
        Dim ErrLevel As Short = 1

        RunCalculate = True
        Dim ExecErrMsg As String

        With flxGoods
            Dim CatCodeValue As Long
            ' The category must parse as a whole number before it is inserted into the SQL.
            ' Otherwise the run is cancelled with an error.
            If Not Long.TryParse(Trim(txtCatCode.Text), CatCodeValue) Then
                ErrMsg = "اشكال در ايجادشاخص"
                e.Cancel = True
                GoTo ends
            End If
            Dim CatCodeText As String = CatCodeValue.ToString(System.Globalization.CultureInfo.InvariantCulture)

            MyCommand = ""
            MyCommand = "Declare @MaxNo BigInt "
            ' The next calculation number is per category. For example, an existing maximum of 4
            ' gives 5, and no rows give Isnull(...,0)+1 = 1.
            MyCommand = MyCommand & "Select @MaxNo=Isnull(Max(CalculateNumber),0)+1 From INA_CalculateHistory Where CatCode= " & CatCodeText & " If @MaxNo Is Null Set @MaxNo = 1   "

            MyCommand = MyCommand & "Insert Into INA_CalculateHistory( CalculateDate , CalculateNumber, strCalculateDate , UserCode , SysCode, CatCode, FinancYear ) "

            MyCommand = MyCommand & "Select " & JMPUB.DateConvert.DtoN(Trim(mseToDate.Text)) & ", @MaxNo ,'" & SqlLiteralText(Trim(mseToDate.Text)) & "'," & JMPUB.Pub1.MyUserCode & "," & JMPUB.Pub1.objConnect.SystemCode & "," & CatCodeText & ",'" & SqlLiteralText(Trim(txtFinancYear.Text)) & "'"

            If ExecuteX(MyCommand, , , , , 16) < 0 Then
                ErrMsg = "اشكال در ايجادشاخص"
                e.Cancel = True
                GoTo ends
            End If

            MyCommand = ""
            ' The highest IdCalculate for this category, user and system code is taken as the id
            ' of the history row just inserted. It is passed to every day's calculation.
            MyCommand = "Select max(IdCalculate) as IdCalculate From Ina_CalculateHistory Where CatCode = " & CatCodeText & " And UserCode = " & JMPUB.Pub1.MyUserCode & " And SysCode = " & JMPUB.Pub1.objConnect.SystemCode

            dtId = JMPUB.SQLLib.SelectX(MyCommand)
            If dtId.Rows.Count = 0 Then

                ErrMsg = "اشكال در بازخواني شاخص"
                dtId.Dispose()
                e.Cancel = True

                GoTo ends
            End If

            Dim RowPR As Integer
            Dim RowDayXP As Integer
            MyCommand = ""
            For RowPR = CalculateI To .Rows - 1
                If PauseCalculate Then
                    CalculateI = RowPR
                    e.Cancel = True
                    GoTo ends
                End If
                ' ReportProgress carries the row index. The worker then waits until
                ' ProgressChanged has loaded that good's days or a pause arrives.
                IsDataLoaded = False
                BackgroundWorker1.ReportProgress(RowPR)
                Do Until IsDataLoaded Or PauseCalculate
                    System.Threading.Thread.Sleep(1)
                Loop
                ' A cancellation requested by a failed FillGoodDays is also treated as a stop, and
                ' the current row is saved as the resume point.
                If PauseCalculate Or BackgroundWorker1.CancellationPending Then
                    CalculateI = RowPR
                    e.Cancel = True
                    GoTo ends
                End If
                ' Only goods not yet processed are calculated: RowData empty, or LimeGreen as set
                ' by ProgressChanged. Green, pink and yellow goods are skipped.
                If .RowData(RowPR) Is Nothing Or CType(.RowData(RowPR), Color) = clrRunTime Then
                    For RowDayXP = 1 To flxGoodDays.Rows - 1
                        ' A VB For loop evaluates its upper bound only once, so this check stops
                        ' the loop if the day grid has shrunk since the loop started.
                        If RowDayXP > flxGoodDays.Rows - 1 Then Exit For
                        If PauseCalculate Then Exit For

                        flxGoodDays.set_Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpBackColor, RowDayXP, 1, RowDayXP, flxGoodDays.Cols - 1, clrRunTime)

                        If Trim(txtCatCode.Text) = 11 Or Trim(txtCatCode.Text) = 21 Then

                            ' Arguments are the year, the good code, that day's RDDate from column
                            ' 5, the system code, the user code and the history id.
                            MyCommand = " dbo.Ina_spAVGCalculatePrice '" & SqlLiteralText(Trim(txtFinancYear.Text)) & "','" & SqlLiteralText(Trim(.get_TextMatrix(RowPR, 1))) & "'," & Trim(flxGoodDays.get_TextMatrix(RowDayXP, 5)) & "," & JMPUB.Pub1.objConnect.SystemCode & "," & JMPUB.Pub1.MyUserCode & "," & dtId.Rows(0).Item("IdCalculate")

                        Else

                            MyCommand = " dbo.Ina_spAVGCalculatePrice '" & SqlLiteralText(Trim(txtFinancYear.Text)) & "','" & SqlLiteralText(Trim(.get_TextMatrix(RowPR, 1))) & "'," & Trim(flxGoodDays.get_TextMatrix(RowDayXP, 5)) & "," & JMPUB.Pub1.objConnect.SystemCode & "," & JMPUB.Pub1.MyUserCode & "," & dtId.Rows(0).Item("IdCalculate")

                        End If

                        ExecErrMsg = ""
                        ' On the first failing day, the good and that day turn pink and the error
                        ' is recorded. The good's remaining days are not calculated.
                        If ExecuteX(MyCommand, False, 0, False, True, ErrLevel + 1, Nothing, ExecErrMsg) < 0 Then
                            .RowData(RowPR) = clrHalfOK

                            flxGoods.set_Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpBackColor, RowPR, 0, RowPR, .Cols - 1, clrHalfOK)
                            flxGoodDays.RowData(RowDayXP) = clrHalfOK
                            flxGoodDays.set_Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpBackColor, RowDayXP, 1, RowDayXP, flxGoodDays.Cols - 1, clrHalfOK)
                            FillErrDesc(RowPR, RowDayXP, ExecErrMsg)
                            Exit For

                        End If


                        ' Each successful day turns the day and the good green. A later failure on
                        ' the same good turns it pink again.
                        flxGoodDays.set_Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpBackColor, RowDayXP, 1, RowDayXP, flxGoodDays.Cols - 1, clrFullOK)
                        flxGoods.set_Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpBackColor, RowPR, 0, RowPR, .Cols - 1, clrFullOK)
                        .RowData(RowPR) = clrFullOK
                    Next
                End If

            Next
        End With
        dtId.Dispose()


ends:

    End Sub

    ''' <summary>
    ''' Runs on the UI thread for each good the worker reaches; ProgressPercentage holds the row
    ''' index, not a percentage. A good still in the reset color is marked LimeGreen, scrolled into
    ''' view and has its days loaded. IsDataLoaded is then set so the worker can continue.
    ''' </summary>
    Private Sub BackgroundWorker1_ProgressChanged(ByVal sender As System.Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles BackgroundWorker1.ProgressChanged
        With flxGoods
            .Row = e.ProgressPercentage
            If CType(.get_Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpBackColor, e.ProgressPercentage, 1, e.ProgressPercentage, .Cols - 1), Color) = clrReset Then


                flxGoods.set_Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpBackColor, e.ProgressPercentage, 0, e.ProgressPercentage, flxGoods.Cols - 1, clrRunTime)
                flxGoods.RowData(e.ProgressPercentage) = clrRunTime

                flxGoods.Row = e.ProgressPercentage
                If Not .get_RowIsVisible(e.ProgressPercentage) Then .TopRow = e.ProgressPercentage
                ' If loading fails, the worker is asked to cancel and released at once, so it
                ' stops instead of waiting.
                If Not FillGoodDays(e.ProgressPercentage, ErrMsg) Then
                    BackgroundWorker1.CancelAsync()
                    IsDataLoaded = True
                    Exit Sub
                End If
                If Not flxGoodDays.get_RowIsVisible(1) Then flxGoodDays.TopRow = 1
            End If
        End With
        prgCalculate.Value = e.ProgressPercentage
        IsDataLoaded = True
    End Sub

    ''' <summary>
    ''' Restores the controls and clears both run flags. A pause shows a stop message, any other
    ''' cancellation shows an error message with ErrMsg appended, and a normal finish shows a
    ''' completion message.
    ''' </summary>
    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        prgCalculate.Visible = False
        cmdExit.Enabled = True
        cmdLoadData.Enabled = True
        cmdPause.Visible = False
        cmdCalculate.Visible = True
        flxGoods.Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDKbdMouse
        flxGoodDays.Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDKbdMouse

        Me.Cursor = Cursors.Default
        If e.Cancelled Then
            If PauseCalculate Then
                RunCalculate = False
                PauseCalculate = False
                MsgBox("محاسبه قطع شد")

            Else
                RunCalculate = False
                PauseCalculate = False
                MsgBox("خطا در محاسبات :" & ErrMsg)

            End If
        Else

            RunCalculate = False
            PauseCalculate = False
            MsgBox("محاسبه انجام شد")

        End If


    End Sub

    ''' <summary>
    ''' Reloads the checkable goods list for the selected category and copies its code into
    ''' txtCatCode. Nothing happens while no category is selected.
    ''' </summary>
    Private Sub cmbCatCode_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCatCode.SelectedIndexChanged
        Dim dt As DataTable
        If CStr(cmbCatCode.SelectedValue) = "" Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()
        ChkComboGood.Properties.Items.Clear()
        ' Each item shows "code - name" and carries GoodCode as its value, which is what
        ' cmdLoadData sends to the stored procedure.
        dt = JMPUB.SQLLib.SelectX("Select (GoodCode + ' - ' + GoodName) As GoodName,GoodCode,CatCode  From Good Where CatCode = " & cmbCatCode.SelectedValue)
        If dt.Rows.Count > 0 Then
            ChkComboGood.Properties.DataSource = dt
            ChkComboGood.Properties.ValueMember = "GoodCode"
            ChkComboGood.Properties.DisplayMember = "GoodName"
        Else
            ChkComboGood.Properties.DataSource = Nothing
            ChkComboGood.EditValue = Nothing
        End If
        txtCatCode.Text = cmbCatCode.SelectedValue
        dt.Dispose()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Opens frmCalcRemErrs with the current year, date and category, but only if the menu access
    ''' check passes.
    ''' </summary>
    Private Sub cmdRemErr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRemErr.Click
        Dim frmChild As frmCalcRemErrs
        If JMPUB.Tools.MenuAccess(0, 0, 2) = False Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        frmChild = New frmCalcRemErrs
        frmChild.outcall(txtFinancYear.Text, mseToDate.Text, txtCatCode.Text, Me)
        Me.Cursor = Cursors.Default
    End Sub

End Class
