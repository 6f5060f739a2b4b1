' Loads goods for one financial year, end date, category and good-code pattern, then runs an
' average-price stored procedure for every receipt or delivery day of each good, once for each
' checked inventory. A session temp table #GoodList is created at load and dropped on close. It
' records each good and day being processed, and its error text and pricing type are read back
' into the two grids. Loading data must come before calculating: it fills flxGoods, empties
' #GoodList, marks each row White in RowData and enables Calculate. RowData colours are the
' per-row state: White or Nothing is pending, LimeGreen is running, PaleGreen is done and Yellow
' is flagged by the negative-cardex check. Pause only sets a flag, which the loops poll after
' DoEvents, and CalculateI and StandardI record where the next run starts.
Imports C1.Win.C1FlexGrid
Imports C1.Win.C1FlexGrid.Classic
Imports C1.Win.C1FlexGrid.Excel
Imports C1.Win.C1FlexGrid.Util
Imports C1.Win.C1FlexGrid.Util.BaseControls
Imports System.Data.SqlClient
Imports JMPUB.Pub1
Imports JMPUB.SQLLib
Imports JMPUB.DateConvert
Imports JMPUB.Tools

Friend Class frmCalculatePricingInv
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Refreshed from the access-rights lookup every time the form is activated.
    ''' </summary>
    Dim UserAcR As JMPUB.Pub1.typAccess
    ''' <summary>
    ''' Set by outcall before ShowDialog so that Load can read it: 0 lists categories whose class is
    ''' not 4, 2 lists class 4 only, and 1 only changes the caption. Any other value leaves the
    ''' category combo unfilled.
    ''' </summary>
    Public CallType As Byte
    ''' <summary>
    ''' Column indexes of flxGoods. Columns 8 to 12 are hidden at load and hold the numeric dates
    ''' and the pricing type code that FillGoodDays and FillPricingModeDesc read.
    ''' </summary>
    Const clRowID = 0
    Const clGoodCode = 1
    Const clGoodName = 2
    Const clCatCode = 3
    Const clstrMinActDate = 4
    Const clstrMaxActDate = 5
    Const clPricingTypeDesc = 6
    Const clCalculatePricingTypeDesc = 7
    Const clMinActDate = 8
    Const clAdjustmentDate = 9
    Const clMaxActDate = 10
    Const clPricingType = 11
    Const clCalculatePricingType = 12
    ''' <summary>
    ''' Column indexes of flxGoodDays. clRDDate is hidden and holds the numeric day that is inserted
    ''' into #GoodList and passed to the pricing procedure.
    ''' </summary>
    Const clstrDate = 1
    Const clRecieptCoun = 2
    Const clDeliverCount = 3
    Const clErrDesc = 4
    Const clRDDate = 5
    ''' <summary>
    ''' Colours for the row states shown to the user: done, failed, flagged, pending and running.
    ''' </summary>
    Dim clrFullOK As Color = System.Drawing.Color.PaleGreen
    Dim clrHalfOK As Color = System.Drawing.Color.Pink
    Dim clrWarning As Color = System.Drawing.Color.Yellow
    Dim clrReset As Color = System.Drawing.Color.White
    Dim clrRunTime As Color = System.Drawing.Color.LimeGreen
    ''' <summary>
    ''' Set by cmdPause and polled inside the calculation loops. The click can only be seen there
    ''' because each iteration calls DoEvents.
    ''' </summary>
    Private PauseCalculate As Boolean
    ''' <summary>
    ''' True only after IsStandardPricing has walked every row without pausing. cmdLoadData resets
    ''' it to False.
    ''' </summary>
    Private OkStandardCheck As Boolean
    ''' <summary>
    ''' StandardI and CalculateI hold the first flxGoods row of the next run. A pause stores the
    ''' current row in them, and a new load resets both to 1.
    ''' </summary>
    Private StandardI As Integer
    Private CalculateI As Integer
	Private Sub cmbCatCode_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbCatCode.KeyPress
        ' Passes the key through the numeric-key filter.
        PrgKeyPress(AscW(e.KeyChar), JMPUB.mduRS.KeyMode.NumericKey)
	End Sub
	Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click
		Me.Close()
	End Sub
    ''' <summary>
    ''' Validates the inputs, fills flxGoods from the price-list function, empties #GoodList and
    ''' shows the days of the first good. It enables Calculate only when at least one good came
    ''' back.
    ''' </summary>
    Private Sub cmdLoadData_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdLoadData.Click
        On Error GoTo L0
        Dim cmd As String
        Dim Counter As Integer
        ' Nested calls receive ErrLevel + 1 so that errors they push sit one level deeper on the
        ' error stack.
        Dim ErrLevel As Short = 1
        If Trim(CStr(txtFinancYear.Text)) = "" Then
            MsgBox(" سال مالي را وارد نماييد")
            If txtFinancYear.Enabled = True Then
                txtFinancYear.Focus()
            End If
            Exit Sub
        End If
        ' A negative DtoN result is treated as an invalid date.
        If DtoN(mseToDate.Text) < 0 Then
            MsgBox(" تاريخ درست را وارد نماييد")
            If mseToDate.Enabled = True Then
                mseToDate.Focus()
            End If
            Exit Sub
        End If
        ' An empty good code becomes "%", so the LIKE filters match every good.
        If Trim(txtGoodCode.Text) = "" Then
            txtGoodCode.Text = "%"
        End If
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        With flxGoods
            cmdCalculate.Enabled = False
            CmdResetRet.Enabled = False
            prgCalculate.Visible = False
            PauseCalculate = False
            OkStandardCheck = False
            ' Clears both grids and both resume counters, so a calculation after a new load starts
            ' again from row 1.
            .Rows = 1
            CalculateI = 1
            StandardI = 1
            flxGoodDays.Rows = 1
            ' Turns off grid repainting while rows are loaded. Every exit path below turns it back
            ' to Direct.
            .Redraw = C1.Win.C1FlexGrid.Classic.RedrawSettings.None
            flxGoodDays.Redraw = C1.Win.C1FlexGrid.Classic.RedrawSettings.None

            If Trim(txtCatCode.Text) = 11 Or Trim(txtCatCode.Text) = 21 Then
                ' Arguments, in order: the escaped year string, the numeric end date, the selected
                ' category or the SQL literal Null, the escaped good-code pattern, and the
                ' inventory combo's EditValue as text, with NullCheck supplying an empty default.
                ' The whole call is wrapped as the derived table T.
                cmd = "( Select * From dbo.Ina_fnCalculatePriceListInv('" & SqlText(Trim(txtFinancYear.Text)) & "'," &
                      DtoN(mseToDate.Text) & "," & IIf(CStr(cmbCatCode.SelectedValue) = "", "Null", CStr(cmbCatCode.SelectedValue)) &
                      ",'" & IIf(Trim(txtGoodCode.Text) = "", "%", Replace(Trim(txtGoodCode.Text), "'", "''")) & "','" & NullCheck(ChkComboInv.EditValue.ToString, "") & "') ) T"
            Else
                cmd = "( Select * From dbo.Ina_fnCalculatePriceListInv('" & SqlText(Trim(txtFinancYear.Text)) & "'," &
                DtoN(mseToDate.Text) & "," & IIf(CStr(cmbCatCode.SelectedValue) = "", "Null", CStr(cmbCatCode.SelectedValue)) &
                ",'" & IIf(Trim(txtGoodCode.Text) = "", "%", Replace(Trim(txtGoodCode.Text), "'", "''")) & "','" & NullCheck(ChkComboInv.EditValue.ToString, "") & "') ) T"
            End If
            ' ReportFGOLE fills flxGoods from the derived table. On failure, L1 shows the queued
            ' errors and restores the grids.
            If Not ReportFGOLE(cmd, flxGoods, "", False, True, False, 0, ErrLevel + 1, Nothing, "") Then
                GoTo L1
            End If
            ' Removes rows left by an earlier calculation, so old error text does not colour the
            ' new day lists.
            cmd = " Delete From #GoodList "
            If ExecuteX(cmd, , 0, , , ErrLevel + 1) < 0 Then GoTo L1
            ' No goods were found: repainting is restored and Calculate stays disabled.
            If .Rows = 1 Then
                .Redraw = C1.Win.C1FlexGrid.Classic.RedrawSettings.Direct
                flxGoodDays.Redraw = C1.Win.C1FlexGrid.Classic.RedrawSettings.Direct
                Me.Cursor = System.Windows.Forms.Cursors.Default
                Exit Sub
            End If
            ' White in RowData marks each good as pending for cmdCalculate_Click.
            For Counter = 1 To .Rows - 1
                .RowData(Counter) = System.Drawing.Color.White
            Next Counter

            FillGoodDays(1)
            .Redraw = C1.Win.C1FlexGrid.Classic.RedrawSettings.Direct
            flxGoodDays.Redraw = C1.Win.C1FlexGrid.Classic.RedrawSettings.Direct
            cmdCalculate.Enabled = True
            CmdResetRet.Enabled = True
        End With
        ' Locks the inventory selection after a successful load. Only CmdResetRet unlocks it
        ' again.
        ChkComboInv.Enabled = False
        Me.Cursor = System.Windows.Forms.Cursors.Default
