' Lets the user search base documents, invoices or two kinds of request records of one type, pick
' rows and return them to the caller. The caller sets Srch_Type, BaseType, ParentForm_Renamed and
' OutList before showing the form. Load reads the server date and the request-day limit. Shown
' reads the type's settings row and uses it to hide, caption and move the filter controls and grid
' columns. CmdFilter_Click turns the visible filters into an SQL string, reloads fgList through
' GetData and groups it in arrangeGrid. OK writes the current row into Dsc_Srch fields when
' OutList is a TextBox, or appends the ticked rows to OutList when it is a grid.
Option Strict Off
Option Explicit On

Imports C1.Win.C1FlexGrid
Imports C1.Win.C1FlexGrid.Classic
Imports JMPUB
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Friend Class frmCustomBaseSearchNested
	Inherits DevExpress.XtraEditors.XtraForm
	''' <summary>
	''' Chooses the query built in CmdFilter_Click and the layout set up in the Shown handler. Any
	''' value other than the four handled search types makes the Shown handler close the form.
	''' </summary>
	Public Srch_Type As JMPUB.Pub1.enuSRCH_Type
	''' <summary>
	''' Goes into the "BaseType =" filter, into the settings-table queries in the Shown handler,
	''' into initFeeType and into the request table-function calls.
	''' </summary>
	Public BaseType As Short
    ''' <summary>
    ''' The value 5 makes the request queries pass 1 as their first argument, and the Shown handler
    ''' then loads FeeRetType. In cmdOK_Click, 1 and 5 pick the two copy layouts; with any other
    ''' value no ticked row is copied.
    ''' </summary>
    Public ParentForm_Renamed As Short

    ''' <summary>
    ''' Holds the whole SQL statement built in CmdFilter_Click, not only a table name, and is passed
    ''' to ReportFGOLE by GetData.
    ''' </summary>
    Dim TableName As String
	Dim FieldCode As String
	Dim FieldDesc As String
	Dim RecCount As Short
	''' <summary>
	''' The WHERE text is rebuilt from scratch on every CmdFilter_Click. For the base filter button
	''' and for both request searches, an ORDER BY is appended to the end of this text.
	''' </summary>
	Dim strFilter As String
	''' <summary>
	''' Its runtime type decides what cmdOK_Click does: a TextBox gets the current row through
	''' Dsc_Srch fields, and a C1FlexGridClassic gets ticked rows appended.
	''' </summary>
	Public OutList As Object
	''' <summary>
	''' Reset to 0 each time the form is shown. It becomes initFeeType's result only for request
	''' searches opened with ParentForm_Renamed = 5, and it is then passed as the second argument of
	''' the request table function.
	''' </summary>
	Dim FeeRetType As Short
    ''' <summary>
    ''' When False, fgList_AfterEdit unticks a newly ticked row whose DetailCode1 (or DetailCode2
    ''' for the second flag) differs from the reference ticked row's code.
    ''' </summary>
    Public allowDifferentDet1 As Boolean
    Public allowDifferentDet2 As Boolean
    'Define Constants for Columns position

    'enuFactGrid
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
    'Constants for FGRDREstList Grid
    Const clGRDRDBaseNo As Short = 1
    Const clGRDStrDate As Short = 2

    Const clGRDDetailCode1 As Short = 3
    Const clGRDAccDesc As Short = 4
    Const clGRDMargin As Short = 5
    Const clGRDAward As Short = 6
    Const clGRDInDelayFact As Short = 7
    Const clGRDDescription As Short = 8
    Const clGRDFNo As Short = 9
    Const clGRDPrice As Short = 10
    Const clGRDRNo As Short = 11
    Const clGRDJNo As Short = 12
    Const clGRDIdGRDB As Short = 13

    ''' <summary>
    ''' Column positions in fgList. GetData, arrangeGrid, the edit and collapse handlers and
    ''' cmdOK_Click all read cells by these numbers, so they must match the order of the columns the
    ''' queries return.
    ''' </summary>
    Const clFlag As Short = 1
	Const clIdGRDB As Short = 2
	Const clBaseYear As Short = 3
	Const clInvCode As Short = 4
	Const clBaseNo As Short = 5
	Const clSerialNo As Short = 6
	Const clstrBaseDate As Short = 7
	Const clDetailDesc1 As Short = 8
	Const clMargin As Short = 9
	Const clUserCode As Short = 10
	Const clDetailDesc2 As Short = 11
	Const clDescription As Short = 12
	Const clGoodName As Short = 13
	Const clBatchNo As Short = 14
	Const clAmount As Short = 15
	Const clSecondAmount As Short = 16
	Const clBBaseNo As Short = 17
	Const clGoodCode As Short = 18
	Const clStock As Short = 19
	Const clCountUnit As Short = 20
	Const clSecondUnit As Short = 21
	Const clUnitsRatio As Short = 22
	Const clBaseType As Short = 23
	Const clBaseItemID As Short = 24
	Const clItemRow As Short = 25
	Const clFee As Short = 26
	Const clRowDesc As Short = 27
	Const clPrice As Short = 28
	Const clRemPrice As Short = 29
	Const clBatchYear As Short = 30
	Const clDetailCode1 As Short = 31
	Const clDetailCode2 As Short = 32
	Const clPfprice As Short = 33

	Const clGCCount As Short = 34
	''' <summary>
	''' Column whose text AfterCollapse reads as two numbers joined by "*".
	''' </summary>
	Const clGACount As Short = 35
    Const clGARPrice As Short = 36

    Public InvCode As Short
    ''' <summary>
    ''' Runs the current TableName and strFilter through ReportFGOLE against fgList, then sets every
    ''' data row's flag cell from IsSelect's check state. The sixth argument is True only when
    ''' Srch_Type equals 5.
    ''' </summary>
    Function GetData() As Boolean
        Dim i As Integer


        GetData = False


        If Srch_Type = 5 Then
            Call JMPUB.Tools.ReportFGOLE(TableName, fgList, strFilter, False, False, True, -1, 0, Nothing, "")
        Else
            Call JMPUB.Tools.ReportFGOLE(TableName, fgList, strFilter, False, False, False, -1, 0, Nothing, "")
        End If

        ' Starts at 1 so the header row keeps its caption.
        For i = 1 To fgList.Rows - 1
            fgList.set_TextMatrix(i, clFlag, CStr((IsSelect.CheckState)))

        Next
        ' Any exception from the report call propagates, so this result is True whenever the
        ' method returns.
        GetData = True

    End Function
    ''' <summary>
    ''' Compares column 13 of each row with row 1's value and changes column 1's text-style setting
    ''' on rows that differ. With only the header row present it returns at once. Row 1's value is
    ''' trimmed before comparing, and the other rows are compared as read.
    ''' </summary>
    Public Sub unselectDifferentIdGRDB()
        If fgList.Rows < 2 Then Exit Sub

        Dim FirstItemIdGrdb = Trim(fgList.get_TextMatrix(1, 13))

        For i As Integer = 1 To fgList.Rows - 1
            If fgList.get_TextMatrix(i, 13) <> FirstItemIdGrdb Then
                fgList.set_Cell(CellPropertySettings.flexcpTextStyle, i, 1, i, 1, CellCheckedSettings.flexUnchecked)

            End If

        Next
    End Sub
    ''' <summary>
    ''' Looks up BaseType in FactTYpe through SQLLib.UseX. It returns 0 when no row matches;
    ''' otherwise it returns LoadFeeType from the first row.
    ''' </summary>
    Function initFeeType() As Short
        Dim dsData As DataView

        dsData = New DataView(JMPUB.SQLLib.UseX("FactTYpe", "TypeNo = " & BaseType, Nothing, "", 0, 200, False, 3600))

        If dsData.Count = 0 Then
            initFeeType = 0
        Else
            initFeeType = dsData(0)("LoadFeeType")
        End If

        dsData.Dispose()

    End Function

	''' <summary>
	''' Enables the grid and the OK button only after GetData succeeds; otherwise focus moves to
	''' Cancel.
	''' </summary>
	Sub Description_Valid()
		
		If GetData() Then
			fgList.Enabled = True
			cmdOk.Enabled = True
		Else
			cmdCancel.Focus()
		End If
	End Sub


    Private Sub BaseDate1_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BaseDate1.Enter
        BaseDate1.SelectAll()

    End Sub


    ''' <summary>
    ''' Passes only the key code to DevTools.MoveHandleKey. The shift value is computed but plays no
    ''' part in the call.
    ''' </summary>
    Private Sub BaseDate1_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles BaseDate1.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000


        DevTools.MoveHandleKey(KeyCode)
    End Sub

    ''' <summary>
    ''' No Handles clause is shown, so it runs only when called directly. It does nothing when
    ''' DetailCode1 is read-only, and otherwise opens the detail-account search over DetailCode1 and
    ''' DetailDesc1.
    ''' </summary>
    Private Sub cmdHelp1_Click()
        If DetailCode1.ReadOnly Then Exit Sub

        Call Dsc_Srch.DscSrch(Pub1.enmSearchCode.enmDetailAcc, DetailCode1, DetailDesc1, Pub1.CallTypeEnum.Normal, "", Pub1.enmSystemCode.enmNone, 0, 0, DevTools.DataLoadType.Common)

        DetailCode1.Focus()
    End Sub

    ''' <summary>
    ''' Called from DetailCode2_KeyDown on F2. Like cmdHelp1_Click, it skips the lookup when the
    ''' code box is read-only.
    ''' </summary>
    Private Sub cmdHelp2_Click()
        If DetailCode2.ReadOnly Then Exit Sub

        Call Dsc_Srch.DscSrch(Pub1.enmSearchCode.enmDetailAcc, DetailCode2, DetailDesc2, Pub1.CallTypeEnum.Normal, "", Pub1.enmSystemCode.enmNone, 0, 0, DevTools.DataLoadType.Common)

    End Sub


    Private Sub BaseDate2_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BaseDate2.Enter
        BaseDate2.SelectAll()

    End Sub

    Private Sub BaseDate2_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles BaseDate2.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        DevTools.MoveHandleKey(KeyCode)

    End Sub


    ''' <summary>
    ''' Opens the goods search over txtGoodCode and txtGoodName. txtGoodCode_KeyDown also calls it
    ''' on F2.
    ''' </summary>
    Private Sub cmdHelp3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdHelp3.Click
        Call Dsc_Srch.DscSrch(Pub1.enmSearchCode.enmGood, txtGoodCode, txtGoodName, Pub1.CallTypeEnum.Normal, "", Pub1.enmSystemCode.enmNone, 0, 0, DevTools.DataLoadType.Common)

        txtGoodCode.Focus()

    End Sub

    ''' <summary>
    ''' Shared by CmdFilter and CmdOpen. Index 0 (CmdFilter) and 1 (CmdOpen) matter only for the
    ''' base search: 0 lists individual rows and 1 lists per-good totals.
    ''' </summary>
    Private Sub CmdFilter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdOpen.Click, CmdFilter.Click

        Dim Index As Short

        ' The new Button is replaced at once by the sender, so only the sender's Name decides
        ' Index.
        Dim clickedButton As System.Windows.Forms.Button = New System.Windows.Forms.Button
        clickedButton = sender
        If clickedButton.Name = "CmdFilter" Then
            Index = 0
        Else
            Index = 1
        End If

        ' When the warehouse combo is visible and chkInvCode is ticked, a warehouse must be
        ' chosen. Otherwise a message is shown, focus goes to the combo and no query runs.
        If dcmInvCode.Visible And dcmInvCode.Text = "" And chkInvCode.CheckState = CheckState.Checked Then
            Call JMPUB.Message.Msg("انبار را انتخاب كنيد", MsgBoxStyle.OkOnly)
            dcmInvCode.Focus()
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        strFilter = "BaseType = " & CShort(BaseType)

        ' Both date boxes are converted with DtoN and compared with BaseDate. BETWEEN includes
        ' both ends.
        strFilter = strFilter & "  AND BaseDate Between " & JMPUB.DateConvert.DtoN(BaseDate1.Text) & " AND " & JMPUB.DateConvert.DtoN(BaseDate2.Text)

        ' Single quotes are doubled so the text stays inside the SQL literal, and "%" on both
        ' sides matches any substring. For example, ab'c becomes '%ab''c%'.
        If Not (serialNo.Text = "") Then strFilter = strFilter & " AND  SerialNo Like '%" & Replace(Trim(serialNo.Text), "'", "''") & "%'"
        If Desc3.Visible Then
            If Not Trim(Desc3.Text) = "" Then
                strFilter = strFilter & " AND  Desc3 = '" & Replace(Trim(Desc3.Text), "'", "''") & "'"
            End If
        End If

        If Not Description.Text = "" Then strFilter = strFilter & " AND  Description Like '%" & Replace(Trim(Description.Text), "'", "''") & "%'"

        ' Val turns non-numeric text into its leading number or 0, so "12a" filters on base number
        ' 12.
        If txtBaseNo.Visible Then
            If Not txtBaseNo.Text = "" Then
                strFilter = strFilter & " AND BBaseYear = " & Val(txtBaseYear.Text) & " AND BBaseNo = " & Val(txtBaseNo.Text)
            End If
        End If

        If fraDetails.Visible Then
            ' A code of 0 or a blank box adds no condition, because Val of "" is 0.
            If Not Val(DetailCode1.Text) = 0 Then strFilter = strFilter & " AND DetailCode1 = " & Val(DetailCode1.Text)
            If Not Val(DetailCode2.Text) = 0 Then strFilter = strFilter & " AND DetailCode2 = " & Val(DetailCode2.Text)
        End If

        If fraFrstBase.Visible Then
            If Not Val(FBDetailCode1.Text) = 0 Then strFilter = strFilter & " AND FBDetailCode1 = " & Val(FBDetailCode1.Text)
            If Not Val(FBDetailCode2.Text) = 0 Then strFilter = strFilter & " AND FBDetailCode2 = " & Val(FBDetailCode2.Text)
        End If

        If fraScndBase.Visible Then
            If Not Val(SBDetailCode1.Text) = 0 Then strFilter = strFilter & " AND SBDetailCode1 = " & Val(SBDetailCode1.Text)
            If Not Val(SBDetailCode2.Text) = 0 Then strFilter = strFilter & " AND SBDetailCode2 = " & Val(SBDetailCode2.Text)
        End If

        ' Uses LIKE without adding wildcards, so the code matches exactly unless the user types
        ' "%" themselves. The column is qualified with the alias b.
        If Not txtGoodCode.Text = "" Then strFilter = strFilter & " AND b.GoodCode like '" & Replace(Trim(txtGoodCode.Text), "'", "''") & "' "

        If Not txtBatchNo.Text = "" Then
            strFilter = strFilter & " AND BatchNo = " & Val(txtBatchNo.Text)
        End If
        ' Adds CompFlag = 0 only while the checkbox is both visible and ticked.
        If chkFact.Visible And chkFact.CheckState = CheckState.Checked Then
            strFilter = strFilter & " AND CompFlag = 0 "
        End If
        ' Uses the combo's SelectedValue, not its text, as the warehouse number.
        If dcmInvCode.Visible And Not dcmInvCode.Text = "" And chkInvCode.CheckState = CheckState.Checked Then
            strFilter = strFilter & " AND invCode = " & dcmInvCode.SelectedValue
        End If

		Select Case Srch_Type
			
			Case Pub1.enuSRCH_Type.enuBase
				
				If Index = 0 Then
                    ' Appending ORDER BY to strFilter works only because strFilter is placed last,
                    ' after WHERE, in the statement below.
                    strFilter = strFilter & " order by BaseYear , BaseNo "

                    ' Calls the table function with the financial year, the current date number
                    ' and the selected warehouse. The combo value is concatenated even when
                    ' chkInvCode is unticked.
                    TableName = "SELECT * FROM dbo.SRCH_CustomBaseSearch_nested ('" & JMPUB.Pub1.objYear.Financyear & "'," & JMPUB.Pub1.curDateN.ToString & "," & dcmInvCode.SelectedValue & ") b where " & strFilter
                Else
                    ' Groups rows per good: it sums Amount and SecondAmount (treating null as 0),
                    ' joins the stock table and fills every other column with nulls, zeros or
                    ' blanks so the result keeps the row listing's column names. The detail code
                    ' and description columns take the form's DetailCode/DetailDesc values when
                    ' they are filled in.
                    TableName = "SELECT  null as BaseType, null as BBaseYear, null as BBaseNo, null as BaseYear , null as BaseNo, null as BaseDate, null as Description, null as SerialNo, null as strBaseDate , " & IIf(Not (Val(DetailCode2.Text) = 0), Val(DetailCode2.Text), "null") & " as DetailAccCode " & ", " & IIf(Not (Val(DetailCode2.Text) = 0), "'" & Replace(Trim(DetailDesc2.Text), "'", "''") & "'", "null") & " as DetailAccDesc " & ", b.GoodCode, b.GoodName, null as DetailCode2, null as DetailDesc2, null as InvCode " & ", null as CompFlag, " & IIf(Not DetailCode1.Text = "", Val(DetailCode1.Text), "null") & " as DetailCode1 " & ", " & IIf(Not DetailDesc1.Text = "", "'" & Replace(Trim(DetailDesc1.Text), "'", "''") & "'", "null") & " as DetailDesc1 " & ", sum(Amount) as amount, sum(isnull(SecondAmount,0)) as secondAmount, 1 as flag " & ", null as FBDetailCode1, null as FBDetailCode2, null as SBDetailCode1, null as SBDetailCode2 " & ", s.Stock, b.CountUnit, b.SecondUnit, b.UnitsRatio, null as BaseItemID, null as ItemRow ,0 as price , 0 as remPrice , 0 as fee , '' as RowDesc , '' as batchYear , ''" & " as batchNo" & " FROM SRCH_BaseSearch_nested b" & " left outer join GoodStockS s on s.GoodCode = b.GoodCode " & " Where " & strFilter & " GROUP BY b.GoodCode,b.GoodName, b.CountUnit, b.SecondUnit, b.UnitsRatio,s.stock"
				End If
			
			Case Pub1.enuSRCH_Type.enuFact
                ' Adds WHERE only when the trimmed filter is not empty, and removes duplicate rows
                ' with DISTINCT.
                TableName = "select distinct * from   FACT_vuFactSearch_NestedH " & (IIf(Trim(strFilter) = "", "", " where " & Trim(strFilter))) & " Order by BaseYear , BaseNo "
            Case Pub1.enuSRCH_Type.enuRD1
                strFilter = strFilter & "Order by BaseYear , BaseNo"
                ' Arguments are: 1 when ParentForm_Renamed is 5 (otherwise 0), FeeRetType, 1 for
                ' this first request kind, then BaseType. The enuRD2 branch differs only in
                ' passing 2.
                TableName = "SELECT * FROM dbo.SRCH_GRDSearch_Nested(" & IIf(ParentForm_Renamed = 5, 1, 0) & " , " & FeeRetType & " , 1 ," & BaseType & ") b where " & strFilter
			Case Pub1.enuSRCH_Type.enuRD2
                strFilter = strFilter & "Order by BaseYear , BaseNo"
                TableName = "SELECT * FROM dbo.SRCH_GRDSearch_Nested(" & IIf(ParentForm_Renamed = 5, 1, 0) & " , " & FeeRetType & " , 2 ," & BaseType & ") b where " & strFilter


        End Select
        ' Keeps only the header row so old results do not remain beside the new ones.
        fgList.Rows = 1
        Call Description_Valid()
        ' Runs after every reload because the fresh rows have no subtotal grouping yet.
        Call arrangeGrid()
        If cmdOk.Enabled Then cmdOk.Focus()
        Me.Cursor = Cursors.Default


    End Sub


    Private Sub Description_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Description.Enter

        Description.SelectAll()

    End Sub


    Private Sub Description_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Description.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000


        DevTools.MoveHandleKey(KeyCode)
    End Sub

    Private Sub DetailCode1_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DetailCode1.Enter

    End Sub

    Private Sub DetailCode1_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles DetailCode1.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        If KeyCode = 113 Then
            Call Dsc_Srch.DscSrch(Pub1.enmSearchCode.enmDetailAcc, DetailCode1, DetailDesc1, Pub1.CallTypeEnum.Normal, "", Pub1.enmSystemCode.enmNone, 0, 0, DevTools.DataLoadType.Common)
        End If
    End Sub

    Private Sub DetailCode1_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DetailCode1.Leave

    End Sub

    Private Sub DetailCode2_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DetailCode2.Enter
        ' Errors from the status-bar update or the focus calls are ignored, so entering the box
        ' never raises.
        On Error Resume Next
        DevTools.RearangeStatusRibbon("F2: جستجو روي شرح حساب")
        DetailCode2.Focus()
        DetailCode2.SelectAll()
    End Sub

    Private Sub DetailCode2_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles DetailCode2.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        ' 113 is F2, which opens the lookup; 13 is Enter, which is sent on as a Down arrow key.
        If KeyCode = 113 Then cmdHelp2_Click()
        If KeyCode = 13 Then System.Windows.Forms.SendKeys.Send("{DOWN}")
    End Sub

    Private Sub DetailCode2_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DetailCode2.Leave
        ' On leaving, passes both the typed code and the description box text to RetDetailAcc.
        Call JMPUB.Tools.RetDetailAcc(DetailCode2.Text, DetailDesc2.Text)
    End Sub

    Private Sub DetailDesc1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DetailDesc1.TextChanged

    End Sub

    Private Sub DetailDesc2_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DetailDesc2.TextChanged

    End Sub

    Private Sub FBDetailCode1_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles FBDetailCode1.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        If KeyCode = 113 Then
            Call Dsc_Srch.DscSrch(Pub1.enmSearchCode.enmDetailAcc, FBDetailCode1, FBDetailDesc1, Pub1.CallTypeEnum.Normal, "", Pub1.enmSystemCode.enmNone, 0, 0, DevTools.DataLoadType.Common)
        End If
    End Sub

    Private Sub FBDetailCode2_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles FBDetailCode2.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        If KeyCode = 113 Then
            Call Dsc_Srch.DscSrch(Pub1.enmSearchCode.enmDetailAcc, FBDetailCode2, FBDetailDesc2, Pub1.CallTypeEnum.Normal, "", Pub1.enmSystemCode.enmNone, 0, 0, DevTools.DataLoadType.Common)
        End If
    End Sub

    Private Sub FBDetailDesc1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles FBDetailDesc1.TextChanged

    End Sub

    Private Sub FBDetailDesc2_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles FBDetailDesc2.TextChanged

    End Sub

    ''' <summary>
    ''' After any collapse, checks every collapsed row whose clGACount text has the form "x*y". When
    ''' y is "0", extra = amount × x / 100; otherwise extra = x × amount / y. The row turns red when
    ''' amount plus extra exceeds stock. For example, "10*0" with amount 50 gives extra 5, so a
    ''' stock of 52 turns the row red. "1*4" with amount 20 gives extra 5.
    ''' </summary>
    Private Sub fgList_AfterCollapse(ByVal sender As System.Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles fgList.AfterCollapse
        With fgList
            For i As Integer = 1 To .Rows - 1
                If fgList.get_IsCollapsed(i) Then
                    If Trim(.get_TextMatrix(i, clGACount)) <> "" Then
                        Dim extraAmount As Integer = 0
                        Dim ratioParts(1) As String
                        ratioParts = Split(.get_TextMatrix(i, clGACount), "*")
                        If ratioParts(1) = "0" Then
                            ' Math.Round with 0 digits rounds halves to even: 2.5 gives 2 and 3.5
                            ' gives 4.
                            extraAmount = Math.Round(.get_ValueMatrix(i, clAmount) * Val(ratioParts(0)) / 100, 0)
                        Else
                            extraAmount = Math.Round(Val(ratioParts(0)) * .get_ValueMatrix(i, clAmount) / Val(ratioParts(1)), 0)
                        End If
                        If .get_ValueMatrix(i, clAmount) + extraAmount > .get_ValueMatrix(i, clStock) Then
                            .set_Cell(CellPropertySettings.flexcpBackColor, i, 0, i, .Cols - 1, Color.Red)
                        End If
                    End If
                End If
            Next
        End With
    End Sub

    ''' <summary>
    ''' Runs only for edits to the flag column. The loop looks for a reference ticked row and, for
    ''' the edited row, keeps the tick only while CheckRequestDate passes for its date. The scan
    ''' stops at the first hit, which is the edited row itself when no ticked row comes before it.
    ''' For example, if row 3 is ticked and the user ticks row 4, the scan stops at 3, and row 4's
    ''' detail codes are compared with row 3's.
    ''' </summary>
    Private Sub fgList_AfterEdit(ByVal sender As System.Object, ByVal eventArgs As C1.Win.C1FlexGrid.RowColEventArgs) Handles fgList.AfterEdit
        If eventArgs.Col = clFlag Then
            Dim FirstDet1, FirstDet2 As String
            Dim found As Boolean
            Dim i As Integer = 1
            found = False
            While i < fgList.Rows And Not found
                If i = eventArgs.Row And fgList(i, clFlag) = True Then
                    Dim RequestStatus As Boolean = CheckRequestDate(fgList.get_TextMatrix(i, clstrBaseDate))
                    If i = eventArgs.Row And fgList(i, clFlag) = True And RequestStatus Then
                        found = True
                        fgList.set_TextMatrix(eventArgs.Row, clFlag, CStr(True))
                    Else
                        found = False
                        fgList.set_TextMatrix(eventArgs.Row, clFlag, CStr(False))
                    End If
                End If
                If Not i = eventArgs.Row And fgList(i, clFlag) = True Then found = True
                i = i + 1
            End While
            ' Nothing ticked anywhere (i has run past the last row with found False) means there
            ' is nothing to compare, so the method ends.
            If Not found And i = fgList.Rows Then Exit Sub
            ' The loop adds 1 after setting found, so stepping back lands on the row that set it.
            i = i - 1
            FirstDet1 = Trim(fgList.get_TextMatrix(i, clDetailCode1))
            FirstDet2 = Trim(fgList.get_TextMatrix(i, clDetailCode2))
            ' The DetailCode1 check runs first. DetailCode2 is checked only when DetailCode1
            ' passes or is allowed to differ.
            If Not allowDifferentDet1 And fgList.get_TextMatrix(eventArgs.Row, clDetailCode1) <> FirstDet1 Then
                fgList(eventArgs.Row, clFlag) = False
            ElseIf Not allowDifferentDet2 And fgList.get_TextMatrix(eventArgs.Row, clDetailCode2) <> FirstDet2 Then
                fgList(eventArgs.Row, clFlag) = False
            End If
        End If
    End Sub

    Private Sub fgList_BeforeCollapse(ByVal sender As System.Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles fgList.BeforeCollapse

    End Sub

    Private Sub fgList_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles fgList.KeyDown
        ' Enter in the grid acts like pressing OK.
        If e.KeyCode = Keys.Return Then cmdOK_Click(cmdOk, New System.EventArgs())
    End Sub


    ''' <summary>
    ''' Handles Shown, so it runs when the form is first displayed and sees the public fields the
    ''' caller set. It adjusts the filter controls, grid columns and layout for Srch_Type, then
    ''' reads the type's settings row.
    ''' </summary>
    Private Sub frmBaseSearchNested_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Shown
        Dim sqlCmd As String
        Dim dsData As DataTable

        FeeRetType = 0
		Select Case Srch_Type
			
			Case Pub1.enuSRCH_Type.enuRD1
				
				sqlCmd = " select * from SRCH_RDSearch_NestedType where rdtype = 1 and TypeNo = " & BaseType
				chkFact.Visible = True
				chkFact.Text = "تكميل نشده"
				lblDesc3.Visible = False
				Desc3.Visible = False
				' Price columns are hidden for both request kinds. Fee and row-description columns
				' stay visible only when ParentForm_Renamed is 5, the case that also loads
				' FeeRetType.
				fgList.set_ColHidden(clPrice, True)
				fgList.set_ColHidden(clRemPrice, True)
                If ParentForm_Renamed = 5 Then
                    FeeRetType = initFeeType()
                Else
                    fgList.set_ColHidden(clFee, True)
                    fgList.set_ColHidden(clRowDesc, True)
                End If

			Case Pub1.enuSRCH_Type.enuRD2
				
				sqlCmd = " select * from SRCH_RDSearch_NestedType where rdtype = 2 and TypeNo = " & BaseType
				chkFact.Visible = True
				chkFact.Text = "تكميل نشده"
				lblDesc3.Visible = False
				Desc3.Visible = False
				fgList.set_ColHidden(clPrice, True)
                fgList.set_ColHidden(clRemPrice, True)
                If ParentForm_Renamed = 5 Then
                    FeeRetType = initFeeType()
                Else
                    fgList.set_ColHidden(clFee, True)
                    fgList.set_ColHidden(clRowDesc, True)
                End If
			Case Pub1.enuSRCH_Type.enuBase
				
				sqlCmd = " select *  from SRCH_BaseSearch_NestedType " & " where TypeNo = " & BaseType
				chkFact.Visible = True
                chkFact.Text = "تكميل نشده"
                fgList.set_ColHidden(clPrice, True)
                fgList.set_ColHidden(clRemPrice, True)
                fgList.set_ColHidden(clInvCode, True)
                fgList.set_ColHidden(clFee, True)
                fgList.set_ColHidden(clRowDesc, True)
                fgList.set_ColHidden(clMargin, True)
                fgList.set_ColHidden(clUserCode, True)
                fgList.set_ColHidden(clSerialNo, True)
                fgList.set_ColHidden(clIdGRDB, True) 'Tmp idGRDB!
                dcmInvCode.Visible = True
                ' Only the base search shows the warehouse combo. The frame height and the Top of
                ' the grid, frames and buttons are changed by the combo's height, converted
                ' through twips and back to pixels.
                fraDetails.Height = fraDetails.Height + dcmInvCode.Height
                fgList.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(fgList.Top) - VB6.PixelsToTwipsY(dcmInvCode.Height))
                fraScndBase.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(fraScndBase.Top) - VB6.PixelsToTwipsY(dcmInvCode.Height))
                fraFrstBase.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(fraFrstBase.Top) - VB6.PixelsToTwipsY(dcmInvCode.Height))
                cmdCancel.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(cmdCancel.Top) - VB6.PixelsToTwipsY(dcmInvCode.Height))
                cmdOk.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(cmdOk.Top) - VB6.PixelsToTwipsY(dcmInvCode.Height))
                Me.Height = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(fgList.Top) + VB6.PixelsToTwipsY(fgList.Height) + 3 * 350)

            Case Pub1.enuSRCH_Type.enuFact

                sqlCmd = " select *  from SRCH_FactSearch_NestedType " & " where TypeNo = " & BaseType
                chkFact.Visible = True
                chkFact.Text = "تسويه نشده"
                lblDesc3.Visible = False
                Desc3.Visible = False
                fgList.set_ColHidden(clInvCode, True)
                fgList.set_ColHidden(clAmount, True)
                fgList.set_ColHidden(clSecondAmount, True)
                fgList.set_ColHidden(clGoodName, True)
                fgList.set_ColHidden(clStock, True)
                fgList.set_ColHidden(clFee, True)
                fgList.set_ColHidden(clRowDesc, True)

                dcmInvCode.Visible = False
                ' The invoice search hides the combo and shrinks the details frame by its height
                ' plus 7 before shifting the other controls.
                fraDetails.Height = fraDetails.Height - dcmInvCode.Height - 7
                fgList.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(fgList.Top) - VB6.PixelsToTwipsY(dcmInvCode.Height))
                fraScndBase.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(fraScndBase.Top) - VB6.PixelsToTwipsY(dcmInvCode.Height))
                fraFrstBase.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(fraFrstBase.Top) - VB6.PixelsToTwipsY(dcmInvCode.Height))
                cmdCancel.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(cmdCancel.Top) - VB6.PixelsToTwipsY(dcmInvCode.Height))
                cmdOk.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(cmdOk.Top) - VB6.PixelsToTwipsY(dcmInvCode.Height))
                Me.Height = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(fgList.Top) + VB6.PixelsToTwipsY(fgList.Height) + 3 * 350)

            Case Else
                ' An unsupported search type closes the form before any query runs.
                Me.Close()
                Exit Sub


        End Select
        ' These columns are hidden for every search type. Batch number may be shown again below
        ' when the settings row asks for it.
        fgList.set_ColHidden(clCountUnit, True)
        fgList.set_ColHidden(clSecondUnit, True)
        fgList.set_ColHidden(clBaseItemID, True)
        fgList.set_ColHidden(clBaseType, True)
        fgList.set_ColHidden(clBatchYear, True)
        fgList.set_ColHidden(clBatchNo, True)
        fgList.set_ColHidden(clDetailCode1, True)
        fgList.set_ColHidden(clDetailCode2, True)
        fgList.set_ColHidden(clDetailCode2, True)
        fgList.set_ColHidden(clUnitsRatio, True)
        fgList.set_ColHidden(clItemRow, True)

        ' Reads the type's settings. All the following decisions use only the first row, and none
        ' is made when no row comes back.
        dsData = JMPUB.SQLLib.SelectX(sqlCmd, Nothing, "", True, 0, 200, False, False, 3600)

        With dsData
            If .Rows.Count > 0 Then

                If Srch_Type = Pub1.enuSRCH_Type.enuBase Or Srch_Type = Pub1.enuSRCH_Type.enuRD1 Or Srch_Type = Pub1.enuSRCH_Type.enuRD2 Then
                    ' NullCheck with a False default means a null batchFlag keeps the batch column
                    ' hidden.
                    If JMPUB.Tools.NullCheck(.Rows(0)("batchFlag"), False) Then
                        fgList.set_ColHidden(clBatchNo, False)
                    End If
                End If

                If Srch_Type = Pub1.enuSRCH_Type.enuBase Then
                    ' The extra description filter appears only for base searches and only when
                    ' the type names it in DescName3.
                    If Trim(JMPUB.Tools.NullCheck(.Rows(0)("DescName3"), "")) = "" Then
                        lblDesc3.Visible = False
                        Desc3.Visible = False
                    Else
                        lblDesc3.Text = .Rows(0)("DescName3")
                    End If
                End If

                ' When BaseFlag is off, the base-number fields and both linked-base frames are
                ' hidden, which also makes the first frame's settings below be skipped.
                If JMPUB.Tools.NullCheck(.Rows(0)("BaseFlag"), False) Then
                    lblBaseName.Text = JMPUB.Tools.NullCheck(.Rows(0)("BaseName"), "")

                    If JMPUB.Tools.NullCheck(.Rows(0)("FBTypeDsc"), "") <> "" Then
                        fraFrstBase.Text = .Rows(0)("FBTypeDsc")
                    End If
                Else
                    txtBaseYear.Visible = False
                    txtBaseNo.Visible = False
                    lblBaseName.Visible = False
                    fraFrstBase.Visible = False
                    fraScndBase.Visible = False

                End If
                If .Rows(0)("DetailFlag1") Then
                    DetailName1.Text = .Rows(0)("DetailName1")
                Else
                    DetailName1.Visible = False
                    DetailCode1.Visible = False
                    DetailDesc1.Visible = False
                End If
                If .Rows(0)("DetailFlag2") Then
                    DetailName2.Text = .Rows(0)("DetailName2")
                    ' When only the second detail is used, its label, code and description boxes
                    ' move to the first detail's left positions, leaving no gap.
                    If Not .Rows(0)("DetailFlag1") Then
                        DetailName2.Left = DetailName1.Left
                        DetailCode2.Left = DetailCode1.Left
                        DetailDesc2.Left = DetailDesc1.Left
                    End If
                Else
                    DetailName2.Visible = False
                    DetailCode2.Visible = False
                    DetailDesc2.Visible = False

                End If
                ' The whole details frame is hidden when neither detail is used.
                If .Rows(0)("DetailFlag1") = 0 And .Rows(0)("DetailFlag2") = 0 Then
                    fraDetails.Visible = False
                End If


                ' Header captions of the two detail-description columns (8 and 11) follow the
                ' type's labels.
                fgList.set_TextMatrix(0, clDetailDesc1, DetailName1.Text)
                fgList.set_TextMatrix(0, 11, DetailName2.Text)


                ' A hidden first-base frame skips both linked-base setups and goes straight to
                ' layout.
                If Not fraFrstBase.Visible Then
                    GoTo GetDetailsLabel
                End If
                If JMPUB.Tools.NullCheck(.Rows(0)("FBBaseFlag"), False) Then
                    fraScndBase.Text = .Rows(0)("SBTypeDsc")
                Else
                    fraScndBase.Visible = False
                End If
                If JMPUB.Tools.NullCheck(.Rows(0)("FBDetailFlag1"), False) Then
                    FBDetailName1.Text = .Rows(0)("FBDetailName1")
                Else
                    FBDetailName1.Visible = False
                    FBDetailCode1.Visible = False
                    FBDetailDesc1.Visible = False
                End If

                If JMPUB.Tools.NullCheck(.Rows(0)("FBDetailFlag2"), False) Then
                    FBDetailName2.Text = IIf(IsDBNull(.Rows(0)("FBDetailName2")), "", .Rows(0)("FBDetailName2"))
                    If Not .Rows(0)("FBDetailFlag1") Then
                        FBDetailName2.Left = FBDetailName1.Left
                        FBDetailCode2.Left = FBDetailCode1.Left
                        FBDetailDesc2.Left = FBDetailDesc1.Left
                    End If
                Else
                    FBDetailName2.Visible = False
                    FBDetailCode2.Visible = False
                    FBDetailDesc2.Visible = False
                End If
                ' The first-base frame is hidden when it has no detail fields to show.
                If Not JMPUB.Tools.NullCheck(.Rows(0)("FBDetailFlag1"), False) And Not JMPUB.Tools.NullCheck(.Rows(0)("FBDetailFlag2"), False) Then
                    fraFrstBase.Visible = False
                End If

                ' The second-base fields are configured only while that frame is still visible.
                If Not fraScndBase.Visible Then GoTo GetDetailsLabel
                If JMPUB.Tools.NullCheck(.Rows(0)("SBDetailFlag1"), False) Then
                    SBDetailName1.Text = .Rows(0)("SBDetailName1")
                Else
                    SBDetailName1.Visible = False
                    SBDetailCode1.Visible = False
                    SBDetailDesc1.Visible = False

                End If
                If JMPUB.Tools.NullCheck(.Rows(0)("SBDetailFlag2"), False) Then
                    SBDetailName2.Text = .Rows(0)("SBDetailName2")
                    If Not JMPUB.Tools.NullCheck(.Rows(0)("SBDetailFlag1"), False) Then
                        SBDetailName2.Left = SBDetailName1.Left
                        SBDetailCode2.Left = SBDetailCode1.Left
                        SBDetailDesc2.Left = SBDetailDesc1.Left
                    End If
                Else
                    SBDetailName2.Visible = False
                    SBDetailCode2.Visible = False
                    SBDetailDesc2.Visible = False
                End If
                If Not JMPUB.Tools.NullCheck(.Rows(0)("SBDetailFlag1"), False) And Not JMPUB.Tools.NullCheck(.Rows(0)("SBDetailFlag2"), False) Then
                    fraScndBase.Visible = False
                End If
                ' Dispose is reached only on the path that does not jump to the label.
                dsData.Dispose()

' Moves visible frames and the grid up into the space of hidden ones, each taking the Top of the
' slot above it. For example, with details hidden, the first frame visible and the second hidden,
' the grid takes the first frame's Top and the first frame takes the details frame's Top.
GetDetailsLabel:
                If fraDetails.Visible Then
                    If fraFrstBase.Visible Then
                        If Not fraScndBase.Visible Then
                            fgList.Top = fraScndBase.Top
                        End If
                    Else
                        If Not fraScndBase.Visible Then
                            fgList.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(fraDetails.Top) + VB6.PixelsToTwipsY(fraDetails.Height))
                        Else
                            fgList.Top = fraScndBase.Top
                            fraScndBase.Top = fraFrstBase.Top
                        End If
                    End If
                Else
                    If fraFrstBase.Visible Then
                        If fraScndBase.Visible Then
                            fgList.Top = fraScndBase.Top
                            fraScndBase.Top = fraFrstBase.Top
                            fraFrstBase.Top = fraDetails.Top
                        Else
                            fgList.Top = fraFrstBase.Top
                            fraFrstBase.Top = fraDetails.Top
                        End If
                    Else
                        If fraScndBase.Visible Then
                            fgList.Top = fraFrstBase.Top
                            fraScndBase.Top = fraDetails.Top
                        Else
                            fgList.Top = fraDetails.Top
                        End If
                    End If
                End If


                ' Buttons sit 70 twips below the grid. The form height is the grid's bottom plus
                ' 1050 twips (3 × 350).
                cmdCancel.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(fgList.Top) + VB6.PixelsToTwipsY(fgList.Height) + 70)
                cmdOk.Top = cmdCancel.Top
                Me.Height = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(fgList.Top) + VB6.PixelsToTwipsY(fgList.Height) + 3 * 350)
            End If

        End With
        ' Grid columns follow their filter boxes. Columns 11 and 32 are the second detail's
        ' description and code.
        If DetailCode1.Visible = False Then
            fgList.set_ColHidden(clDetailDesc1, True)
            fgList.set_ColHidden(clDetailCode1, True)

        End If
        If DetailCode2.Visible = False Then
            fgList.set_ColHidden(11, True)
            fgList.set_ColHidden(32, True)
        End If

    End Sub

    Private Sub frmBaseSearchNested_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        ' Only Enter is passed to MoveHandle; other keys are left alone.
        If KeyCode = System.Windows.Forms.Keys.Enter Then
            JMPUB.Tools.MoveHandle(KeyCode)
        End If
    End Sub


    Private Sub frmBaseSearchNested_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim dsData As DataTable

        ' JMPUB.Tools.CFP receives the form before any control is filled.
        Call JMPUB.Tools.CFP(Me)

        ' Default date range runs from the financial year's start date to
        ' JMPUB.DateConvert.sdate().
        BaseDate1.Text = JMPUB.DateConvert.NtoD(JMPUB.Pub1.objYear.StartDate)
        BaseDate2.Text = JMPUB.DateConvert.sdate()
        txtBaseYear.Text = JMPUB.Pub1.objYear.Financyear

        ' Reads today's date number from the server (through dbo.SDateN) and MaxReqActDays from
        ' z_config. These two values feed CheckRequestDate, and Rows(0) expects the query to
        ' return at least one row.
        dsData = JMPUB.SQLLib.SelectX(" SELECT   dbo.SDateN( GETDATE()) AS Today,MaxReqActDays FROM z_config", Nothing, "", True, 0, 200, False, False, 3600)

        ServerCurrentDateNumber = dsData.Rows(0)("Today")
        ServerConfigRequestDay = dsData.Rows(0)("MaxReqActDays")

        fgList.OutlineBar = OutlineBarSettings.flexOutlineBarCompleteLeaf
        fgList.OutlineBar = OutlineBarSettings.flexOutlineBarCompleteLeaf

        ' Removes grid lines from fgList.
        fgList.GridLines = GridStyleSettings.flexGridNone

    End Sub

    ''' <summary>
    ''' With an empty list it shows a message and stays open; every other path closes the form.
    ''' </summary>
    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOk.Click
        Dim i As Short
        Dim K As Short

        If fgList.Rows <= 1 Then
            MsgBox("ليست خالي است")
            Exit Sub

        End If

        If TypeOf OutList Is TextBox Then

            ' For a TextBox target only the current row is returned: base number and year, plus
            ' the warehouse when that column is visible.
            Dsc_Srch.fvpBaseNo = CInt(fgList.get_TextMatrix(fgList.Row, clBaseNo))
            Dsc_Srch.fvpBaseYear = fgList.get_TextMatrix(fgList.Row, clBaseYear)
            If Not fgList.get_ColHidden(clInvCode) Then
                Dsc_Srch.fvpInvCode = CShort(fgList.get_TextMatrix(fgList.Row, clInvCode))
            End If

        ElseIf TypeOf OutList Is C1FlexGridClassic Then
            ' Clears the single-result base number before rows are copied to the grid target.
            Dsc_Srch.fvpBaseNo = 0
            Dim OutGrid As C1FlexGridClassic = OutList

            ' K starts at OutGrid's current row count, so each AddItem creates row K and the cells
            ' are written there. With 3 rows (header plus 2), the first copied row becomes row 3.
            K = CShort(OutGrid.Rows)

            ' For a grid target the warehouse comes from the combo rather than from a row, and
            ' only when the warehouse column is visible.
            If Not fgList.get_ColHidden(clInvCode) Then Dsc_Srch.fvpInvCode = CShort(Me.dcmInvCode.SelectedValue)
            For i = 1 To fgList.Rows - 1
                ' CBool parses the flag cell's text, so "True"/"False" as written by the edit and
                ' grid routines decide selection.
                If CBool(fgList.get_TextMatrix(i, clFlag)) Then

                    Select Case ParentForm_Renamed

                        Case 1
                            ' Copies only subtotal (group header) rows, numbering them in column 0
                            ' and setting the count, number and delay columns to 0.
                            If fgList.get_IsSubtotal(i) Then
                                OutGrid.AddItem(OutGrid.Rows)
                                OutGrid.set_TextMatrix(K, 0, CStr(K))
                                OutGrid.set_TextMatrix(K, clGRDRDBaseNo, fgList.get_TextMatrix(i, clBaseNo))
                                OutGrid.set_TextMatrix(K, clGRDStrDate, fgList.get_TextMatrix(i, clstrBaseDate))
                                OutGrid.set_TextMatrix(K, clGRDDetailCode1, fgList.get_TextMatrix(i, clDetailCode1))
                                OutGrid.set_TextMatrix(K, clGRDAccDesc, fgList.get_TextMatrix(i, clDetailDesc1))
                                OutGrid.set_TextMatrix(K, clGRDMargin, fgList.get_TextMatrix(i, clMargin))
                                OutGrid.set_TextMatrix(K, clGRDAward, "دارد")
                                OutGrid.set_TextMatrix(K, clGRDInDelayFact, CStr(0))
                                OutGrid.set_TextMatrix(K, clGRDDescription, fgList.get_TextMatrix(i, clDescription))
                                OutGrid.set_TextMatrix(K, clGRDFNo, CStr(0))
                                OutGrid.set_TextMatrix(K, clGRDPrice, fgList.get_TextMatrix(i, clPfprice))
                                OutGrid.set_TextMatrix(K, clGRDRNo, CStr(0))
                                OutGrid.set_TextMatrix(K, clGRDJNo, CStr(0))
                                OutGrid.set_TextMatrix(K, clGRDIdGRDB, fgList.get_TextMatrix(i, clIdGRDB))
                                K = K + 1
                            End If
                        Case 5
                            OutGrid.AddItem(OutGrid.Rows)
                            OutGrid.set_TextMatrix(K, clFactInvCode, CStr(dcmInvCode.SelectedValue))
                            OutGrid.set_TextMatrix(K, clFactBaseYear, fgList.get_TextMatrix(i, clBaseYear))
                            OutGrid.set_TextMatrix(K, clFactBaseNo, fgList.get_TextMatrix(i, clBaseNo))
                            OutGrid.set_TextMatrix(K, clFactBaseItemRow, fgList.get_TextMatrix(i, clItemRow))
                            OutGrid.set_TextMatrix(K, clFactGoodCode, fgList.get_TextMatrix(i, clGoodCode))
                            OutGrid.set_TextMatrix(K, clFactGoodName, fgList.get_TextMatrix(i, clGoodName))
                            OutGrid.set_TextMatrix(K, clFactSecondAmount, fgList.get_TextMatrix(i, clSecondAmount))
                            OutGrid.set_TextMatrix(K, clFactSecondUnit, fgList.get_TextMatrix(i, clSecondUnit))
                            OutGrid.set_TextMatrix(K, clFactUnitsRatio, fgList.get_TextMatrix(i, clUnitsRatio))
                            OutGrid.set_TextMatrix(K, clFactAmount, fgList.get_TextMatrix(i, clAmount))
                            OutGrid.set_TextMatrix(K, clFactCountUnit, fgList.get_TextMatrix(i, clCountUnit))
                            OutGrid.set_TextMatrix(K, clFactFee, fgList.get_TextMatrix(i, clFee))
                            ' Price = fee × amount, for example 2.5 × 4 = 10. Total price copies
                            ' it because the reduction percent is set to 0.
                            OutGrid.set_TextMatrix(K, clFactPrice, CStr(CDbl(fgList.get_TextMatrix(i, clFee)) * CDbl(fgList.get_TextMatrix(i, clAmount))))
                            OutGrid.set_TextMatrix(K, clFactRedPercent, CStr(0))
                            OutGrid.set_TextMatrix(K, clFacttotPrice, OutGrid.get_TextMatrix(K, clFactPrice))
                            OutGrid.set_TextMatrix(K, clFactRowDesc, fgList.get_TextMatrix(i, clRowDesc))
                            OutGrid.set_TextMatrix(K, clFactRD_UID, fgList.get_TextMatrix(i, clBaseItemID))
                            K = K + 1

                    End Select

                End If
            Next
        End If

        Me.Close()


    End Sub


    ''' <summary>
    ''' Resets the three Dsc_Srch fields to 0 before closing.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        Dsc_Srch.fvpInvCode = 0
        Dsc_Srch.fvpBaseNo = 0
        Dsc_Srch.fvpCode = 0
        Me.Close()

    End Sub


    Private Sub SBDetailCode1_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles SBDetailCode1.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000


        If KeyCode = 113 Then
            Call Dsc_Srch.DscSrch(Pub1.enmSearchCode.enmDetailAcc, SBDetailCode1, SBDetailDesc1, Pub1.CallTypeEnum.Normal, "", Pub1.enmSystemCode.enmNone, 0, 0, DevTools.DataLoadType.Common)
        End If

    End Sub

    Private Sub SBDetailCode2_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles SBDetailCode2.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        If KeyCode = 113 Then
            Call Dsc_Srch.DscSrch(Pub1.enmSearchCode.enmDetailAcc, SBDetailCode2, SBDetailDesc2, Pub1.CallTypeEnum.Normal, "", Pub1.enmSystemCode.enmNone, 0, 0, DevTools.DataLoadType.Common)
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
		
		
		DevTools.MoveHandleKey(KeyCode)
	End Sub
	
	Private Sub txtBaseNo_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtBaseNo.Enter
		
		txtBaseNo.SelectAll()
	End Sub
	
	Private Sub txtBaseYear_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtBaseYear.Enter
		
		txtBaseYear.SelectAll()
	End Sub
	
	Private Sub txtGoodCode_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtGoodCode.Enter
		
		' cmdHelp3 is made visible the first time the goods code box is entered.
		cmdHelp3.Visible = True
		txtGoodCode.SelectAll()
	End Sub
	
	Private Sub txtGoodCode_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtGoodCode.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000


        If KeyCode = 113 Then
            ' F2 (113) opens the goods lookup.
            cmdHelp3_Click(cmdHelp3, New System.EventArgs())
        End If
    End Sub
	
	Private Sub txtGoodName_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtGoodName.Enter
		
		txtGoodName.SelectAll()
	End Sub


    ' ------------ added to compare date passed with the server date 
    Public ServerCurrentDateNumber As Integer
    Public ServerConfigRequestDay As Integer

    ''' <summary>
    ''' Adds ServerConfigRequestDay to the DtoN value of the given date and passes when the sum is
    ''' not below the server's date number. For example, with date 100 and limit 30 the sum is 130,
    ''' so it is True when today is 125 and False when today is 131. The two are equal at the
    ''' boundary and still pass.
    ''' </summary>
    Function CheckRequestDate(ByVal DateOfRequest As String) As Boolean
        Dim NumericDateRequest As Integer

        NumericDateRequest = JMPUB.DateConvert.DtoN(DateOfRequest) + ServerConfigRequestDay

        If ((NumericDateRequest) < ServerCurrentDateNumber) Then
            CheckRequestDate = False
        Else
            CheckRequestDate = True
        End If

    End Function

    ''' <summary>
    ''' Rebuilds the outline: clears old subtotals, inserts subtotal rows with arguments 0, 10 and
    ''' 10, and makes column 5 the tree column. Each subtotal row is collapsed, put at outline level
    ''' 0 and coloured by whether column 10 holds 9 (violet) or not (honeydew), and a Sum subtotal
    ''' on clPfprice is requested. Redraw is off for the whole pass.
    ''' </summary>
    Sub arrangeGrid()
        Dim li_SubTotalRow As Short = 0
        Dim i As Short
        Dim RequestStatus As Boolean
        With fgList

            .Redraw = RedrawSettings.flexRDNone
            .Subtotal(C1.Win.C1FlexGrid.AggregateEnum.Clear)
            .Subtotal(C1.Win.C1FlexGrid.AggregateEnum.None, 0, 10, 10)
            .Tree.Column = 5

            For i = 1 To .Rows - 1
                If .get_IsSubtotal(i) Then
                    li_SubTotalRow = i
                    .set_IsCollapsed(i, True)
                    .set_RowOutlineLevel(i, 0)
                    If JMPUB.Tools.NullCheck(.get_ValueMatrix(i, 10), 0) = 9 Then
                        .set_Cell(CellPropertySettings.flexcpBackColor, i, 0, i, .Cols - 1, Color.Violet)
                        .Subtotal(C1.Win.C1FlexGrid.AggregateEnum.Sum, 0, 5, clPfprice)
                    Else
                        .set_Cell(CellPropertySettings.flexcpBackColor, i, 0, i, .Cols - 1, Color.Honeydew)
                        .Subtotal(C1.Win.C1FlexGrid.AggregateEnum.Sum, 0, 5, clPfprice)
                    End If
                    ' RequestStatus is recomputed only on subtotal rows, so every detail row below
                    ' inherits its group's status. Rows before the first subtotal see the initial
                    ' False and are therefore also coloured and unticked.
                    RequestStatus = CheckRequestDate(fgList.get_TextMatrix(i, clstrBaseDate))
                    If Not RequestStatus Then
                        .set_Cell(CellPropertySettings.flexcpBackColor, i, 0, i, .Cols - 1, Color.DarkKhaki)
                        fgList.set_TextMatrix(i, clFlag, CStr((False)))
                    End If
                End If
                If Not RequestStatus Then
                    .set_Cell(CellPropertySettings.flexcpBackColor, i, 0, i, .Cols - 1, Color.DarkKhaki)
                    fgList.set_TextMatrix(i, clFlag, CStr((False)))

                End If
                ' Each row's RowData keeps the index of the latest subtotal row above it, or 0
                ' when none precedes it.
                .set_RowData(i, CObj(li_SubTotalRow))

            Next
            ' Turns drawing back on once all rows are coloured.
            .Redraw = RedrawSettings.flexRDDirect
        End With

    End Sub

End Class
