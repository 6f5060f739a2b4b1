' A search dialog that finds documents or their item rows by date range, serial number,
' description, detail codes, good, batch and inventory, and lists the matches in fgList with a
' check flag in column 1. Before showing it, the caller sets Srch_Type, BaseType,
' ParentForm_Renamed and OutList, and optionally InvCode and allowDifferentDet1/2. Load reads the
' configuration row for BaseType to set captions, hide or show filter frames and grid columns, and
' lay out the form. The two filter buttons build strFilter and a full SELECT in TableName, refill
' the grid through GetData, and clear flags on rows whose detail codes do not fit. OK either
' returns the current row's base number through fvp* values, or appends the flagged rows to a grid
' OutList, copied directly or expanded per batch by a stored procedure.
Option Strict Off
Option Explicit On
Imports C1.Win.C1FlexGrid.Classic
Imports JMPUB
Imports JMPUB.DateConvert
Imports JMPUB.Message
Imports JMPUB.Pub1
Imports JMPUB.Tools
Partial Friend Class frmBaseSearchNested
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Selects which query, configuration view and layout are used; Load closes the form for any
    ''' value other than the four handled cases.
    ''' </summary>
    Public Srch_Type As enuSRCH_Type
    ''' <summary>
    ''' Document type number. It goes into every search filter as BaseType, into the configuration
    ''' queries as TypeNo, and into the last argument of SRCH_GRDSearch_Nested.
    ''' </summary>
    Public BaseType As Short
    ''' <summary>
    ''' Caller code. In the good search modes, 5 loads FeeRetType and passes 1 as the first function
    ''' argument. In cmdOK_Click, 1 and 5 choose the column mapping into OutList, and only 1
    ''' receives the rows expanded by the stored procedure.
    ''' </summary>
    Public ParentForm_Renamed As Short
    ''' <summary>
    ''' Holds a complete SELECT statement, not a table name; GetData hands it to ReportFGOLE.
    ''' </summary>
    Dim TableName As String
    Dim FieldCode As String
    Dim FieldDesc As String
    Dim RecCount As Short
    ''' <summary>
    ''' WHERE-clause text built by CmdFilter_Click. In some modes it ends with an ORDER BY, so it
    ''' must stay the last part of the statement it is placed in.
    ''' </summary>
    Dim strFilter As String
    ''' <summary>
    ''' Receives the result. For a TextBox, only fvp* values are set. For a C1FlexGridClassic,
    ''' flagged rows are appended. Any other type gets nothing, but the form still closes.
    ''' </summary>
    Public OutList As Object ' fgList
    ''' <summary>
    ''' Zero unless a good search is opened with ParentForm_Renamed = 5, in which case it comes from
    ''' initFeeType; it becomes the second argument of SRCH_GRDSearch_Nested.
    ''' </summary>
    Dim FeeRetType As Short
    ''' <summary>
    ''' When False, a row whose DetailCode1 (or DetailCode2 for the next field) differs from the
    ''' reference row's cannot stay checked, both after a search and after the user ticks a row.
    ''' </summary>
    Public allowDifferentDet1 As Boolean
    Public allowDifferentDet2 As Boolean

    'Factor
    Const clFactInvCode As Short = 1
    Const clFactBaseYear As Short = 2
    Const clFactBaseNo As Short = 3
    Const clFactBaseItemRow As Short = 4
    Const clFactGoodCode As Short = 5
    Const clFactGoodName As Short = 6
    Const clFactSecondAmount As Short = 7
    Const clFactSecondUnit As Short = 8
    Const clFactUnitsRatio As Short = 9
    Const clFactAmount As Short = 10
    Const clFactCountUnit As Short = 11
    Const clFactFee As Short = 12
    Const clFactPrice As Short = 13
    Const clFactRedPercent As Short = 14
    Const clFacttotPrice As Short = 15
    Const clFactRowDesc As Short = 16
    Const clFactRD_UID As Short = 17
    Const clFactFactRowID As Short = 18

    ''' <summary>
    ''' Column numbers of fgList in the item-row layout, used by Load to hide columns. fgList has
    ''' one column set, so a constant here and one in the check list below with the same number
    ''' address the same column, as with clGRDSecondAmount and clAmount, which are both 11.
    ''' </summary>
    Const clGRDBaseTypeNo As Short = 1
    Const clGRDBaseYear As Short = 2
    Const clGRDRDBaseNo As Short = 3
    Const clGRDBaseItemRow As Short = 4
    Const clGRDGoodCode As Short = 5
    Const clGRDGoodName As Short = 6
    Const clGRDBatchNo As Short = 7
    Const clGRDBatchyear As Short = 8
    Const clGRDbatchDsc As Short = 9
    Const clGRDStock As Short = 10
    Const clGRDSecondAmount As Short = 11
    Const clGRDSecondUnitName As Short = 12
    Const clGRDAmount As Short = 13
    Const clGRDUnitName As Short = 14
    Const clGRDFee As Short = 15
    Const clGRDPrice As Short = 16
    Const clGRDUnitRatio As Short = 17
    Const clGRDProdGoodCode As Short = 18
    Const clGRDProdBatchNo As Short = 19
    Const clGRDProdBatchYear As Short = 20
    Const clGRDRowDesc As Short = 21
    Const colGRDLcnCode As Short = 22
    Const colGRDLcnCodeChap As Short = 23
    Const clGRDBaseItemID As Short = 24
    Const clGRDItemRow As Short = 25
    Const clGRDIDBaseRD As Short = 26
    Const clGRDGoodSubsString As Short = 27
    Const clGRDMainGoodCode As Short = 28
    Const clGRDLen As Short = 27


    'check
    Const clFlag As Short = 1
    Const clBaseYear As Short = 2
    Const clInvCode As Short = 3
    Const clBaseNo As Short = 4
    Const clSerialNo As Short = 5
    Const clstrBaseDate As Short = 6
    Const clDetailDesc1 As Short = 7
    Const clDetailDesc2 As Short = 8
    Const clGoodName As Short = 9
    Const clBatchNo As Short = 10
    Const clAmount As Short = 11
    Const clSecondAmount As Short = 12
    Const clBBaseNo As Short = 13
    Const clDescription As Short = 14
    Const clGoodCode As Short = 15
    Const clStock As Short = 16
    Const clCountUnit As Short = 17
    Const clSecondUnit As Short = 18
    Const clUnitsRatio As Short = 19
    Const clBaseType As Short = 20
    Const clBaseItemID As Short = 21
    Const clItemRow As Short = 22
    Const clFee As Short = 23
    Const clRowDesc As Short = 24
    Const clPrice As Short = 25
    Const clRemPrice As Short = 26
    Const clBatchYear As Short = 27

    ''' <summary>
    ''' Load always hides these two code columns, but the detail-consistency checks still read them,
    ''' so the query must return them.
    ''' </summary>
    Const clDetailCode1 As Short = 28
    Const clDetailCode2 As Short = 29
    Const clBatchDsc As Short = 30

    ''' <summary>
    ''' Copied into the InvCode column of every row sent to the stored procedure in cmdOK_Click.
    ''' </summary>
    Public InvCode As String
    ''' <summary>
    ''' Row buffer in the shape of the SQL table type dbo.RDTable. It is created once in Load, then
    ''' cleared and given one row per flagged item in cmdOK_Click.
    ''' </summary>
    Dim dt As System.Data.DataTable


    ''' <summary>
    ''' Runs the statement in TableName into fgList through ReportFGOLE, adding three False
    ''' arguments only for FactSearch. It then resets every data row's flag to the IsSelect check
    ''' box state, so all results start checked or all unchecked, and returns True once the fill has
    ''' finished.
    ''' </summary>
    Public Function GetData() As Boolean

        Dim rowNo As Integer
        GetData = False
        If Srch_Type = enuSRCH_Type.FactSearch Then
            ReportFGOLE(TableName, fgList, strFilter, False, False, False)
        Else
            ReportFGOLE(TableName, fgList, strFilter)
        End If

        ' Row 0 is the header, so filling starts at row 1; with an empty result the loop body
        ' never runs.
        For rowNo = 1 To fgList.Rows - 1
            fgList.set_TextMatrix(rowNo, clFlag, CType(IsSelect.CheckState, String))
        Next rowNo
        GetData = True
    End Function
    ''' <summary>
    ''' Uses the first result row as the reference: its two detail codes are trimmed and every row
    ''' is compared with them. For example, if row 1 has DetailCode1 "12", row 3 has "15" and
    ''' allowDifferentDet1 is False, row 3 is unchecked. The DetailCode2 test runs only when the
    ''' DetailCode1 test does not clear the row.
    ''' </summary>
    Public Sub unselectDifferentDets()
        Dim i As Integer
        Dim det1Code As String
        Dim det2Code As String
        ' With only the header row there is no reference row, so nothing is changed.
        If fgList.Rows < 2 Then
            Exit Sub
        End If
        det1Code = Trim(fgList.get_TextMatrix(1, clDetailCode1))
        det2Code = Trim(fgList.get_TextMatrix(1, clDetailCode2))
        For i = 1 To fgList.Rows - 1
            If (allowDifferentDet1 = False) And (fgList.get_TextMatrix(i, clDetailCode1) <> det1Code) Then
                fgList(i, clFlag) = False
            ElseIf (allowDifferentDet2 = False) And (fgList.get_TextMatrix(i, clDetailCode2) <> det2Code) Then
                fgList(i, clFlag) = False
            End If
        Next i
    End Sub

    ''' <summary>
    ''' Returns LoadFeeType from the first FactTYpe row whose TypeNo equals BaseType, or 0 when no
    ''' such row exists. Load calls it only for the good search modes with ParentForm_Renamed = 5.
    ''' </summary>
    Public Function initFeeType() As Short
        Dim viw As DataView
        Dim strTbl As String = "FactTYpe"
        ' This local strFilter hides the field of the same name, so building this lookup leaves
        ' the search filter unchanged.
        Dim strFilter As String = "TypeNo = " & BaseType
        viw = New DataView(SQLLib.UseX(strTbl, strFilter, Nothing, "", 0, 200))
        If viw.Count = 0 Then
            initFeeType = 0
        Else
            initFeeType = viw(0).Item("LoadFeeType")
        End If
        viw.Dispose()
    End Function

    ''' <summary>
    ''' Refills the grid, then enables the grid and the OK button; CmdFilter_Click later moves focus
    ''' to OK only when it is enabled.
    ''' </summary>
    Public Sub Description_Valid()
        If GetData() Then
            fgList.Enabled = True
            cmdOk.Enabled = True
        Else
            cmdCancel.Focus()
        End If
    End Sub

    Private Sub BaseDate1_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BaseDate1.Enter
        ' Selecting the whole text on entry lets a typed date replace the old one instead of being
        ' added to it.
        BaseDate1.SelectAll()
    End Sub

    Private Sub BaseDate1_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles BaseDate1.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' KeyData keeps Shift, Ctrl and Alt as bits from &H10000 upward, so integer division
        ' leaves only them, for example Ctrl+Shift gives 3.
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        ' Handing the key to MoveHandleKey gives the date box the same keyboard navigation as the
        ' other filter boxes.
        MoveHandleKey(KeyCode)
    End Sub

    ''' <summary>
    ''' Opens the detail-account lookup that fills DetailCode1 and DetailDesc1, but does nothing
    ''' while the code box is read-only.
    ''' </summary>
    Private Sub cmdHelp1_Click()
        If DetailCode1.ReadOnly Then Exit Sub
        DscSrch(enmSearchCode.enmSearchAccDetail_Arm, DetailCode1, DetailDesc1, CallTypeEnum.enmCallFrmForms)
        DetailCode1.Focus()
    End Sub

    ''' <summary>
    ''' Same lookup for the second detail pair; DetailCode2_KeyDown calls it on F2, and it leaves
    ''' focus where the lookup puts it.
    ''' </summary>
    Private Sub cmdHelp2_Click()
        If DetailCode2.ReadOnly Then Exit Sub
        DscSrch(enmSearchCode.enmSearchAccDetail_Arm, DetailCode2, DetailDesc2, CallTypeEnum.enmCallFrmForms)
    End Sub

    Private Sub BaseDate2_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BaseDate2.Enter
        BaseDate2.SelectAll()
    End Sub

    Private Sub BaseDate2_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles BaseDate2.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        MoveHandleKey(KeyCode)
    End Sub

    Private Sub cmdHelp3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdHelp3.Click
        ' Fills the good code and name from the good lookup, then returns focus to the code box so
        ' the user can carry on typing.
        DscSrch(enmSearchCode.enmSearchGood, txtGoodCode, txtGoodName, CallTypeEnum.enmCallFrmForms)
        txtGoodCode.Focus()
    End Sub

    ''' <summary>
    ''' Shared by both filter buttons: xx is 0 for CmdFilter and 1 for CmdOpen. Only BaseSearch
    ''' looks at xx, where 0 lists documents and 1 lists one summed row per good.
    ''' </summary>
    Private Sub CmdFilter_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdFilter.Click, CmdOpen.Click
        Dim xx As Short
        If CType(sender, System.Windows.Forms.Button).Name = "CmdFilter" Then
            xx = 0
        Else
            xx = 1
        End If


        ' An inventory is required only when the combo is visible and chkInvCode is checked; the
        ' same condition adds the invCode filter further down.
        If dcmInvCode.Visible = True And dcmInvCode.Text = "" And Me.chkInvCode.CheckState = System.Windows.Forms.CheckState.Checked Then
            Msg("انبار را انتخاب كنيد")
            dcmInvCode.Focus()
            Exit Sub
        End If

        ' The wait cursor stays on through the query and grid fill and is reset at the end of the
        ' handler.
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        ' Every filter starts with the type and the date range, so each later clause can simply
        ' begin with AND.
        strFilter = "BaseType = " & BaseType
        ' Both dates go through DtoN, so the range is compared numerically, and BETWEEN includes
        ' both end dates.
        strFilter = strFilter & "  AND BaseDate Between " & DtoN(BaseDate1.Text) & " AND " & DtoN(BaseDate2.Text)
        If serialNo.Text <> "" Then
            ' Doubling apostrophes keeps typed text inside its SQL literal, for example O'Neil
            ' becomes 'O''Neil'. The percent signs match the text anywhere in the serial number.
            strFilter = strFilter & " AND  SerialNo Like '%" & Replace(Trim(serialNo.Text), "'", "''") & "%'"
        End If
        If Me.Desc3.Visible And Trim(Desc3.Text) <> "" Then
            ' Exact match on Desc3. Load shows this box only in BaseSearch, and only when the
            ' configuration gives DescName3.
            strFilter = strFilter & " AND  Desc3 = '" & Replace(Trim(Desc3.Text), "'", "''") & "'"
        End If
        If Description.Text <> "" Then
            strFilter = strFilter & " AND  Description Like '%" & Replace(Trim(Description.Text), "'", "''") & "%'"
        End If
        If txtBaseNo.Visible = True And txtBaseNo.Text <> "" Then
            ' Filters on the year and number of the linked base document. Val turns leading digits
            ' into a number and anything else into 0, so "12a" gives 12.
            strFilter = strFilter & " AND BBaseYear = " & Val(txtBaseYear.Text) & " AND BBaseNo = " & Val(txtBaseNo.Text)
        End If
        If fraDetails.Visible = True Then
            ' Val of an empty box is 0, so a blank or zero code adds no condition; hidden boxes
            ' add none either.
            If Val(DetailCode1.Text) <> 0 And DetailCode1.Visible = True Then
                strFilter = strFilter & " AND DetailCode1 = " & Val(DetailCode1.Text)
            End If

            If Val(DetailCode2.Text) <> 0 And DetailCode2.Visible = True Then
                strFilter = strFilter & " AND DetailCode2 = " & Val(DetailCode2.Text)
            End If

        End If
        ' The first-base and second-base frames filter on the detail codes of the linked
        ' documents, under the same blank-means-no-filter rule.
        If fraFrstBase.Visible = True Then
            If Val(FBDetailCode1.Text) <> 0 Then
                strFilter = strFilter & " AND FBDetailCode1 = " & Val(FBDetailCode1.Text)
            End If

            If Val(FBDetailCode2.Text) <> 0 Then
                strFilter = strFilter & " AND FBDetailCode2 = " & Val(FBDetailCode2.Text)
            End If
        End If
        If fraScndBase.Visible = True Then
            If Val(SBDetailCode1.Text) <> 0 Then
                strFilter = strFilter & " AND SBDetailCode1 = " & Val(SBDetailCode1.Text)
            End If

            If Val(SBDetailCode2.Text) <> 0 Then
                strFilter = strFilter & " AND SBDetailCode2 = " & Val(SBDetailCode2.Text)
            End If
        End If

        If Me.txtGoodCode.Text <> "" Then
            ' No wildcards are added, so this matches the exact code unless the user types % or _
            ' themselves. The column is qualified with alias b, which the BaseSearch and
            ' good-search statements give their main source.
            strFilter = strFilter & " AND b.GoodCode like '" & Replace(Trim(Me.txtGoodCode.Text), "'", "''") & "' "
        End If

        If Me.txtBatchNo.Text <> "" Then
            ' The batch number is compared as a number, so leading digits count and other text
            ' gives 0.
            strFilter = strFilter & " AND BatchNo = " & Val(Trim(Me.txtBatchNo.Text))
        End If
        If chkFact.Visible = True And chkFact.CheckState = System.Windows.Forms.CheckState.Checked Then
            ' chkFact adds CompFlag = 0; Load sets its caption for each search type.
            strFilter = strFilter & " AND CompFlag = 0 "
        End If
        If dcmInvCode.Visible = True And dcmInvCode.Text <> "" And Me.chkInvCode.CheckState = System.Windows.Forms.CheckState.Checked Then
            ' The selected inventory value is placed into the SQL text as it is.
            strFilter = strFilter & " AND invCode = " & dcmInvCode.SelectedValue
        End If
        Select Case Srch_Type
            Case enuSRCH_Type.BaseSearch
                If xx = 0 Then
                    ' The sort order is added to strFilter itself, so it ends up as the last part
                    ' of the statement below.
                    strFilter = strFilter & " order by BaseYear , BaseNo "
                    TableName = "SELECT * FROM SRCH_BaseSearch_nested b where " & strFilter
                Else
                    ' Grouped form: one row per good with Amount and SecondAmount summed (a
                    ' missing SecondAmount counts as 0). Stock comes through a left join, so a
                    ' good without a stock row shows null. The remaining columns are filled with
                    ' nulls or constants so the grid gets the same column names as in list mode,
                    ' with flag fixed at 1. Typed detail codes are copied in, for example
                    ' DetailCode2 "40" becomes 40 as DetailAccCode, and a zero code becomes null.
                    TableName = "SELECT  null as BaseType, null as BBaseYear, null as BBaseNo, " & _
                                "null as BaseYear , null as BaseNo, null as BaseDate, null as Description, " & _
                                "null as SerialNo, null as strBaseDate , " & _
                                IIf(Val(DetailCode2.Text) <> 0, Val(DetailCode2.Text), "null") & " as DetailAccCode " & ", " & _
                                IIf(Val(DetailCode2.Text) <> 0, "'" & Replace(Trim(DetailDesc2.Text), "'", "''") & "'", "null") & " as DetailAccDesc " & _
                                ", b.GoodCode, b.GoodName, null as DetailCode2, null as DetailDesc2, null as InvCode " + _
                                ", null as CompFlag, " & _
                                IIf(DetailCode1.Text <> "", Val(DetailCode1.Text), "null") & " as DetailCode1 " & ", " & _
                                IIf(DetailDesc1.Text <> "", "'" & Replace(Trim(DetailDesc1.Text), "'", "''") & "'", "null") & " as DetailDesc1 " & ", sum(Amount) as amount" & _
                                ", sum(isnull(SecondAmount,0)) as secondAmount" & _
                                ", 1 as flag " + _
                                ", null as FBDetailCode1, null as FBDetailCode2, null as SBDetailCode1, null as SBDetailCode2 " + _
                                ", s.Stock, b.CountUnit, b.SecondUnit, b.UnitsRatio, null as BaseItemID, null as ItemRow ,0 as price , 0 as remPrice , 0 as fee , '' as RowDesc , '' as batchYear , '' as batchNo" + _
                                " FROM SRCH_BaseSearch_nested b left outer join GoodStockS s on s.GoodCode = b.GoodCode " + _
                                " Where " & strFilter + _
                                " GROUP BY b.GoodCode,b.GoodName, b.CountUnit, b.SecondUnit, b.UnitsRatio,s.stock"
                End If
            Case enuSRCH_Type.FactSearch
                ' strFilter always starts with the BaseType clause here, so the WHERE branch is
                ' the one taken; DISTINCT drops duplicate rows from the view.
                TableName = "select distinct * from   FACT_vuFactSearch_NestedH " & _
                    IIf(Trim(strFilter) = "", "", " where " & Trim(strFilter)) & _
                    "  Order by BaseYear , BaseNo "
            Case enuSRCH_Type.GoodSearchNested
                ' The two good searches differ only in the third function argument, 1 or 2, which
                ' matches the rdtype that Load uses for the same mode. With ParentForm_Renamed 5,
                ' FeeRetType 2 and BaseType 7, the call reads SRCH_GRDSearch_Nested(1 , 2 , 1 ,7).
                strFilter = strFilter & " Order by BaseYear , BaseNo"
                TableName = "SELECT * FROM dbo.SRCH_GRDSearch_Nested(" & _
                    IIf(ParentForm_Renamed = 5, 1, 0) & " , " & _
                    FeeRetType & " , 1 ," & BaseType & ") b" + _
                                " where " & strFilter
            Case enuSRCH_Type.GoodSearch
                strFilter = strFilter & " Order by BaseYear , BaseNo"
                TableName = "SELECT * FROM dbo.SRCH_GRDSearch_Nested(" & _
                    IIf(ParentForm_Renamed = 5, 1, 0) & " , " & _
                    FeeRetType & " , 2 ," & BaseType & ") b" + _
                                " where " & strFilter
        End Select
        ' The grid has to be refilled before the flag check, because that check reads the new
        ' rows.
        Description_Valid()
        unselectDifferentDets()
        If cmdOk.Enabled Then
            cmdOk.Focus()
        End If
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    Private Sub Description_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Description.Enter
        Description.SelectAll()
    End Sub

    Private Sub Description_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Description.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        MoveHandleKey(KeyCode)
    End Sub

    Private Sub DetailCode1_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DetailCode1.Enter
    End Sub

    Private Sub DetailCode1_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles DetailCode1.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        If KeyCode = System.Windows.Forms.Keys.F2 Then
            DscSrch(enmSearchCode.enmSearchAccDetail_Arm, DetailCode1, DetailDesc1, CallTypeEnum.enmCallFrmForms)
        End If
    End Sub

    Private Sub DetailCode1_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DetailCode1.Leave
    End Sub

    ''' <summary>
    ''' Shows the F2 hint in the status ribbon on entry; On Error Resume Next skips any error raised
    ''' while doing so.
    ''' </summary>
    Private Sub DetailCode2_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DetailCode2.Enter
        On Error Resume Next
        RearangeStatusRibbon("F2: جستجو روي شرح حساب")
        DetailCode2.Focus()
        DetailCode2.SelectAll()
    End Sub

    Private Sub DetailCode2_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles DetailCode2.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        If KeyCode = System.Windows.Forms.Keys.F2 Then
            ' F2 goes through cmdHelp2_Click, which respects the read-only state.
            cmdHelp2_Click()
        End If

        If KeyCode = System.Windows.Forms.Keys.Enter Then
            ' Enter is turned into a Down key press with SendKeys, and the handler returns without
            ' any other handling.
            System.Windows.Forms.SendKeys.Send("{DOWN}") : Exit Sub
        End If
    End Sub

    Private Sub DetailCode2_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DetailCode2.Leave
        ' On leaving the box, the typed code and its description are passed to RetDetailAcc.
        RetDetailAcc(DetailCode2.Text, DetailDesc2.Text)
    End Sub

    Private Sub DetailDesc1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DetailDesc1.TextChanged

    End Sub

    Private Sub DetailDesc2_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DetailDesc2.TextChanged

    End Sub

    Private Sub FBDetailCode1_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles FBDetailCode1.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If KeyCode = System.Windows.Forms.Keys.F2 Then
            ' F2 opens the detail lookup for the first-base detail 1 pair.
            DscSrch(enmSearchCode.enmSearchAccDetail_Arm, FBDetailCode1, FBDetailDesc1, CallTypeEnum.enmCallFrmForms)
        End If
    End Sub

    Private Sub FBDetailCode2_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles FBDetailCode2.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If KeyCode = System.Windows.Forms.Keys.F2 Then
            ' F2 opens the detail lookup for the first-base detail 2 pair.
            DscSrch(enmSearchCode.enmSearchAccDetail_Arm, FBDetailCode2, FBDetailDesc2, CallTypeEnum.enmCallFrmForms)
        End If
    End Sub

    Private Sub FBDetailDesc1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles FBDetailDesc1.TextChanged

    End Sub

    Private Sub FBDetailDesc2_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles FBDetailDesc2.TextChanged

    End Sub

    ''' <summary>
    ''' After a flag edit, finds the first other checked row and uses it as the reference. If the
    ''' edited row's detail codes differ and that difference is not allowed, the edit is undone.
    ''' Example: row 2 is checked and the user ticks row 4, whose DetailCode1 differs while
    ''' allowDifferentDet1 is False, so row 4 goes back to False. Unticking never conflicts, because
    ''' it only writes False again.
    ''' </summary>
    Private Sub fgList_AfterEdit(ByVal sender As Object, ByVal eventArgs As C1.Win.C1FlexGrid.RowColEventArgs) Handles fgList.AfterEdit
        If eventArgs.Col = clFlag Then
            Dim myrow As Integer = 1
            Dim stFound As Boolean = False
            Dim det1Code, det2Code As String
            ' Stops at the first other checked row, so the earliest such row is the reference.
            While (myrow < fgList.Rows) And (Not stFound)
                If myrow <> eventArgs.Row And fgList(myrow, clFlag) = True Then
                    stFound = True
                End If
                myrow = myrow + 1
            End While
            ' If the scan ran out with no match, the edited row is the only checked one and
            ' becomes the reference, so nothing is checked.
            If (Not stFound = True) And (myrow = fgList.Rows) Then
                Exit Sub
            End If
            ' The loop moves on one row after the match, so stepping back one lands on the
            ' matching row.
            myrow = myrow - 1

            det1Code = Trim(fgList.get_TextMatrix(myrow, clDetailCode1))
            det2Code = Trim(fgList.get_TextMatrix(myrow, clDetailCode2))
            If (allowDifferentDet1 = False) And (fgList.get_TextMatrix(eventArgs.Row, clDetailCode1) <> det1Code) Then
                fgList(eventArgs.Row, clFlag) = False
            ElseIf (allowDifferentDet2 = False) And (fgList.get_TextMatrix(eventArgs.Row, clDetailCode2) <> det2Code) Then
                fgList(eventArgs.Row, clFlag) = False
            End If
        End If
    End Sub

    Private Sub fgList_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles fgList.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Return Then
            ' Return in the grid acts like pressing OK, so the user can confirm without leaving
            ' the keyboard.
            cmdOK_Click(cmdOk, New System.EventArgs())
        End If
    End Sub

    Private Sub frmBaseSearchNested_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If KeyCode = System.Windows.Forms.Keys.Enter Then
            ' Only Enter is passed on to MoveHandle; other keys at form level are not handled
            ' here.
            MoveHandle(KeyCode)
        End If
    End Sub

    ''' <summary>
    ''' Sets default filters, builds the row buffer, and applies per-mode captions, hidden columns
    ''' and the inventory-combo layout. It then reads the configuration row for BaseType to show or
    ''' hide the base and detail inputs, and finally places the frames, grid and buttons according
    ''' to what stayed visible.
    ''' </summary>
    Private Sub frmBaseSearchNested_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Load
        Dim strSQL As String
        Dim oDt As System.Data.DataTable
        CFP(Me)
        ' The default date range runs from the financial year's start to today.
        BaseDate1.Text = NtoD(objYear.StartDate)
        BaseDate2.Text = sdate()
        txtBaseYear.Text = objYear.Financyear
        ' Item 0 checked means rows are copied as listed; item 1 means each row is expanded by the
        ' stored procedure. The ItemCheck handler keeps at most one of them checked.
        ChkListAmount.SetItemCheckState(0, CheckState.Checked)
        ChkListAmount.SetItemCheckState(1, CheckState.Unchecked)


        ' Columns of a DataTable sent as a table-valued parameter are matched to the SQL table
        ' type by position, so their order and types must follow dbo.RDTable.
        dt = New System.Data.DataTable
        dt.Columns.Add("RDType", GetType(Integer))
        dt.Columns.Add("FinancYear", GetType(String))
        dt.Columns.Add("InvCode", GetType(String))
        dt.Columns.Add("GoodCode", GetType(String))
        dt.Columns.Add("GoodName", GetType(String))
        dt.Columns.Add("Amount", GetType(Decimal))
        dt.Columns.Add("SecondAmount", GetType(Decimal))
        dt.Columns.Add("RowDesc", GetType(String))

        dt.Columns.Add("BaseNo", GetType(Integer))
        dt.Columns.Add("BaseYear", GetType(String))
        dt.Columns.Add("BaseTypeNo", GetType(Integer))
        dt.Columns.Add("BaseItemID", GetType(String))
        dt.Columns.Add("BaseItemRow", GetType(Integer))
        dt.Columns.Add("ItemRow", GetType(Integer))
        dt.Columns.Add("idBaseRD", GetType(String))

        dt.Columns.Add("BaseType", GetType(Integer))
        dt.Columns.Add("BaseInv", GetType(Integer))
        dt.Columns.Add("BatchNo", GetType(Integer))
        dt.Columns.Add("BatchYear", GetType(String))
        dt.Columns.Add("prodGoodCode", GetType(Integer))
        dt.Columns.Add("prodBatchYear", GetType(String))
        dt.Columns.Add("prodBatchNo", GetType(Integer))

        dt.Columns.Add("LcnCodeS", GetType(String))
        dt.Columns.Add("Fee", GetType(Decimal))
        dt.Columns.Add("Price", GetType(Decimal))
        dt.Columns.Add("stock", GetType(Decimal))
        dt.Columns.Add("CompeletedAmount", GetType(Decimal))
        dt.Columns.Add("CountUnit", GetType(String))
        dt.Columns.Add("batchDsc", GetType(String))
        dt.Columns.Add("UID", GetType(String))


        ' The expiry-day boxes are placed 35 units above the amount option list and in front of
        ' it; their values become @ExpMinDays and @ExpMaxDays.
        TxtMinExpDays.BringToFront()
        TxtMaxExpDays.BringToFront()
        TxtMinExpDays.Top = ChkListAmount.Top - 35
        TxtMaxExpDays.Top = ChkListAmount.Top - 35

        ' Reset to 0 on every load, so only the ParentForm_Renamed = 5 branches set a fee type.
        FeeRetType = 0

        Select Case Srch_Type
            Case enuSRCH_Type.GoodSearchNested
                ' rdtype 1 here goes with the third function argument 1 in the GoodSearchNested
                ' query.
                strSQL = " select * from SRCH_RDSearch_NestedType where rdtype = 1 and TypeNo = " & BaseType
                chkFact.Visible = True
                chkFact.Text = "تكميل نشده"
                lblDesc3.Visible = False
                Desc3.Visible = False

                fgList.set_ColHidden(clGRDItemRow, True)
                fgList.set_ColHidden(clGRDIDBaseRD, True)
                ' For caller 5 the location and base-item columns stay visible and the fee type is
                ' loaded; for any other caller those columns are hidden.
                If ParentForm_Renamed = 5 Then
                    FeeRetType = initFeeType()
                Else
                    fgList.set_ColHidden(colGRDLcnCodeChap, True)
                    fgList.set_ColHidden(clGRDBaseItemID, True)
                End If
            Case enuSRCH_Type.GoodSearch
                strSQL = " select * from SRCH_RDSearch_NestedType where rdtype = 2 and TypeNo = " & BaseType
                chkFact.Visible = True
                chkFact.Text = "تكميل نشده"
                lblDesc3.Visible = False
                Desc3.Visible = False
                fgList.set_ColHidden(clGRDItemRow, True)
                fgList.set_ColHidden(clGRDIDBaseRD, True)
                If ParentForm_Renamed = 5 Then
                    FeeRetType = initFeeType()
                Else
                    fgList.set_ColHidden(colGRDLcnCodeChap, True)
                    fgList.set_ColHidden(clGRDBaseItemID, True)
                End If
            Case enuSRCH_Type.BaseSearch
                strSQL = " select *  from SRCH_BaseSearch_NestedType  where TypeNo = " & BaseType
                chkFact.Visible = True
                chkFact.Text = "تكميل نشده"
                fgList.set_ColHidden(clGRDItemRow, True)
                fgList.set_ColHidden(clGRDIDBaseRD, True)


                ' Hiding clInvCode matters later: cmdOK_Click sets fvpInvCode only while this
                ' column is visible, so BaseSearch returns no inventory code.
                fgList.set_ColHidden(clInvCode, True)
                fgList.set_ColHidden(colGRDLcnCodeChap, True)
                fgList.set_ColHidden(clGRDBaseItemID, True)

                dcmInvCode.Visible = False
                chkInvCode.Visible = False

                ' The inventory combo is hidden, so fraDetails shrinks by its height and every
                ' control below moves up by the same amount.
                Me.fraDetails.Height = Me.fraDetails.Height - dcmInvCode.Height
                Me.fgList.Top = Me.fgList.Top - dcmInvCode.Height
                Me.fraScndBase.Top = Me.fraScndBase.Top - dcmInvCode.Height
                Me.fraFrstBase.Top = Me.fraFrstBase.Top - dcmInvCode.Height
                Me.cmdCancel.Top = Me.cmdCancel.Top - dcmInvCode.Height
                Me.cmdOk.Top = Me.cmdOk.Top - dcmInvCode.Height
                Me.ChkListAmount.Top = Me.ChkListAmount.Top - dcmInvCode.Height
                ' Provisional height: grid bottom plus 50. When a configuration row exists, the
                ' height is set again further down.
                Me.Height = Me.fgList.Top + Me.fgList.Height + 50
            Case enuSRCH_Type.FactSearch
                strSQL = " select *  from SRCH_FactSearch_NestedType  where TypeNo = " & BaseType
                chkFact.Visible = True
                chkFact.Text = "تسويه نشده"

                lblDesc3.Visible = False
                Desc3.Visible = False

                ' By number these hide fgList columns 3, 11, 12, 9, 16, 23 and 24.
                Me.fgList.set_ColHidden(clInvCode, True)
                Me.fgList.set_ColHidden(clGRDSecondAmount, True)
                Me.fgList.set_ColHidden(clGRDSecondUnitName, True)
                Me.fgList.set_ColHidden(clGRDbatchDsc, True)
                Me.fgList.set_ColHidden(clStock, True)
                Me.fgList.set_ColHidden(colGRDLcnCodeChap, True)
                Me.fgList.set_ColHidden(clGRDBaseItemID, True)

                chkInvCode.Visible = False
                dcmInvCode.Visible = False

                Me.fraDetails.Height = Me.fraDetails.Height - dcmInvCode.Height
                Me.fgList.Top = Me.fgList.Top - dcmInvCode.Height
                Me.fraScndBase.Top = Me.fraScndBase.Top - dcmInvCode.Height
                Me.fraFrstBase.Top = Me.fraFrstBase.Top - dcmInvCode.Height
                Me.cmdCancel.Top = Me.cmdCancel.Top - dcmInvCode.Height
                Me.cmdOk.Top = Me.cmdOk.Top - dcmInvCode.Height
                Me.ChkListAmount.Top = Me.ChkListAmount.Top - dcmInvCode.Height

                Me.Height = Me.fgList.Top + Me.fgList.Height + 50


            Case Else
                ' Any other search type closes the form before the configuration query runs.
                Me.Close()
                Exit Sub
        End Select
        ' These columns stay hidden in every mode, but their values are still read by the flag
        ' checks and by cmdOK_Click.
        fgList.set_ColHidden(clCountUnit, True)
        fgList.set_ColHidden(clSecondUnit, True)
        fgList.set_ColHidden(clBaseItemID, True)
        fgList.set_ColHidden(clBaseType, True)
        fgList.set_ColHidden(clBatchYear, True)
        fgList.set_ColHidden(clBatchNo, True)
        fgList.set_ColHidden(clDetailCode1, True)
        fgList.set_ColHidden(clDetailCode2, True)
        fgList.set_ColHidden(clUnitsRatio, True)
        fgList.set_ColHidden(clItemRow, True)

        ' Only the first returned row is used; with no rows, the designer layout and the earlier
        ' mode settings stay as they are.
        oDt = SQLLib.SelectX(strSQL)

        With oDt
            If .Rows.Count > 0 Then
                If Srch_Type = enuSRCH_Type.BaseSearch Or Srch_Type = enuSRCH_Type.GoodSearchNested Or Srch_Type = enuSRCH_Type.GoodSearch Then
                    ' NullCheck turns a null flag into False, so the batch column is shown only
                    ' when batchFlag is really true.
                    If CType(NullCheck(.Rows(0)("batchFlag"), False), Boolean) = True Then
                        Me.fgList.set_ColHidden(clBatchNo, False)
                    End If
                End If
                If Srch_Type = enuSRCH_Type.BaseSearch Then
                    ' A null or blank DescName3 hides the Desc3 filter; otherwise the value
                    ' becomes its label.
                    If Trim(CType(NullCheck(.Rows(0)("DescName3"), ""), String)) = "" Then
                        Me.lblDesc3.Visible = False
                        Me.Desc3.Visible = False
                    Else
                        Me.lblDesc3.Text = CType(.Rows(0)("DescName3"), String)
                    End If
                End If

                ' With BaseFlag off, the base-number inputs and both base frames are hidden, and
                ' the first-base configuration block below is skipped because fraFrstBase is no
                ' longer visible.
                If CType(NullCheck(.Rows(0)("BaseFlag"), False), Boolean) = True Then
                    lblBaseName.Text = CType(NullCheck(.Rows(0)("BaseName"), ""), String)
                    If NullCheck(.Rows(0)("FBTypeDsc"), "") <> "" Then
                        fraFrstBase.Text = CType(.Rows(0)("FBTypeDsc"), String)
                    End If
                Else
                    txtBaseYear.Visible = False
                    txtBaseNo.Visible = False
                    lblBaseName.Visible = False
                    fraFrstBase.Visible = False
                    fraScndBase.Visible = False
                End If
                If CType(.Rows(0)("DetailFlag1"), Boolean) = True Then
                    DetailName1.Text = CType(.Rows(0)("DetailName1"), String)
                Else
                    DetailName1.Visible = False
                    DetailCode1.Visible = False
                    DetailDesc1.Visible = False
                End If
                If CType(.Rows(0)("DetailFlag2"), Boolean) = True Then

                    DetailName2.Text = CType(.Rows(0)("DetailName2"), String)
                    ' When only the second detail is enabled, its controls move into the first
                    ' slot's horizontal place so no gap is left.
                    If CType(.Rows(0)("DetailFlag1"), Boolean) = False Then
                        DetailName2.Left = DetailName1.Left
                        DetailCode2.Left = DetailCode1.Left
                        DetailDesc2.Left = DetailDesc1.Left
                    End If
                Else
                    DetailName2.Visible = False
                    DetailCode2.Visible = False
                    DetailDesc2.Visible = False
                End If

                If CType(.Rows(0)("DetailFlag1"), Boolean) = False And CType(.Rows(0)("DetailFlag2"), Boolean) = False Then
                    fraDetails.Visible = False
                Else
                    fraDetails.Visible = True
                End If
                ' Header row 0 takes the configured detail names, so the grid's description
                ' columns carry the same labels as the filter boxes.
                fgList.set_TextMatrix(0, clDetailDesc1, DetailName1.Text)
                fgList.set_TextMatrix(0, clDetailDesc2, DetailName2.Text)
                ' The first-base and second-base settings apply only while the first-base frame is
                ' still visible.
                If fraFrstBase.Visible = False Then
                Else
                    ' FBBaseFlag decides whether a second base level exists; without it, the
                    ' second frame is hidden.
                    If CType(NullCheck(.Rows(0)("FBBaseFlag"), False), Boolean) = True Then
                        fraScndBase.Text = CType(.Rows(0)("SBTypeDsc"), String)
                    Else
                        fraScndBase.Visible = False
                    End If
                    If CType(NullCheck(.Rows(0)("FBDetailFlag1"), False), Boolean) = True Then
                        FBDetailName1.Text = CType(.Rows(0)("FBDetailName1"), String)
                    Else
                        FBDetailName1.Visible = False
                        FBDetailCode1.Visible = False
                        FBDetailDesc1.Visible = False
                    End If
                    If CType(NullCheck(.Rows(0)("FBDetailFlag2"), False), Boolean) = True Then
                        ' A null FBDetailName2 gives an empty caption instead of a failed
                        ' conversion.
                        FBDetailName2.Text = IIf(IsDBNull(.Rows(0)("FBDetailName2")) = True, "", .Rows(0)("FBDetailName2"))
                        If CType(.Rows(0)("FBDetailFlag1"), Boolean) = False Then
                            FBDetailName2.Left = FBDetailName1.Left
                            FBDetailCode2.Left = FBDetailCode1.Left
                            FBDetailDesc2.Left = FBDetailDesc1.Left
                        End If
                    Else
                        FBDetailName2.Visible = False
                        FBDetailCode2.Visible = False
                        FBDetailDesc2.Visible = False
                    End If
                    ' The first-base frame is hidden when neither of its detail flags is set, even
                    ' though its captions were already filled above.
                    If CType(NullCheck(.Rows(0)("FBDetailFlag1"), False), Boolean) = False And CType(NullCheck(.Rows(0)("FBDetailFlag2"), False), Boolean) = False Then
                        fraFrstBase.Visible = False
                    End If
                    If fraScndBase.Visible = False Then

                    Else
                        If CType(NullCheck(.Rows(0)("SBDetailFlag1"), False), Boolean) = True Then
                            SBDetailName1.Text = CType(.Rows(0)("SBDetailName1"), String)
                        Else
                            SBDetailName1.Visible = False
                            SBDetailCode1.Visible = False
                            SBDetailDesc1.Visible = False
                        End If
                        If CType(NullCheck(.Rows(0)("SBDetailFlag2"), False), Boolean) = True Then
                            SBDetailName2.Text = CType(.Rows(0)("SBDetailName2"), String)
                            ' The same shift into the first slot as for the main details, applied
                            ' to the second-base pair.
                            If CType(NullCheck(.Rows(0)("SBDetailFlag1"), False), Boolean) = False Then
                                SBDetailName2.Left = SBDetailName1.Left
                                SBDetailCode2.Left = SBDetailCode1.Left
                                SBDetailDesc2.Left = SBDetailDesc1.Left
                            End If
                        Else
                            SBDetailName2.Visible = False
                            SBDetailCode2.Visible = False
                            SBDetailDesc2.Visible = False
                        End If
                        If CType(NullCheck(.Rows(0)("SBDetailFlag1"), False), Boolean) = False And CType(NullCheck(.Rows(0)("SBDetailFlag2"), False), Boolean) = False Then
                            fraScndBase.Visible = False
                        End If

                        .Dispose()
                    End If

                End If

                ' Places the grid below whichever frames remain visible and moves the frames up
                ' into freed slots. Example: details visible, first-base hidden and second-base
                ' visible puts the grid at the second frame's old top and moves that frame to the
                ' first frame's top.
                If Me.fraDetails.Visible = True Then
                    If Me.fraFrstBase.Visible = True Then
                        If Me.fraScndBase.Visible = False Then
                            Me.fgList.Top = Me.fraScndBase.Top + 20
                        End If
                    Else
                        If Me.fraScndBase.Visible = False Then
                            Me.fgList.Top = Me.fraDetails.Top + Me.fraDetails.Height + 20
                        Else
                            Me.fgList.Top = Me.fraScndBase.Top
                            Me.fraScndBase.Top = Me.fraFrstBase.Top
                        End If
                    End If
                Else
                    If Me.fraFrstBase.Visible = True Then
                        If Me.fraScndBase.Visible = True Then
                            Me.fgList.Top = Me.fraScndBase.Top + 20
                            Me.fraScndBase.Top = Me.fraFrstBase.Top
                            Me.fraFrstBase.Top = Me.fraDetails.Top
                        Else
                            Me.fgList.Top = Me.fraFrstBase.Top + 20
                            Me.fraFrstBase.Top = Me.fraDetails.Top
                        End If
                    Else
                        If Me.fraScndBase.Visible = True Then
                            Me.fgList.Top = Me.fraFrstBase.Top + 20
                            Me.fraScndBase.Top = Me.fraDetails.Top
                        Else
                            Me.fgList.Top = Me.fraDetails.Top + 20
                        End If
                    End If
                End If
                ' The buttons and the amount option list sit 20 units below the grid, and the form
                ' height becomes the grid bottom plus 130.
                Me.cmdCancel.Top = Me.fgList.Top + Me.fgList.Height + 20
                Me.cmdOk.Top = Me.cmdCancel.Top
                Me.ChkListAmount.Top = Me.cmdCancel.Top
                Me.Height = Me.fgList.Top + Me.fgList.Height + 130
            End If

        End With

        ' Runs even without a configuration row: a hidden detail input also hides its description
        ' and code columns in the grid.
        If DetailCode1.Visible = False Then
            fgList.set_ColHidden(clDetailDesc1, True)
            fgList.set_ColHidden(clDetailCode1, True)
        End If
        If DetailCode2.Visible = False Then
            fgList.set_ColHidden(clDetailDesc2, True)
            fgList.set_ColHidden(clDetailCode2, True)
        End If

    End Sub
    ''' <summary>
    ''' An empty grid shows a message and leaves the form open. A TextBox OutList receives the
    ''' current row through fvp* values. A grid OutList receives every flagged row, either copied
    ''' directly (option 0) or expanded through TabletSPGetRDItemsAmountExp (other option). The form
    ''' then closes.
    ''' </summary>
    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOk.Click
        If fgList.Rows <= 1 Then
            MsgBox("ليست خالي است")
            Exit Sub
        End If
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        If TypeOf OutList Is System.Windows.Forms.TextBox Then
            ' This path uses the grid's current row, not the flags, so only one document is
            ' returned.
            fvpBaseNo = CInt(fgList.get_TextMatrix(fgList.Row, clBaseNo))
            fvpBaseYear = fgList.get_TextMatrix(fgList.Row, clBaseYear)
            If fgList.get_ColHidden(clInvCode) = False Then
                fvpInvCode = fgList.get_TextMatrix(fgList.Row, clInvCode)
            End If
        Else
            If TypeOf OutList Is C1.Win.C1FlexGrid.Classic.C1FlexGridClassic Then
                fvpBaseNo = 0
                With CType(OutList, C1.Win.C1FlexGrid.Classic.C1FlexGridClassic)
                    .Redraw = C1.Win.C1FlexGrid.Classic.RedrawSettings.flexRDNone
                    .FinishEditing(True)
                    ' x starts at the target's last row. Each AddItem adds a row at the bottom,
                    ' while data is written at x, so a blank row stays last. Example: the target
                    ' has Rows = 2, so x = 1; after AddItem Rows = 3, row 1 is filled, row 2 stays
                    ' blank, and x becomes 2.
                    Dim x As Short = .Rows - 1

                    If fgList.get_ColHidden(clInvCode) = False Then
                        ' In grid mode the inventory comes from the combo, not from a grid cell.
                        fvpInvCode = dcmInvCode.SelectedValue
                    End If
                    Dim i As Short
                    For i = 1 To fgList.Rows - 1
                        If CType(fgList.get_TextMatrix(i, clFlag), Boolean) = True Then
                            ' Option 0 copies each flagged row as it is; if neither option is
                            ' checked, GetItemChecked(0) is False and the stored-procedure path
                            ' runs.
                            If ChkListAmount.GetItemChecked(0) Then
                                Select Case ParentForm_Renamed
                                    ' Caller 1 mapping: column 0 holds the row number x, columns 1
                                    ' to 5 hold base type, year, number, item row and good code,
                                    ' and amounts, units, ratio, stock and batch go to the factor
                                    ' layout's numbered columns.
                                    Case 1
                                        .AddItem(.Rows)
                                        .set_TextMatrix(x, 0, x)
                                        .set_TextMatrix(x, 1, fgList.get_TextMatrix(i, clBaseType))
                                        .set_TextMatrix(x, clFactBaseItemRow, fgList.get_TextMatrix(i, clItemRow))
                                        .set_TextMatrix(x, 2, fgList.get_TextMatrix(i, clBaseYear))
                                        .set_TextMatrix(x, 3, fgList.get_TextMatrix(i, clBaseNo))
                                        .set_TextMatrix(x, clFactGoodCode, fgList.get_TextMatrix(i, clGoodCode))
                                        .set_TextMatrix(x, clFactGoodName, fgList.get_TextMatrix(i, clGoodName))
                                        .set_TextMatrix(x, 10, fgList.get_TextMatrix(i, clStock))
                                        .set_TextMatrix(x, 11, fgList.get_TextMatrix(i, clSecondAmount))
                                        .set_TextMatrix(x, 12, fgList.get_TextMatrix(i, clSecondUnit))
                                        .set_TextMatrix(x, 13, fgList.get_TextMatrix(i, clAmount))
                                        .set_TextMatrix(x, 14, fgList.get_TextMatrix(i, clCountUnit))
                                        .set_TextMatrix(x, 17, fgList.get_TextMatrix(i, clUnitsRatio))
                                        .set_TextMatrix(x, 7, fgList.get_TextMatrix(i, clBatchNo))
                                        .set_TextMatrix(x, 8, fgList.get_TextMatrix(i, clBatchYear))
                                    ' Caller 5 mapping: column 1 is the selected inventory, column
                                    ' 13 is fee times amount, column 14 is 0 and column 15 repeats
                                    ' column 13. For example, fee 2500 and amount 4 give 10000 in
                                    ' columns 13 and 15.
                                    Case 5
                                        .AddItem(.Rows)
                                        .set_TextMatrix(x, 1, dcmInvCode.SelectedValue)
                                        .set_TextMatrix(x, 2, fgList.get_TextMatrix(i, clBaseYear))
                                        .set_TextMatrix(x, 3, fgList.get_TextMatrix(i, clBaseNo))
                                        .set_TextMatrix(x, 4, fgList.get_TextMatrix(i, clItemRow))
                                        .set_TextMatrix(x, 5, fgList.get_TextMatrix(i, clGoodCode))
                                        .set_TextMatrix(x, 6, fgList.get_TextMatrix(i, clGoodName))
                                        .set_TextMatrix(x, 7, fgList.get_TextMatrix(i, clSecondAmount))
                                        .set_TextMatrix(x, 8, fgList.get_TextMatrix(i, clSecondUnit))
                                        .set_TextMatrix(x, 9, fgList.get_TextMatrix(i, clUnitsRatio))
                                        .set_TextMatrix(x, 10, fgList.get_TextMatrix(i, clAmount))
                                        .set_TextMatrix(x, 11, fgList.get_TextMatrix(i, clCountUnit))
                                        .set_TextMatrix(x, 12, fgList.get_TextMatrix(i, clFee))
                                        .set_TextMatrix(x, 13, CStr(CDbl(fgList.get_TextMatrix(i, clFee)) * CDbl(fgList.get_TextMatrix(i, clAmount))))
                                        .set_TextMatrix(x, 14, CStr(0))
                                        .set_TextMatrix(x, 15, .get_TextMatrix(x, 13))
                                        .set_TextMatrix(x, 16, fgList.get_TextMatrix(i, clRowDesc))
                                        .set_TextMatrix(x, 17, fgList.get_TextMatrix(i, clBaseItemID))
                                End Select
                                x = x + 1
                            Else
                                ' One flagged item at a time goes to the procedure. The buffer is
                                ' emptied first, so each call carries exactly this row, with good
                                ' code, amounts, base-item id and idBaseRD filled and every other
                                ' column set to zero or empty.
                                dt.Clear()
                                dt.BeginLoadData()
                                Dim nRow As DataRow

                                nRow = dt.NewRow
                                nRow.Item("RDType") = 0
                                nRow.Item("FinancYear") = ""
                                nRow.Item("InvCode") = InvCode
                                nRow.Item("GoodCode") = fgList.get_TextMatrix(i, clGoodCode)
                                nRow.Item("GoodName") = ""
                                nRow.Item("Amount") = fgList.get_TextMatrix(i, clAmount)
                                nRow.Item("SecondAmount") = fgList.get_TextMatrix(i, clSecondAmount)
                                nRow.Item("RowDesc") = ""

                                nRow.Item("BaseNo") = 0
                                nRow.Item("BaseYear") = ""
                                nRow.Item("BaseTypeNo") = 0
                                nRow.Item("BaseItemID") = fgList.get_TextMatrix(i, clBaseItemID)
                                nRow.Item("BaseItemRow") = 0
                                nRow.Item("ItemRow") = 0
                                nRow.Item("idBaseRD") = fgList.get_TextMatrix(i, clGRDIDBaseRD)

                                nRow.Item("BaseType") = 0
                                nRow.Item("BaseInv") = 0
                                nRow.Item("BatchNo") = 0
                                nRow.Item("BatchYear") = ""
                                nRow.Item("prodGoodCode") = 0
                                nRow.Item("prodBatchYear") = ""
                                nRow.Item("prodBatchNo") = 0

                                nRow.Item("LcnCodeS") = ""
                                nRow.Item("Fee") = 0
                                nRow.Item("Price") = 0
                                nRow.Item("stock") = 0
                                nRow.Item("CompeletedAmount") = 0
                                nRow.Item("CountUnit") = ""
                                nRow.Item("batchDsc") = ""
                                nRow.Item("UID") = ""
                                dt.Rows.Add(nRow)
                                dt.AcceptChanges()

                                ' A VB array declared with upper bound 3 holds four parameters.
                                Dim prm(3) As SqlClient.SqlParameter
                                prm(0) = New SqlClient.SqlParameter("@RDDate", SqlDbType.VarChar, 10)
                                prm(0).Value = curDate
                                prm(1) = New SqlClient.SqlParameter("@ExpMinDays", SqlDbType.Int)
                                ' An empty box sends NULL for that expiry limit; otherwise Val
                                ' gives the number, so "30" sends 30.
                                prm(1).Value = IIf(TxtMinExpDays.Text = "", DBNull.Value, Val(TxtMinExpDays.Text))
                                prm(2) = New SqlClient.SqlParameter("@ExpMaxDays", SqlDbType.Int)
                                prm(2).Value = IIf(TxtMaxExpDays.Text = "", DBNull.Value, Val(TxtMaxExpDays.Text))

                                ' Sent as a structured parameter of type dbo.RDTable, so dt's
                                ' columns must match that type.
                                prm(3) = New SqlClient.SqlParameter("@RDItems", SqlDbType.Structured)
                                prm(3).TypeName = "dbo.RDTable"
                                prm(3).Value = dt

                                ' Lists the result columns the loop below reads: Stock,
                                ' SecondAmount, Amount, BatchNo, BatchYear, batchDsc and UID.
                                Dim dtres As New DataTable
                                dtres.Columns.Add("BaseItemID", GetType(Long))
                                dtres.Columns.Add("idBaseRD", GetType(Long))
                                dtres.Columns.Add("GoodCode", GetType(String))
                                dtres.Columns.Add("Amount", GetType(Double))
                                dtres.Columns.Add("stock", GetType(Double))
                                dtres.Columns.Add("SecondAmount", GetType(Double))
                                dtres.Columns.Add("BatchNo", GetType(Integer))
                                dtres.Columns.Add("BatchYear", GetType(String))
                                dtres.Columns.Add("BaseItemRow", GetType(Integer))
                                dtres.Columns.Add("ItemRow", GetType(Integer))
                                dtres.Columns.Add("batchDsc", GetType(String))
                                dtres.Columns.Add("UID", GetType(String))
                                dtres.AcceptChanges()
                                Dim dtFin As DataTable = ReadSQLTableValue(MyCn, "TabletSPGetRDItemsAmountExp", prm, CommandType.StoredProcedure, dtres)
                                ' Only caller 1 gets rows from this path. x is set again to the
                                ' current last row, so each result row, for example one per batch,
                                ' adds a target row after the rows already written. Base data
                                ' comes from the source row, and quantities and batch come from
                                ' the result. A null BatchNo becomes -1, and UID goes to column
                                ' 29.
                                If dtFin.Rows.Count > 0 And ParentForm_Renamed = 1 Then
                                    x = .Rows - 1
                                    For Each rw As DataRow In dtFin.Rows
                                        .AddItem(.Rows)
                                        .set_TextMatrix(x, 0, x)
                                        .set_TextMatrix(x, 1, fgList.get_TextMatrix(i, clBaseType))
                                        .set_TextMatrix(x, clFactBaseItemRow, fgList.get_TextMatrix(i, clItemRow))
                                        .set_TextMatrix(x, 2, fgList.get_TextMatrix(i, clBaseYear))
                                        .set_TextMatrix(x, 3, fgList.get_TextMatrix(i, clBaseNo))
                                        .set_TextMatrix(x, clFactGoodCode, fgList.get_TextMatrix(i, clGoodCode))
                                        .set_TextMatrix(x, clFactGoodName, fgList.get_TextMatrix(i, clGoodName))
                                        .set_TextMatrix(x, 10, NullCheck(rw!Stock, 0))
                                        .set_TextMatrix(x, 11, NullCheck(rw!SecondAmount, 0))
                                        .set_TextMatrix(x, 12, fgList.get_TextMatrix(i, clSecondUnit))
                                        .set_TextMatrix(x, 13, NullCheck(rw!Amount, 0))
                                        .set_TextMatrix(x, 14, fgList.get_TextMatrix(i, clCountUnit))
                                        .set_TextMatrix(x, 17, fgList.get_TextMatrix(i, clUnitsRatio))
                                        .set_TextMatrix(x, 7, NullCheck(rw!BatchNo, -1))
                                        .set_TextMatrix(x, 8, NullCheck(rw!BatchYear, ""))
                                        .set_TextMatrix(x, 9, NullCheck(rw!batchDsc, ""))
                                        .set_TextMatrix(x, 29, NullCheck(rw!UID, ""))

                                        x = x + 1
                                    Next
                                End If
                            End If

                        End If


                    Next
                    ' After the loop, the blank row at x takes columns 1 and 2 from the row above
                    ' and becomes current. Example: with rows 1 and 2 written, x is 3, so row 3
                    ' copies those columns from row 2.
                    If x > 1 Then
                        .set_TextMatrix(x, 1, .get_TextMatrix(x - 1, 1))
                        .set_TextMatrix(x, 2, .get_TextMatrix(x - 1, 2))
                        .Row = x

                    End If
                    ' Redraw is turned back on only after all rows are written, so the target grid
                    ' repaints once.
                    .Redraw = C1.Win.C1FlexGrid.Classic.RedrawSettings.flexRDDirect
                End With

            End If
        End If
        Me.Cursor = System.Windows.Forms.Cursors.Default
        ' Every path past the empty-grid check closes the form, including an OutList of another
        ' type.
        Me.Close()

    End Sub

    ''' <summary>
    ''' Zeroing the returned values tells the caller that nothing was chosen.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        fvpInvCode = 0
        fvpBaseNo = 0
        fvpCode = 0
        Me.Close()
    End Sub

    Private Sub SBDetailCode1_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles SBDetailCode1.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If KeyCode = System.Windows.Forms.Keys.F2 Then
            DscSrch(enmSearchCode.enmSearchAccDetail_Arm, SBDetailCode1, SBDetailDesc1, CallTypeEnum.enmCallFrmForms)
        End If
    End Sub

    Private Sub SBDetailCode2_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles SBDetailCode2.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If KeyCode = System.Windows.Forms.Keys.F2 Then
            DscSrch(enmSearchCode.enmSearchAccDetail_Arm, SBDetailCode2, SBDetailDesc2, CallTypeEnum.enmCallFrmForms)
        End If
    End Sub

    Private Sub SBDetailDesc1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SBDetailDesc1.TextChanged

    End Sub

    Private Sub SBDetailDesc2_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SBDetailDesc2.TextChanged

    End Sub

    Private Sub SerialNo_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles serialNo.Enter
        serialNo.SelectAll()
    End Sub

    Private Sub SerialNo_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles serialNo.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        MoveHandleKey(KeyCode)
    End Sub

    Private Sub txtBaseNo_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtBaseNo.Enter
        txtBaseNo.SelectAll()
    End Sub

    Private Sub txtBaseYear_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtBaseYear.Enter
        txtBaseYear.SelectAll()
    End Sub

    Private Sub txtGoodCode_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtGoodCode.Enter
        ' The good lookup button appears only once the good code box has received focus.
        cmdHelp3.Visible = True
        txtGoodCode.SelectAll()
    End Sub

    Private Sub txtGoodCode_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtGoodCode.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If KeyCode = System.Windows.Forms.Keys.F2 Then
            ' F2 runs the same lookup as the button, including the refocus on the code box.
            cmdHelp3_Click(cmdHelp3, New System.EventArgs())
        End If
    End Sub

    Private Sub txtGoodName_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtGoodName.Enter
        txtGoodName.SelectAll()
    End Sub


    ''' <summary>
    ''' Makes the amount option list act like radio buttons: checking one item unchecks all the
    ''' others. The nested ItemCheck events carry Unchecked and skip this branch. Unchecking is
    ''' still allowed, so both items can end up clear.
    ''' </summary>
    Private Sub CheckedListBox_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles ChkListAmount.ItemCheck
        If e.NewValue = CheckState.Checked Then

            For ix As Integer = 0 To ChkListAmount.Items.Count - 1
                If ix <> e.Index Then
                    ChkListAmount.SetItemChecked(ix, False)
                End If
            Next

        End If
    End Sub
End Class