Exit Sub
' Tries the ADO error check first, then the VB error check, and otherwise pushes a generic
' message. It then falls through to L1.
L0:
        If Not CheckAdoErr(Err, ErrLevel, False) Then
            If Not CheckVBErr(ErrLevel) Then
                PushErr("CmdSave: Unknown Error! ", ErrLevel)
            End If
        End If
L1: QueryErrors(False)
    flxGoods.Redraw = C1.Win.C1FlexGrid.Classic.RedrawSettings.Direct
    flxGoodDays.Redraw = C1.Win.C1FlexGrid.Classic.RedrawSettings.Direct
    Me.Cursor = System.Windows.Forms.Cursors.Default
	End Sub
 
	Private Sub cmdPause_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPause.Click
		' Only raises the flag. A running loop stops at its next check, and Load is re-enabled
		' straight away.
		PauseCalculate = True
		cmdLoadData.Enabled = True
	End Sub

	Private Sub flxGoodDays_BeforeEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles flxGoodDays.BeforeEdit
		' Both grids are display-only: every edit is cancelled.
		e.Cancel = True
	End Sub

	Private Sub flxGoods_AfterRowColChange(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RangeEventArgs) Handles flxGoods.AfterRowColChange
		' Reloads the day list only when the selected row changes, not when only the column moves.
		If flxGoods.Rows = 1 Then Exit Sub
		If e.OldRange.r1 = e.NewRange.r1 Then Exit Sub
		FillGoodDays(e.NewRange.r1)
	End Sub

	Private Sub flxGoods_BeforeEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles flxGoods.BeforeEdit
		e.Cancel = True
	End Sub

	Private Sub flxGoods_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles flxGoods.Click
		With flxGoods
			' A click reloads the days even when the same row is clicked again.
			FillGoodDays(.Row)
		End With
	End Sub

	Private Sub frmCalculatePricing_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
		Dim Flg As Boolean
		UserAcR = JMPUB.UserAccess.AccessRight(0, 0, 2)
		Flg = False
	End Sub

	Private Sub frmCalculatePricing_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Load
        Dim dtbCat, dtbOutGoodsCenter As DataTable
		' CFP runs on the form before anything else in Load.
		CFP(Me)
        ' The category filter depends on CallType, so outcall has to set it before the form loads.
        If CallType = 0 Then
            dtbCat = SelectX(" Select CatCode , Ltrim(RTrim(CatName)) as CatName From  GoodCategory  Where CatClassCode<>4 Order By CatCode ", Nothing, "", True, 0, 200, False, False, 3600)
        ElseIf CallType = 2 Then
            dtbCat = SelectX(" Select CatCode , Ltrim(RTrim(CatName)) as CatName From  GoodCategory  Where CatClassCode=4 Order By CatCode ", Nothing, "", True, 0, 200, False, False, 3600)
        End If
        If dtbCat IsNot Nothing AndAlso dtbCat.Rows.Count > 0 Then
            cmbCatCode.DataSource = dtbCat
            cmbCatCode.SelectedValue = dtbCat.Rows(0)("CatCode")
            ' Writing txtCatCode raises its TextChanged handler, which sets the combo again. The
            ' two handlers keep the text box and the combo in step.
            txtCatCode.Text = dtbCat.Rows(0)("CatCode")
        End If
        dtbCat = Nothing

        ' The year and end date default to the current financial year and the current date.
        txtFinancYear.Text = objYear.Financyear
        mseToDate.Text = curDate
        With flxGoods
            .ColHidden(clPricingType) = True
            .ColHidden(clMinActDate) = True
            .ColHidden(clMaxActDate) = True
            .ColHidden(clAdjustmentDate) = True
            .ColHidden(clCalculatePricingType) = True
        End With
        With flxGoodDays
            .ColHidden(clRDDate) = True
        End With
        ' Lists every inventory except code 101, ordered by class and then by code, each shown as
        ' "code - name".
        dtbOutGoodsCenter = SelectX("Select (cast(InvCode as Varchar(30)) + ' - ' + Invname) As Invname,InvCode,InvClass  From Inventory Where InvCode <> 101  ORDER BY invclass,invcode ", Nothing, "", True, 0, 200, False, False, 3600)
        If dtbOutGoodsCenter.Rows.Count > 0 Then
            For Each r As DataRow In dtbOutGoodsCenter.Rows
                ' Every item is added checked, with the inventory code as its value.
                ' cmdCalculate_Click later passes that value to the procedure.
                Dim itm As New DevExpress.XtraEditors.Controls.CheckedListBoxItem(r.Item("InvCode"), CStr(r.Item("InvName")), IIf(r.Item("InvClass") = 100, CheckState.Checked, CheckState.Checked), True)
                ChkComboInv.Properties.Items.Add(itm)
            Next
        End If
        ' #GoodList is a session temp table, so it has to exist before Load, Calculate or the
        ' readers touch it.
        CreateTempTable()
	End Sub

    ''' <summary>
    ''' Stores the call type before the modal dialog opens, so Load sees it. Type 1 also sets a
    ''' different caption.
    ''' </summary>
    Public Sub outcall(ByRef pCallType As Short)
        CallType = pCallType
        If CallType = 1 Then
            Text = "برگشت عمليات پايان دوره"
        End If
        ShowDialog()
    End Sub

	Private Sub frmCalculatePricing_FormClosed(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
		' Drops #GoodList when the form closes.
		DropTempTable()
    End Sub
	Private Sub mseToDate_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles mseToDate.KeyPress
		Dim KeyAscii As Short = AscW(eventArgs.KeyChar)
		' Applies filter mode 2. A key code set to 0 means the key was rejected, so the event is
		' marked handled and the character is swallowed.
		PrgKeyPress(KeyAscii, 2)
		eventArgs.KeyChar = ChrW(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	Private Sub txtCatCode_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtCatCode.TextChanged
		' Val turns non-numeric text into 0, so bad input selects value 0 instead of throwing.
		cmbCatCode.SelectedValue = CInt(Val(txtCatCode.Text))
	End Sub
    ''' <summary>
    ''' Works out the first day to show for the good in Row_, then loads that good's days between
    ''' that day and the end date from GoodRecDlvV, one row per day. Each row is coloured by its
    ''' error text.
    ''' </summary>
    Public Sub FillGoodDays(ByRef Row_ As Integer)
        On Error GoTo L0
        Dim cmd As String
        Dim MinActDate As String
        Dim Counter As Integer
        Dim Flg As Boolean
        Dim ErrLevel As Short = 1
        With flxGoods
            ' Picks the start day. A MinActDate of "0" means the financial year start is used.
            ' With no adjustment date, or no max date, MinActDate is used. Otherwise the
            ' adjustment date is used when it is not after the max date, and MinActDate + 1 when
            ' it is. Example: min 100, adjustment 120, max 150 gives 120; with adjustment 160
            ' instead, it gives 101.
            If Trim(.TextMatrix(Row_, clMinActDate)) <> "0" Then
                If .ValueMatrix(Row_, clAdjustmentDate) = 0 Then
                    If .ValueMatrix(Row_, clMaxActDate) = 0 Then
                        MinActDate = CStr(.ValueMatrix(Row_, clMinActDate))
                    Else
                        MinActDate = CStr(.ValueMatrix(Row_, clMinActDate))
                    End If
                Else
                    If .ValueMatrix(Row_, clMaxActDate) = 0 Then
                        MinActDate = Trim(.TextMatrix(Row_, clMinActDate))
                    Else
                        If .ValueMatrix(Row_, clAdjustmentDate) <= .ValueMatrix(Row_, clMaxActDate) Then
                            MinActDate = Trim(.TextMatrix(Row_, clAdjustmentDate))
                        Else
                            MinActDate = CStr(CDbl(.TextMatrix(Row_, clMinActDate)) + 1)
                        End If
                    End If
                End If
            Else
                MinActDate = CStr(objYear.StartDate)
            End If
        End With
        flxGoodDays.Rows = 1
        ' The outer select formats each sum with its row count in brackets. For example, receipts
        ' of 500 over 3 rows show as "500(3)".
        cmd = "( Select FinancYear , GoodCode , RDDate , strDate , ErrDesc "
        cmd &= ",   rtrim(ltrim(str( RecieptSum )))+'('+rtrim(ltrim(str(RecieptCount)))+')' as RecieptCount "
        cmd &= ",   rtrim(ltrim(str( DeliverSum )))+'('+rtrim(ltrim(str(DeliverCount)))+')' as DeliverCount  From    ("
		' The error text comes first from the #GoodList row for the same day. If there is none, it
		' comes from the good's row with RDDate 0.
		cmd &= "    Select  GV.FinancYear , GV.GoodCode , GV.RDDate , GV.strDate , Isnull( G.ErrDesc , T.ErrDesc) as ErrDesc "
        ' RDType 1 is counted and summed as receipts, and RDType 2 as deliveries.
        cmd &= ",   Sum(Case  GV.RDType   When    1   Then    1   Else    0   End ) as RecieptCount "
        cmd &= ",   Sum(Case  GV.RDType   When    2   Then    1   Else    0   End ) as DeliverCount "
        cmd &= ",   Sum(Case  GV.RDType   When    1   Then    Amount   Else    0   End ) as RecieptSum "
        cmd &= ",   Sum(Case  GV.RDType   When    2   Then    Amount   Else    0   End ) as DeliverSum "
		cmd &= " From    GoodRecDlvV GV  Left    Outer   Join    #GoodList   G   On  G.GoodCode  =   GV.GoodCode "
        cmd &= " And G.RDDate    =   GV.RDDate   Left Outer Join (Select GoodCode , ErrDesc From #GoodList  Where RDDate = 0) T    On  T.GoodCode = GV.GoodCode "
        ' Only rows with a nonzero PricingType are read, within the start day and end date and for
        ' the chosen year. The good code is matched with LIKE.
        cmd &= " Where GV.PricingType  <>  0   And   GV.RDDate   Between " & MinActDate & "  And " & DtoN(mseToDate.Text) & " And GV.FinancYear   = '" & SqlText(Trim(txtFinancYear.Text)) & "'"
        cmd &= " And GV.GoodCode like  '" & SqlText(Trim(flxGoods.TextMatrix(Row_, clGoodCode))) & "' Group   By  GV.FinancYear , GV.GoodCode , GV.RDDate , GV.strDate , Isnull( G.ErrDesc , T.ErrDesc)  ) T"
        cmd &= ") T Order By RDDate"
        If Not ReportFGOLE(cmd, flxGoodDays, "", False, True, False, 0, ErrLevel + 1, Nothing, "") Then
            GoTo L1
        End If
        With flxGoodDays
            ' Colouring rule: rows stay White until the first row that has error text. That row
            ' and every later row are Pink.
            If .Rows = 1 Then Exit Sub
            Flg = False
            For Counter = 1 To .Rows - 1
                If Trim(.TextMatrix(Counter, clErrDesc)) = "" And Not Flg Then
                    ' Cell setting 6 is the one the form always assigns colours to, across the
                    ' whole row.
                    .Cell(6, Counter, 0, Counter, .Cols - 1) = System.Drawing.Color.White
                Else
                    .Cell(6, Counter, 0, Counter, .Cols - 1) = System.Drawing.Color.Pink
                    Flg = True
                End If
            Next Counter
        End With
        Exit Sub
L0:
        If Not CheckAdoErr(Err, ErrLevel, False) Then
            If Not CheckVBErr(ErrLevel) Then
                PushErr("CmdSave: Unknown Error! ", ErrLevel)
            End If
        End If
' Shows any queued errors and resets the cursor.
L1:     QueryErrors(False)
        Me.Cursor = System.Windows.Forms.Cursors.Default
	End Sub

	Private Sub txtCatCode_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtCatCode.KeyPress
		Dim KeyAscii As Short = AscW(eventArgs.KeyChar)
		PrgKeyPress(KeyAscii, 2)
		eventArgs.KeyChar = ChrW(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	Private Sub txtGoodCode_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtGoodCode.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        ' F3 and F2 open the two search helpers, which fill the good code and name boxes.
        If KeyCode = System.Windows.Forms.Keys.F3 Then SearchCatSpec((txtGoodCode.Text), (TxtGoodName.Text))
        If KeyCode = System.Windows.Forms.Keys.F2 Then DscSrch(enmSearchCode.GoodCode, Me.txtGoodCode, Me.TxtGoodName, JMPUB.Pub1.CallTypeEnum.Record, "", 0, 0, 0, DevTools.DataLoadType.Common)
    End Sub
	Private Sub txtGoodCode_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtGoodCode.KeyPress
		Dim KeyAscii As Short = AscW(eventArgs.KeyChar)
		' Applies key filter mode 1 to the good code. A rejected key is swallowed.
		PrgKeyPress(KeyAscii, 1)
		eventArgs.KeyChar = ChrW(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	''' <summary>
	''' Drops any existing #GoodList and creates it again, empty. Errors are ignored because of
	''' Resume Next.
	''' </summary>
	Public Sub CreateTempTable()
        On Error Resume Next
        Dim cmd As String
		Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
		Dim ErrLevel As Short = 1
        cmd = " If exists (select * from dbo.sysobjects where id = object_id(N'[#GoodList]') and OBJECTPROPERTY(id, N'IsUserTable') = 1)  Drop Table [#GoodList] "
        ' The columns are good code, numeric day, error text, pricing type code and its
        ' description. Calculate inserts rows with all three trailing columns Null.
        cmd &= " CREATE TABLE #GoodList ( [GoodCode] [varchar] (20) NOT NULL ,[RDDate] [int] NOT NULL ,[ErrDesc] [char] (250) NULL , [PricingType] [Int] Null, [strPricingType] [char] (100) Null  )  "
        If ExecuteX(cmd, , , , , ErrLevel + 1) < 0 Then Resume Next
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub
	''' <summary>
	''' Drops #GoodList. Errors are ignored, so a missing table does not stop the form from closing.
	''' </summary>
	Public Sub DropTempTable()
        On Error Resume Next
        Dim cmd As String
		Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
		Dim ErrLevel As Short = 1
		cmd = "Drop TABLE #GoodList "
		If ExecuteX(cmd, , , , , ErrLevel + 1) < 0 Then Resume Next
		Me.Cursor = System.Windows.Forms.Cursors.Default
	End Sub
	
	''' <summary>
	''' Copies the error text of the first #GoodList row for this good and the day in flxGoodDays
	''' row RDDateRow_ into that row's error column. A Null becomes an empty string, and no match
	''' leaves the cell unchanged.
	''' </summary>
	Public Sub FillErrDesc(ByRef GoodRow_ As Integer, ByRef RDDateRow_ As Integer)
        On Error Resume Next
        Dim dtbGoodList As DataTable
        Const ErrLevel As Short = 1
        With flxGoodDays
            dtbGoodList = SelectX(" Select * from #GoodList Where GoodCode ='" & Trim(flxGoods.TextMatrix(GoodRow_, clGoodCode)) & "' And RDDate=" & Trim(CStr(.TextMatrix(RDDateRow_, clRDDate))), Nothing, "", True, 0, 200, False, False, 3600)
            If dtbGoodList.Rows.Count > 0 Then
                .TextMatrix(RDDateRow_, clErrDesc) = Trim(CStr(IIf(IsDBNull(dtbGoodList.Rows(0)("ErrDesc")), "", dtbGoodList.Rows(0)("ErrDesc"))))
            End If
            dtbGoodList.Dispose()
        End With
    End Sub
	''' <summary>
	''' Copies the pricing type description and code from the first #GoodList row of the good into
	''' its hidden and visible columns. A Null becomes an empty string.
	''' </summary>
	Public Sub FillPricingModeDesc(ByRef GoodRow_ As Integer)
        On Error Resume Next
        Dim dtbGoodList As DataTable
        Const ErrLevel As Short = 1
        With flxGoods
            dtbGoodList = SelectX(" Select * from #GoodList Where GoodCode ='" & Trim(.TextMatrix(GoodRow_, clGoodCode)) & "'", Nothing, "", True, 0, 200, False, False, 3600)
            If dtbGoodList.Rows.Count > 0 Then
                .TextMatrix(GoodRow_, clPricingTypeDesc) = Trim(CStr(IIf(IsDBNull(dtbGoodList.Rows(0)("strPricingType")), "", dtbGoodList.Rows(0)("strPricingType"))))
                .TextMatrix(GoodRow_, clPricingType) = Trim(CStr(IIf(IsDBNull(dtbGoodList.Rows(0)("PricingType")), "", dtbGoodList.Rows(0)("PricingType"))))
            End If
            dtbGoodList.Dispose()
        End With
    End Sub
	
	''' <summary>
	''' Runs the negative-cardex function once per good, starting at StandardI. Any good that
	''' returns rows is painted Yellow, and the function then returns True. A pause stores the
	''' current row and returns with OkStandardCheck still False and the progress bar left showing.
	''' </summary>
	Public Function IsStandardPricing() As Boolean
        Dim TempCmd As String
        Dim GoodRow As Integer
		Const ErrLevel As Short = 1
		IsStandardPricing = False
		OkStandardCheck = False
		Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
		prgCalculate.Visible = True
		With flxGoods
			prgCalculate.Minimum = 0
			prgCalculate.Maximum = .Rows - 1
			' DoEvents on every row lets the Pause click be handled during the loop.
			For GoodRow = StandardI To .Rows - 1
				System.Windows.Forms.Application.DoEvents()
				If PauseCalculate = True Then
					StandardI = GoodRow
					Me.Cursor = System.Windows.Forms.Cursors.Default
					Exit Function
				End If
				prgCalculate.Value = GoodRow
                If Trim(txtCatCode.Text) = 11 Or Trim(txtCatCode.Text) = 21 Then
                    TempCmd = "( Select * from Ina_fnNegCardexListInv('" & SqlText(Trim(txtFinancYear.Text)) & "'," & DtoN(mseToDate.Text) & "," & CatCodeSql() & ",'" & SqlText(Trim(.TextMatrix(GoodRow, clGoodCode))) & "' ,'" & SqlText(NullCheck(ChkComboInv.EditValue.ToString, "")) & "' ) ) T "
                Else
                    TempCmd = "( Select * from Ina_fnNegCardexListInv('" & SqlText(Trim(txtFinancYear.Text)) & "'," & DtoN(mseToDate.Text) & "," & CatCodeSql() & ",'" & SqlText(Trim(.TextMatrix(GoodRow, clGoodCode))) & "' ,'" & SqlText(NullCheck(ChkComboInv.EditValue.ToString, "")) & "' ) ) T "
                End If
                ' UseX filters the function result to this good. Any row found flags the good.
                If UseX(TempCmd, " GoodCode='" & SqlText(Trim(.TextMatrix(GoodRow, clGoodCode))) & "'", Nothing, "", 0, 200, False, 3600).Rows.Count > 0 Then
                    ' A Yellow RowData is not pending, so cmdCalculate_Click skips this good in
                    ' every inventory pass.
                    .RowData(GoodRow) = System.Drawing.Color.Yellow
                    .Cell(6, GoodRow, 0, GoodRow, .Cols - 1) = System.Drawing.Color.Yellow
                    .Cell(13, GoodRow, 0, GoodRow, .Cols - 1) = True
                    IsStandardPricing = True
				End If
				.Row = GoodRow
			Next GoodRow
		End With
		Me.Cursor = System.Windows.Forms.Cursors.Default
		prgCalculate.Visible = False
		OkStandardCheck = True
	End Function

	Private Sub cmbCatCode_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCatCode.TextChanged
		' Keeps the category text box in step with the combo.
		txtCatCode.Text = CStr(cmbCatCode.SelectedValue)
	End Sub

	Private Sub txtGoodCode_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtGoodCode.TextChanged
		' A wildcard code shows a fixed label in the name box in place of a single good's name.
		If txtGoodCode.Text.Contains("%") Then
			TxtGoodName.Text = "همه"
		End If
	End Sub

    ''' <summary>
    ''' Records a new calculation history entry. Then, for each checked inventory, it takes every
    ''' pending good from CalculateI onward, writes its days to #GoodList and runs the average-price
    ''' procedure day by day. Each click, including a resume after a pause, inserts a new history
    ''' row.
    ''' </summary>
    Private Sub cmdCalculate_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCalculate.Click
        On Error GoTo L2
        Dim GoodRow, DayRow As Integer
        Dim cmd As String
        Dim Flg As Boolean
        Dim dtbInaCalculateHistory As DataTable
        Dim ErrLevel As Short = 1
        Dim StrMsg As String = ""
        PauseCalculate = False
        cmdCalculate.Visible = False
        cmdPause.Visible = True
        cmdLoadData.Enabled = False
        ' PauseCalculate was set to False just above, so this early exit is not taken by the time
        ' it is reached.
        If Not OkStandardCheck Then
            If PauseCalculate = True Then
                cmdCalculate.Visible = True
                cmdPause.Visible = False
                cmdLoadData.Enabled = True
                Exit Sub
            End If
        End If
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        With flxGoods
            flxGoodDays.Enabled = False
            .Enabled = False
            prgCalculate.Visible = True
            ' Builds CalcDesc from the descriptions of the checked inventories, each followed by a
            ' comma. For example, two checked items A and B give "A,B,".
            For T1 = 0 To ChkComboInv.Properties.Items.Count - 1
                If ChkComboInv.Properties.Items(T1).CheckState = CheckState.Checked Then
                    StrMsg = StrMsg & ChkComboInv.Properties.Items(T1).Description & ","
                End If
            Next
            cmd = ""
            cmd = "Declare @MaxNo BigInt "
            ' The calculation number is counted per category, as the highest existing number plus
            ' one. For example, existing numbers 1 to 4 give 5, and an empty category gives 1.
            cmd &= "Select @MaxNo = Isnull(Max(CalculateNumber),0) + 1 From INA_CalculateHistory Where CatCode= " & CatCodeSql() & " If @MaxNo Is Null Set @MaxNo = 1   "
            cmd &= "Insert Into dbo.INA_CalculateHistory( CalculateDate , CalculateNumber, strCalculateDate , UserCode , SysCode, CatCode, FinancYear,CalcDesc ) "
            cmd &= "Select " & DtoN(Trim(mseToDate.Text)) & ", @MaxNo ,'" & SqlText(Trim(mseToDate.Text)) & "'," & MyUserCode & "," & CStr(objConnect.SystemCode) & "," & CatCodeSql() & ",'" & SqlText(Trim(txtFinancYear.Text)) & "','" & SqlText(StrMsg) & "'"
            ' Error level 16 is passed here, not ErrLevel + 1.
            If ExecuteX(cmd, , , , , 16) < 0 Then
                PushErr("اشكال در ايجادشاخص", 0)
                GoTo L2
            End If
            cmd = ""
            ' The highest IdCalculate for this user, system and category is taken as the id of the
            ' row just inserted. It goes to every procedure call.
            cmd = "Select Max(IdCalculate) as IdCalculate From Ina_CalculateHistory Where UserCode = " & MyUserCode & " And SysCode = " & CStr(objConnect.SystemCode) & " And CatCode = " & CatCodeSql()
            dtbInaCalculateHistory = SelectX(cmd, Nothing, "", True, 0, 200, False, False, 3600)

            If dtbInaCalculateHistory.Rows.Count = 0 Then
                PushErr("اشكال در بازخواني شاخص", 0)
                GoTo L2
            End If


            ' Unchecked inventories are skipped. Each checked one makes a full pass over the
            ' goods.
            For i = 0 To ChkComboInv.Properties.Items.Count - 1
                If ChkComboInv.Properties.Items(i).CheckState = CheckState.Unchecked Then
                    Continue For
                End If
                prgCalculate.Minimum = 0
                prgCalculate.Maximum = .Rows - 1
                cmd = ""
                ' Starts at CalculateI, so a resumed run skips the rows before the paused row.
                For GoodRow = CalculateI To .Rows - 1
                    If PauseCalculate = True Then
                        CalculateI = GoodRow
                        Exit For
                    End If
                    System.Windows.Forms.Application.DoEvents()
                    prgCalculate.Value = GoodRow
                    ' Only pending rows are processed. Done (PaleGreen), running and Yellow rows
                    ' are passed over.
                    If .RowData(GoodRow) Is Nothing Or CType(.RowData(GoodRow), System.Drawing.Color) = System.Drawing.Color.White Then
                        .Cell(6, GoodRow, 0, GoodRow, .Cols - 1) = System.Drawing.Color.LimeGreen
                        .RowData(GoodRow) = System.Drawing.Color.LimeGreen
                        ' Scrolls the good being processed into view.
                        If Not .RowIsVisible(GoodRow) Then
                            .TopRow = GoodRow
                        End If
                        ' Loads this good's days into flxGoodDays. Both day loops below walk that
                        ' grid.
                        FillGoodDays(GoodRow)
                        For DayRow = 1 To flxGoodDays.Rows - 1
                            ' Adds a marker row with Null fields for every day of the good. A
                            ' failed insert only moves on to the next day.
                            cmd = " Insert Into #GoodList(GoodCode , RDDate , ErrDesc , PricingType,strPricingType) " & "Values( "
                            cmd &= "'" & Trim(.TextMatrix(GoodRow, clGoodCode)) & "'," & Trim(CStr(flxGoodDays.TextMatrix(DayRow, clRDDate))) & ",Null,Null,Null )"
                            If ExecuteX(cmd, , , , , ErrLevel + 1) < 0 Then Continue For
                        Next
                        For DayRow = 1 To flxGoodDays.Rows - 1
                            If PauseCalculate = True Then
                                Exit For
                            End If
                            If Not flxGoodDays.RowIsVisible(DayRow) Then
                                flxGoodDays.TopRow = DayRow
                            End If
                            flxGoodDays.Cell(6, DayRow, 0, DayRow, flxGoodDays.Cols - 1) = System.Drawing.Color.LimeGreen
                            If Trim(txtCatCode.Text) = 11 Or Trim(txtCatCode.Text) = 21 Then
                                ' Procedure arguments: year, good code, day, system code, user
                                ' code, inventory code and history id.
                                cmd = "EXEC  dbo.Ina_spAVGCalculatePriceInv '" & SqlText(Trim(txtFinancYear.Text)) & "','" & Trim(.TextMatrix(GoodRow, clGoodCode)) & "'," & Trim(CStr(flxGoodDays.TextMatrix(DayRow, clRDDate))) & "," & CStr(objConnect.SystemCode) & "," & MyUserCode & "," & ChkComboInv.Properties.Items(i).Value & "," & dtbInaCalculateHistory.Rows(0)("IdCalculate")
                            Else
                                cmd = "EXEC  dbo.Ina_spAVGCalculatePriceInv '" & SqlText(Trim(txtFinancYear.Text)) & "','" & Trim(.TextMatrix(GoodRow, clGoodCode)) & "'," & Trim(CStr(flxGoodDays.TextMatrix(DayRow, clRDDate))) & "," & CStr(objConnect.SystemCode) & "," & MyUserCode & "," & ChkComboInv.Properties.Items(i).Value & "," & dtbInaCalculateHistory.Rows(0)("IdCalculate")
                            End If
                            ' A negative result means failure. The good and day turn Pink, the
                            ' day's error text is read from #GoodList, and the remaining days of
                            ' this good are skipped. Hiding the progress bar then stops any
                            ' further inventories once this goods pass ends.
                            If ExecuteX(cmd, , , , , ErrLevel + 1) < 0 Then
                                .Cell(6, GoodRow, 0, GoodRow, .Cols - 1) = System.Drawing.Color.Pink
                                flxGoodDays.RowData(DayRow) = System.Drawing.Color.Pink
                                flxGoodDays.Cell(6, DayRow, 0, DayRow, flxGoodDays.Cols - 1) = System.Drawing.Color.Pink
                                FillErrDesc(GoodRow, DayRow)
                                prgCalculate.Visible = False
                                Exit For
                            Else
                                flxGoodDays.Cell(6, DayRow, 0, DayRow, flxGoodDays.Cols - 1) = System.Drawing.Color.PaleGreen
                                .Cell(6, GoodRow, 0, GoodRow, .Cols - 1) = System.Drawing.Color.PaleGreen
                                .RowData(GoodRow) = System.Drawing.Color.PaleGreen
                            End If
                            ' Refreshes the good's pricing type columns from #GoodList after each
                            ' day.
                            FillPricingModeDesc(GoodRow)
                            flxGoodDays.Row = DayRow
                        Next DayRow
                    End If
                    .Row = GoodRow
                Next GoodRow
                ' A hidden progress bar marks a failure in this pass, so no further inventories
                ' are run.
                If Not prgCalculate.Visible Then
                    Exit For
                End If
                ' The current row is made pending again, so a resumed run processes it once more.
                .Cell(6, .Row, 0, .Row, .Cols - 1) = System.Drawing.Color.White
                .RowData(.Row) = System.Drawing.Color.White
                flxGoodDays.Cell(6, 1, 0, flxGoodDays.Rows - 1, flxGoodDays.Cols - 1) = System.Drawing.Color.White
                If Not PauseCalculate Then
                    ' After a pass that was not paused, every non-Yellow good goes back to pending
                    ' so the next inventory processes it again, and the pass restarts from row 1.
                    For GoodRow = 1 To .Rows - 1
                        If CType(.RowData(GoodRow), System.Drawing.Color) <> System.Drawing.Color.Yellow Then
                            .RowData(GoodRow) = System.Drawing.Color.White
                        End If
                    Next GoodRow
                    CalculateI = 1
                End If
            Next
            .Enabled = True
            flxGoodDays.Enabled = True
            cmdLoadData.Enabled = True
            cmdCalculate.Visible = True
            cmdPause.Visible = False
            ' The progress bar is hidden only when the run finished without a pause.
            If Not PauseCalculate Then
                prgCalculate.Visible = False
                MsgBox(" محاسبه انجام شد ")
            End If
            If PauseCalculate Then
                MsgBox("محاسبه متوقف شد")
            End If
        End With
        Me.Cursor = System.Windows.Forms.Cursors.Default
        dtbInaCalculateHistory.Dispose()
        Exit Sub
L2:
        ' On error the grids and buttons are restored to their idle state after the queued errors
        ' are shown.
        If Not CheckAdoErr(Err, ErrLevel, False) Then
            If Not CheckVBErr(ErrLevel) Then
                PushErr("CmdSave: Unknown Error! ", ErrLevel)
            End If
        End If
        If Flg Then
            Flg = False
        End If
        QueryErrors(False)
        flxGoods.Enabled = True
        flxGoodDays.Enabled = True
        cmdLoadData.Enabled = True
        cmdCalculate.Visible = True
        cmdPause.Visible = False
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' Clears both grids, checks every inventory again, unlocks the selection and empties
    ''' #GoodList, so the next load starts fresh.
    ''' </summary>
    Private Sub CmdResetRet_Click(sender As Object, e As EventArgs) Handles CmdResetRet.Click
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Dim cmd As String
        Dim ErrLevel As Integer
        cmdCalculate.Enabled = True
        cmdLoadData.Enabled = True
        ChkComboInv.Enabled = True
        Me.flxGoodDays.Rows = 1
        Me.flxGoods.Rows = 1
        Me.ChkComboInv.CheckAll()
        cmd = " Delete From #GoodList "
        If ExecuteX(cmd, , 0, , , ErrLevel + 1) < 0 Then GoTo L1
        Me.Cursor = System.Windows.Forms.Cursors.Default
Exit Sub
L1: QueryErrors(False)
    End Sub

    Private Function SqlText(ByVal Value As String) As String
        ' Doubles single quotes for SQL literals. For example, a'b becomes a''b.
        Return Replace(Value, "'", "''")
    End Function

    Private Function CatCodeSql() As String
        ' Parses the category text as an integer in the invariant culture. For example, " 11 "
        ' becomes "11", and non-integer text throws instead of reaching the SQL.
        Return Decimal.Parse(Trim(txtCatCode.Text), System.Globalization.NumberStyles.Integer, System.Globalization.CultureInfo.InvariantCulture).ToString(System.Globalization.CultureInfo.InvariantCulture)
    End Function

    Private Sub txtGoodCode_Leave(sender As Object, e As EventArgs) Handles txtGoodCode.Leave
        Dim dtbGoodName As DataTable
        ' Looks up the name of the exact good code. When nothing matches, the previous name stays.
        dtbGoodName = SelectX(" Select GoodName From Good Where GoodCode= '" & Replace(txtGoodCode.Text, "'", "''") & "'", Nothing, "", True, 0, 200, False, False, 3600)
        If dtbGoodName.Rows.Count > 0 Then
            TxtGoodName.Text = dtbGoodName.Rows(0)("GoodName")
        End If
    End Sub
    ''' <summary>
    ''' Runs a non-query command on either the second (ODBC) connection or the main SqlClient
    ''' connection, opening it first if needed. It returns the rows affected, or a negative code on
    ''' error, and records the error state in the SQLLib globals.
    ''' </summary>
    Function ExecuteX(ByRef cmd As String, Optional ByRef MsgFlag As Boolean = False, Optional ByRef pTimeOut As Integer = 200, Optional ByRef UseSecondCnn As Boolean = False, Optional ByRef cmdMsgFlag As Boolean = True, Optional ByRef ErrLevel As Short = 0, Optional ByRef OwnTrans As IDbTransaction = Nothing) As Integer
        JMPUB.SQLLib.SqlError = 0
        JMPUB.SQLLib.SqlErrorDesc = ""
        Err.Clear()
        On Error GoTo Err_Handler

        Dim cmn2 As System.Data.Odbc.OdbcCommand
        Dim MyDa2 As System.Data.Odbc.OdbcDataAdapter
        Dim Cn2 As System.Data.Odbc.OdbcConnection
        Dim cmn As System.Data.SqlClient.SqlCommand
        Dim MyDa As System.Data.SqlClient.SqlDataAdapter
        Dim Cn As System.Data.SqlClient.SqlConnection

        ' After opening a closed connection, CreateTemporaries is called on it before the command
        ' runs.
        If UseSecondCnn Then
            If MyCn2.State <> ConnectionState.Open Then
                MyCn2.Open()
                Call JMPUB.CreateDoc.CreateTemporaries()
            End If
            Cn2 = MyCn2
            MyDa2 = New System.Data.Odbc.OdbcDataAdapter
            If OwnTrans Is Nothing Then
                cmn2 = New System.Data.Odbc.OdbcCommand(cmd, Cn2)
            Else
                cmn2 = New System.Data.Odbc.OdbcCommand(cmd, Cn2, CType(OwnTrans, System.Data.Odbc.OdbcTransaction))
            End If
            ' The ODBC command always runs with timeout 0, which means no limit, whatever pTimeOut
            ' is.
            cmn2.CommandTimeout = 0
            ExecuteX = cmn2.ExecuteNonQuery
            MyDa2.Dispose()
            cmn2.Dispose()
        Else
            If MyCn.State <> ConnectionState.Open Then
                MyCn.Open()
                Call JMPUB.CreateDoc.CreateTemporaries()
            End If
            Cn = MyCn
            MyDa = New System.Data.SqlClient.SqlDataAdapter
            If OwnTrans Is Nothing Then
                cmn = New System.Data.SqlClient.SqlCommand(cmd, Cn)
            Else
                cmn = New System.Data.SqlClient.SqlCommand(cmd, Cn, CType(OwnTrans, System.Data.SqlClient.SqlTransaction))
            End If
            ' A pTimeOut of 0 or less becomes 0, which means no limit for SqlCommand. Callers in
            ' this form that pass 0 get no limit.
            cmn.CommandTimeout = IIf(pTimeOut > 0, pTimeOut, 0)
            ExecuteX = cmn.ExecuteNonQuery
            cmn.Dispose()
            MyDa.Dispose()
        End If
        JMPUB.SQLLib.SqlError = 0
        Exit Function
Err_Handler:
        ' The default failure result is -2. It is replaced by the ODBC error code, or by the SQL
        ' error number negated: for example, error 208 returns -208.
        JMPUB.SQLLib.SqlError = -1
        JMPUB.SQLLib.SqlErrorDesc = Err.Description
        ExecuteX = -2
        If UseSecondCnn Then
            If Not (MyDa2 Is Nothing Or cmn2 Is Nothing) Then
                MyDa2.Dispose()
                cmn2.Dispose()
            End If
            If TypeOf Err.GetException Is System.Data.Odbc.OdbcException Then
                ExecuteX = CType(Err.GetException, System.Data.Odbc.OdbcException).ErrorCode
            End If
        Else
            If Not (MyDa Is Nothing Or cmn Is Nothing) Then
                MyDa.Dispose()
                cmn.Dispose()
            End If
            If TypeOf Err.GetException Is System.Data.SqlClient.SqlException Then
                ExecuteX = -1 * CType(Err.GetException, System.Data.SqlClient.SqlException).Number
            End If
        End If
        ' When MsgFlag is set, a message box shows the error. cmdMsgFlag adds the command text and
        ' error number to it.
        If MsgFlag Then
            Dim ErMessage As String
            ErMessage = Err.Description & IIf(cmdMsgFlag = False, "", vbCr & vbCr & " Command : " & cmd & vbCr & " Errore Code : " & Err.Number)
            MsgBox(ErMessage, , "Errore in ExecuteX ")
        End If
        ' The error is also pushed onto the shared error stack one level deeper, for the caller's
        ' QueryErrors.
        If CheckAdoErr(Err, ErrLevel + 1, False) = False Then
            If CheckVBErr(ErrLevel + 1) = False Then
                Call PushErr("Unknown Error! ", ErrLevel + 1)
                Call PushErr("", ErrLevel + 1)
            End If
        End If
    End Function
End Class
