' Edits per-person monthly pay amounts stored in P_NCPayDef for a chosen year and month. Load
' fills VSFlexGrid1 with personnel and cboNoe with pay item types. btnLookup_Click passes the
' arguments built by MakingCriteria to P_spNCPayDef and fills VSFlexGrid2, whose hidden columns
' hold the item type and code plus a changed flag and a new-row flag. Cell edits, the F5 bulk fill
' and the Excel import set those flags, and cmdSave_Click calls Save_f, which runs save inside one
' transaction to insert or update the flagged rows. Likesave_Click marks every loaded row as new
' so the same set can be saved under another period, a copy that cmdSave_Click refuses when P_Fish
' already has rows for that period.
Imports JMPUB
Imports C1.Win.C1FlexGrid.Classic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Friend Class frmNCPD1
    Inherits DevExpress.XtraEditors.XtraForm
    ''' <summary>
    ''' Set True only at the end of load, so the option-button handlers ignore CheckedChanged events
    ''' raised while the form is still being set up.
    ''' </summary>
    Public LoadedForm As Boolean
    Dim Status As Boolean
    ''' <summary>
    ''' True from Likesave_Click until a successful save or newButton_Click; while it is set,
    ''' cmdSave_Click checks the target period before saving.
    ''' </summary>
    Dim CreatSameflg As Boolean
    Dim SavedOrNot As Boolean
    ''' <summary>
    ''' Year and month the rows were loaded for, captured by Likesave_Click and compared in
    ''' cmdSave_Click against the target period.
    ''' </summary>
    Dim CurMnth_, CurYr_ As Short
    ''' <summary>
    ''' Column indices in VSFlexGrid2; save reads columns 1, 3, 5, 6 and 7 by literal number, and
    ''' these match the constants.
    ''' </summary>
    Const clPCode As Short = 1
    Const clInAmount As Short = 3
    Const clDescR As Short = 5
    Const clPDType As Short = 6
    Const clPDCode As Short = 7
    ''' <summary>
    ''' The changed and new-flag columns hold 1 or 0; save acts only on rows whose changed column is
    ''' 1 and uses the new flag to choose between insert and update.
    ''' </summary>
    Const clchanged As Short = 8
    Const clnewFlag As Short = 9
    ''' <summary>
    ''' True while there are unsaved edits; exit, lookup and new ask before discarding them.
    ''' </summary>
    Dim changed As Boolean
    Dim UserAcR As Pub1.typAccess
    ''' <summary>
    ''' Reused: it holds the personnel list at load, then the item list bound to cboNoe, then the
    ''' lookup result. Reassigning it later does not change the table cboNoe is already bound to.
    ''' </summary>
    Dim adoPrimaryRS As DataTable = New DataTable
    ''' <summary>
    ''' Set by MakingCriteria: True when the selected VSFlexGrid1 row is the "000000" row for all
    ''' persons.
    ''' </summary>
    Dim AllFlag As Boolean
    Dim rsFish As DataTable
    ''' <summary>
    ''' Returns False, with nothing written, when write access is missing, when save reports a
    ''' failure (after rollback) or on any runtime error. On success it commits, ends copy mode and
    ''' clears the changed state.
    ''' </summary>
    Function Save_f() As Boolean
        On Error GoTo err_
        Dim OwnTrans As SqlClient.SqlTransaction
        If UserAcR.IsWrite = False Then
            eMsg(enmMssg.NoWriteAccess)
            Exit Function
        End If
        Save_f = False
        ' Every statement in save receives this transaction, so either all flagged rows are
        ' written or none are.
        OwnTrans = MyCn.BeginTransaction
        If save(OwnTrans) = False Then
            OwnTrans.Rollback()
            Msg(enmMssg.SaveNotComplete)
            cmdSave.Enabled = True
            Exit Function
        End If
        OwnTrans.Commit()
        CreatSameflg = False
        Msg(enmMssg.SaveComplete)

        cmdSave.Enabled = False
        Likesave.Enabled = False
        changed = False
        Save_f = True
        Exit Function
' The error text is read before On Error GoTo -1 clears Err; Resume Next keeps a failing rollback
' from re-entering the handler.
err_:
        Dim ErrDesc As String = Err.Description
        On Error GoTo -1
        On Error Resume Next
        If Not OwnTrans Is Nothing Then
            OwnTrans.Rollback()
            OwnTrans.Dispose()
        End If
        MsgBox("Error in function Save_f error is " & ErrDesc, , "خطا")
    End Function

    ''' <summary>
    ''' Walks VSFlexGrid2 from row 1, because row 0 is the header, and builds one statement per row
    ''' whose changed flag is 1. If ExecuteX returns a negative value it jumps to error_happened and
    ''' returns False with the flags unchanged, so a retry sends the same rows. The flags are
    ''' cleared in a second pass only after every statement has succeeded.
    ''' </summary>
    Public Function save(ByVal OwnTrans As System.Data.IDbTransaction) As Boolean
        Dim i As Short
        Dim strSQL As String
        Dim NewCnt As Short
        Dim EditCnt As Short
        NewCnt = 0 : EditCnt = 0
        save = False
        For i = 1 To VSFlexGrid2.Rows - 1
            If VSFlexGrid2.get_TextMatrix(i, clchanged) = 1 Then
                If VSFlexGrid2.get_TextMatrix(i, clnewFlag) = 1 Then
                    ' The month stored is SelectedIndex + 1, so index 0 becomes month 1, and
                    ' ACAmount is always 0. Val turns the amount text into a number, so "1500abc"
                    ' gives 1500 and an empty cell gives 0. Quotes in the description are doubled.
                    strSQL = "Insert into P_NCPayDef (yeeaar,moonth,PCode,PDType,PDCode,InAmount,ACAmount,DescR  )  values(" & CShort(txtYear.Text) & " , " & cboMonth.SelectedIndex + 1 & " , " & VSFlexGrid2.get_TextMatrix(i, 1) & " , " & VSFlexGrid2.get_TextMatrix(i, 6) & " , " & VSFlexGrid2.get_TextMatrix(i, 7) & " , " & Val(VSFlexGrid2.get_TextMatrix(i, 3)) & " , 0 , '" & Replace(VSFlexGrid2.get_TextMatrix(i, 5), "'", "''") & "')"
                    NewCnt = NewCnt + 1
                Else
                    ' The row is matched on person, year, month, item type and item code, and only
                    ' InAmount and DescR are changed.
                    strSQL = "update P_NCPayDef set InAmount = " & Val(VSFlexGrid2.get_TextMatrix(i, 3)) & " ,DescR = '" & Replace(VSFlexGrid2.get_TextMatrix(i, 5), "'", "''") & "' where  PCode = " & VSFlexGrid2.get_TextMatrix(i, 1) & "and Yeeaar = " & CShort(txtYear.Text) & "and moonth = " & cboMonth.SelectedIndex + 1 & " and PDType = " & VSFlexGrid2.get_TextMatrix(i, 6) & " and PDCode = " & VSFlexGrid2.get_TextMatrix(i, 7)
                    EditCnt = EditCnt + 1
                End If
                If SQLLib.ExecuteX(strSQL, False, 200, False, True, 0, OwnTrans) < 0 Then GoTo error_happened
            End If
        Next i
        ' Clearing both flags after success means the next save sends only rows edited afterwards.
        For i = 1 To VSFlexGrid2.Rows - 1
            If VSFlexGrid2.get_TextMatrix(i, clchanged) = 1 Then
                VSFlexGrid2.set_TextMatrix(i, clchanged, CStr(0))
                VSFlexGrid2.set_TextMatrix(i, clnewFlag, CStr(0))
            End If
        Next i
        save = True
        Exit Function
error_happened:
    End Function

    Private Sub cboMonth_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboMonth.Leave

    End Sub

    ''' <summary>
    ''' Asks before closing only when there are unsaved edits.
    ''' </summary>
    Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click
        Dim answer As MsgBoxResult
        If changed = True Then
            answer = Msg("آيا از تغييرات صرفنظر شود؟         ", MsgBoxStyle.YesNo)
            If (answer = MsgBoxResult.Yes) Then
                changed = False
                Me.Close()
            Else
                Exit Sub
            End If
        Else
            changed = False
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' In copy mode it rejects the save when the target year and month equal the source period
    ''' recorded by Likesave_Click. For example, copying month 3 of 1400 and saving without changing
    ''' either field shows the warning. It also rejects the save when P_Fish has any rows for the
    ''' target period.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSave.Click
        If UserAcR.IsWrite = False Then
            eMsg(enmMssg.NoWriteAccess)
            Exit Sub
        End If
        SavedOrNot = False
        If CreatSameflg = True Then
            If CurMnth_ = cboMonth.SelectedIndex + 1 And CurYr_ = CDbl(txtYear.Text) Then
                MsgBox("براي ثبت مشابه سال يا ماه را عوض كنيد", 48)
                If txtYear.Enabled = True Then txtYear.Focus()
                Exit Sub
            End If
            Dim X As DataTable
            X = UseX("PF40_V1")
            cond = " Yeeaar = " & CShort(txtYear.Text) & " And Moonth = " & Str(cboMonth.SelectedIndex + 1)
            rsFish = UseX("P_Fish", cond)
            If rsFish.Rows.Count > 0 Then
                Msg("براي اين ماه حقوق محاسبه شده است.ايجاد مشابه ممكن نيست", MsgBoxStyle.Exclamation)
                If txtYear.Enabled = True Then txtYear.Focus()
                Exit Sub
            End If
        End If
        ' Disabled while Save_f runs so the click cannot start a second save; both buttons are
        ' enabled again afterwards whatever the outcome.
        cmdSave.Enabled = False
        If Save_f() = True Then
            SavedOrNot = True
        Else
            SavedOrNot = False
        End If
        cmdSave.Enabled = True
        Likesave.Enabled = True
    End Sub
    Private Sub frmNCPD1_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim I, T As Short
        Dim S As String
        Dim k As Short
        Dim A As DataTable
        ' Access rights are read before any other step; lookup needs IsRead and both save paths
        ' need IsWrite.
        UserAcR = UserAccess.AccessRight(MyUserCode, objConnect.SystemCode, 862)
        On Error GoTo err
        Status = True
        CreatSameflg = False
        FillUpMonthCombo()
        cboMonth.SelectedIndex = 0
        ' The default year comes from characters 1–4 of curDate. If P_Constant has a row, its
        ' CYear and its 1-based LastMonth (minus 1 for the index) replace the defaults; otherwise
        ' the month comes from characters 6–7 of curDate.
        S = curDate
        k = Mid(S, 1, 4)
        txtYear.Text = CStr(k)
        A = UseX("P_Constant")
        If A.Rows.Count > 0 Then
            txtYear.Text = A.Rows(0)("CYear")
            cboMonth.SelectedIndex = A.Rows(0)("LastMonth") - 1
        Else
            cboMonth.SelectedIndex = Val(Mid(JMPUB.Pub1.curDate, 6, 2)) - 1
        End If
        ' Any month outside 1–12 falls back to the first entry.
        If cboMonth.SelectedIndex < 0 Or cboMonth.SelectedIndex > 11 Then
            cboMonth.SelectedIndex = 0
        End If

        ' Row 1 is a fixed entry for all persons with code "000000", which MakingCriteria sends as
        ' default; real personnel start at row 2 and are numbered from 1 in column 0.
        VSFlexGrid1.set_Cell(0, 1, 0, 1, 0, "0")
        VSFlexGrid1.set_Cell(0, 1, 1, 1, 1, "000000")
        VSFlexGrid1.set_Cell(0, 1, 2, 1, 2, "-- همه افراد --")
        VSFlexGrid1.set_Cell(0, 1, 3, 1, 3, "-- همه افراد --")

        adoPrimaryRS.Load(JMPUB.SQLLib.ExecuteWithRows("P_spPersonel_All"))
        I = 2
        VSFlexGrid1.Rows = adoPrimaryRS.Rows.Count + 2
        For Each RS_Row As DataRow In adoPrimaryRS.Rows
            For T = 1 To VSFlexGrid1.Cols - 1
                ' Each grid column that has a key is filled from the record field named by that
                ' key.
                If Not IsDBNull(VSFlexGrid1.get_ColKey(T)) Then
                    S = RS_Row(Trim(VSFlexGrid1.get_ColKey(T)))
                    VSFlexGrid1.set_Cell(0, I, T, I, T, S)
                End If
            Next T
            S = CStr(I - 1)
            VSFlexGrid1.set_Cell(0, I, 0, I, 0, S)
            I = I + 1
        Next RS_Row
        ' At first cboNoe lists items with PDType 1 and PayType 2; the option buttons later
        ' replace this list.
        adoPrimaryRS = JMPUB.SQLLib.SelectX(SqlStr:="SELECT * FROM P_NCPayDefId WHERE [PDType] = 1 And PayType = 2 ")
        cboNoe.DataSource = adoPrimaryRS
        cboNoe.DisplayMember = "PDDesc"
        cboNoe.ValueMember = "PDCode"

        VSFlexGrid2.set_ColHidden(6, True)
        VSFlexGrid2.set_ColHidden(7, True)
        VSFlexGrid2.set_MergeCol(1, True)
        VSFlexGrid2.set_MergeCol(2, True)
        cmdSave.Enabled = False
        Likesave.Enabled = False
        changed = False
        VSFlexGrid2.set_ColHidden(clchanged, True)
        VSFlexGrid2.set_ColHidden(clPDType, True)
        VSFlexGrid2.set_ColHidden(clPDCode, True)
        VSFlexGrid2.set_ColHidden(clnewFlag, True)
        LoadedForm = True
        Tools.CFP(Me)
L0:
        Exit Sub
err:
        Dim M As String
        M = "Error in function Form_Load error is " & Err.Description
        MsgBox(M, , "خطا")
        Resume L0
    End Sub

    ''' <summary>
    ''' Needs read access and discards unsaved edits only after confirmation. The period and filter
    ''' controls stay locked while the result is shown, so edits and saves apply to the period on
    ''' screen, until newButton_Click or Likesave_Click unlocks them. Each result field is copied
    ''' into the VSFlexGrid2 column whose key names it; a null becomes 0 in amount column 3 and an
    ''' empty string elsewhere. The total of visible amounts is then shown.
    ''' </summary>
    Private Sub btnLookup_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnLookup.Click
        ' variable declaration
        Dim i As Integer
        Dim SQL As String
        Dim T As Short
        Dim S As String
        Dim M As String
        Dim k As Integer
        Dim rowTotal As Double
        Dim answer As MsgBoxResult

        On Error GoTo err
        If UserAcR.IsRead = False Then
            eMsg(enmMssg.PermissionDenied)
            Exit Sub
        End If
        Application.DoEvents()
        If changed = True Then
            answer = Msg("آيا از تغييرات صرفنظر شود؟         ", MsgBoxStyle.YesNo)
            If (answer <> MsgBoxResult.Yes) Then
                Exit Sub
            Else
                changed = False
            End If
        End If
        Likesave.Enabled = True
        txtYear.Enabled = False
        cboMonth.Enabled = False
        cboNoe.Enabled = False
        Option1.Enabled = False
        Option2.Enabled = False
        VSFlexGrid2.Rows = 1
        SQL = MakingCriteria()
        Application.DoEvents()
        adoPrimaryRS = JMPUB.SQLLib.SelectX(SqlStr:="P_spNCPayDef " & SQL)
        i = adoPrimaryRS.Rows.Count
        i = 1
        VSFlexGrid2.Rows = adoPrimaryRS.Rows.Count + 1
        Application.DoEvents()
        For Each RS_Row As DataRow In adoPrimaryRS.Rows
            For T = 1 To VSFlexGrid2.Cols - 1
                If Not IsDBNull(VSFlexGrid2.get_ColKey(T)) Then
                    S = IIf(IsDBNull(RS_Row(Trim(VSFlexGrid2.get_ColKey(T)))), IIf(T = 3, 0, ""), RS_Row(Trim(VSFlexGrid2.get_ColKey(T))))
                    VSFlexGrid2.set_Cell(0, i, T, i, T, S)
                End If
            Next T
            S = CStr(i)
            VSFlexGrid2.set_Cell(0, i, 0, i, 0, S)
            i = i + 1
        Next RS_Row

        ' Column 4 is visible only when no item type is selected.
        If cboNoe.Text = "" Then
            VSFlexGrid2.set_ColHidden(4, False)
        Else
            VSFlexGrid2.set_ColHidden(4, True)
        End If
        ' Only rows that are not hidden count toward the total, and blank amounts add 0 through
        ' Val.
        rowTotal = 0
        Application.DoEvents()
        For k = 1 To VSFlexGrid2.Rows - 1
            If VSFlexGrid2.get_RowHidden(k) = False Then rowTotal = rowTotal + Val(VSFlexGrid2.get_TextMatrix(k, 3))
        Next
        txtSumAmount.Text = Tools.LPriceFormat(Str(rowTotal))
L0:
        Exit Sub
err:
        M = "Error in function btnLookup_Click error is " & Err.Description
        MsgBox(M, , "خطا")
        Resume L0
    End Sub

    ''' <summary>
    ''' Builds the argument list in this order: year, month, 0 for Option1 or 1 for Option2,
    ''' selected item code or default, person code or default, and 1 or 0 for chkExist. For example,
    ''' year 1400, the third month, Option2, no item type, the all-persons row and chkExist
    ''' unchecked give "1400,3,1, default , default, 0". On an error it shows a message and returns
    ''' the text built so far.
    ''' </summary>
    Public Function MakingCriteria() As String


        On Error GoTo err
        MakingCriteria = CType(CStr(CShort(txtYear.Text)) & "," & CStr(cboMonth.SelectedIndex + 1) & ",", String) & CType(IIf(Option1.Checked = True, 0, 1), String)
        MakingCriteria = MakingCriteria & ", " & CType(IIf(cboNoe.Text <> "", cboNoe.SelectedValue, "default"), String)
        If VSFlexGrid1.get_ValueMatrix(VSFlexGrid1.Row, 1) <> "000000" Then
            AllFlag = False
            MakingCriteria = MakingCriteria & " ," & VSFlexGrid1.get_ValueMatrix(VSFlexGrid1.Row, 1)
        Else
            AllFlag = True
            MakingCriteria = MakingCriteria & " , default"
        End If
        MakingCriteria = MakingCriteria & CType(IIf(chkExist.CheckState = System.Windows.Forms.CheckState.Checked, ", 1", ", 0"), String)

L0:
        Exit Function
err:
        Dim M As String
        M = "Error in function MakingCriteria error is " & Err.Description
        MsgBox(M, , "خطا")
        Resume L0
    End Function

    ''' <summary>
    ''' Sets both flags on every row so that save inserts the whole set, records the current period
    ''' as the source, and unlocks the period controls so another period can be chosen.
    ''' </summary>
    Private Sub Likesave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Likesave.Click
        Dim i As Integer

        For i = 1 To VSFlexGrid2.Rows - 1
            VSFlexGrid2.set_TextMatrix(i, clnewFlag, 1)
            VSFlexGrid2.set_TextMatrix(i, clchanged, 1)
        Next
        cboMonth.Enabled = True
        CurMnth_ = cboMonth.SelectedIndex + 1
        CurYr_ = CType(txtYear.Text, Short)
        cboNoe.Enabled = True
        Option1.Enabled = True
        Option2.Enabled = True
        txtYear.Enabled = True

        Likesave.Enabled = False
        cmdSave.Enabled = True
        CreatSameflg = True
    End Sub

    ''' <summary>
    ''' Clears the result and unlocks the controls, which also ends copy mode.
    ''' </summary>
    Private Sub newButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles newButton.Click
        Dim answer As MsgBoxResult
        If changed = True Then
            answer = Msg("آيا از تغييرات صرفنظر شود؟         ", MsgBoxStyle.YesNo)

            If (answer <> MsgBoxResult.Yes) Then
                Exit Sub
            End If
            changed = False
        End If
        cboMonth.Enabled = True
        cboNoe.Enabled = True
        Option1.Enabled = True
        Option2.Enabled = True
        txtYear.Enabled = True
        VSFlexGrid2.Rows = 1
        txtSumAmount.Text = CStr(0)
        CreatSameflg = False
    End Sub

    ''' <summary>
    ''' Option1 lists PDType 0 items and Option2 lists PDType 1 items. Setting SelectedIndex to -1
    ''' empties the combo text, so MakingCriteria sends default for the item code.
    ''' </summary>
    Private Sub Option1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Option1.CheckedChanged
        If LoadedForm = False Then Exit Sub
        If eventSender.Checked Then
            adoPrimaryRS = JMPUB.SQLLib.SelectX(SqlStr:="SELECT * FROM P_NCPayDefId WHERE [PDType] = 0  ")
            cboNoe.DataSource = adoPrimaryRS
            cboNoe.SelectedIndex = -1
        End If
    End Sub

    Private Sub Option2_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Option2.CheckedChanged
        If LoadedForm = False Then Exit Sub
        If eventSender.Checked Then

            adoPrimaryRS = JMPUB.SQLLib.SelectX(SqlStr:="SELECT * FROM P_NCPayDefId WHERE [PDType] = 1 ")
            cboNoe.DataSource = adoPrimaryRS
            cboNoe.SelectedIndex = -1
        End If
    End Sub
    ''' <summary>
    ''' Fills twelve entries in order; an entry's index plus one is the month number stored and
    ''' queried.
    ''' </summary>
    Public Sub FillUpMonthCombo()
        cboMonth.Items.Insert(0, "فروردين")
        cboMonth.Items.Insert(1, "ارديبهشت")
        cboMonth.Items.Insert(2, "خرداد")
        cboMonth.Items.Insert(3, "تير")
        cboMonth.Items.Insert(4, "مرداد")
        cboMonth.Items.Insert(5, "شهريور")
        cboMonth.Items.Insert(6, "مهر")
        cboMonth.Items.Insert(7, "آبان")
        cboMonth.Items.Insert(8, "آذر")
        cboMonth.Items.Insert(9, "دي")
        cboMonth.Items.Insert(10, "بهمن")
        cboMonth.Items.Insert(11, "اسفند")
    End Sub

    ''' <summary>
    ''' Flags the edited row so save writes it. When the amount column was edited, it recomputes the
    ''' total over visible rows. KeyDown also calls it directly after setting a cell.
    ''' </summary>
    Private Sub VSFlexGrid2_AfterEdit(ByVal sender As Object, ByVal eventArgs As C1.Win.C1FlexGrid.RowColEventArgs) Handles VSFlexGrid2.AfterEdit
        Dim i As Short
        Dim TotalRow As Double


        changed = True
        VSFlexGrid2.set_TextMatrix(eventArgs.Row, clchanged, 1)
        If eventArgs.Col = clInAmount Then
            TotalRow = 0
            For i = 1 To VSFlexGrid2.Rows - 1
                If VSFlexGrid2.get_RowHidden(i) = False Then TotalRow = TotalRow + Val(VSFlexGrid2.get_TextMatrix(i, clInAmount))
            Next i
            txtSumAmount.Text = VB6.Format(Str(TotalRow), "###,###,###,###")
        End If
        cmdSave.Enabled = True

    End Sub

    ''' <summary>
    ''' Only the amount and description columns can be edited; moving to any other column turns
    ''' editing off.
    ''' </summary>
    Private Sub VSFlexGrid2_AfterRowColChange(ByVal sender As Object, ByVal eventArgs As C1.Win.C1FlexGrid.RangeEventArgs) Handles VSFlexGrid2.AfterRowColChange
        On Error GoTo err
        Select Case eventArgs.NewRange.c1
            Case clInAmount, clDescR
                VSFlexGrid2.Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDKbdMouse
            Case Else
                VSFlexGrid2.Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDNone
        End Select
L0:
        Exit Sub
err:
        Dim M As String
        M = "Error in function VSFlexGrid2_AfterRowColChange error is " & Err.Description
        MsgBox(M, , "خطا")
        Resume L0
    End Sub

    ''' <summary>
    ''' Cancels the edit when P_Fish already has a row for this person in the selected year and
    ''' month.
    ''' </summary>
    Private Sub VSFlexGrid2_BeforeEdit(ByVal sender As Object, ByVal eventArgs As C1.Win.C1FlexGrid.RowColEventArgs) Handles VSFlexGrid2.BeforeEdit
        If VSFlexGrid2.get_TextMatrix(eventArgs.Row, clPCode) <> "" Then
            rsFish = UseX("P_Fish", "pcode = " & VSFlexGrid2.get_TextMatrix(eventArgs.Row, clPCode) & " And Yeeaar = " & CShort(txtYear.Text) & " AND Moonth = " & cboMonth.SelectedIndex + 1)
            If rsFish.Rows.Count > 0 Then
                eventArgs.Cancel = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' F5 writes one amount into every visible row, then calls AfterEdit for each so the row is
    ''' flagged and the total updated.
    ''' </summary>
    Private Sub VSFlexGrid2_KeyDown(ByVal sender As Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles VSFlexGrid2.KeyDown
        Dim i, X As Integer

        If eventArgs.KeyCode = System.Windows.Forms.Keys.F5 Then
            'اصلاح عمومي مبلغ حقوق    
            X = Val(InputBox("... مبلغ را وارد كنيد ", "ورود يك مبلغ براي همه", "0"))
            If X < 0 Then Exit Sub
            ' 36 + 256 is a question icon with Yes/No buttons and No as the default button.
            If MsgBox(" براي همه مبلغ" & Str(X) & "منظور شود ؟", 36 + 256) <> MsgBoxResult.Yes Then Exit Sub
            For i = 1 To VSFlexGrid2.Rows - 1
                If VSFlexGrid2.get_RowHidden(i) = False Then
                    System.Windows.Forms.Application.DoEvents()
                    VSFlexGrid2.set_TextMatrix(i, clInAmount, CStr(X))
                    System.Windows.Forms.Application.DoEvents()
                    VSFlexGrid2_AfterEdit(VSFlexGrid2, New C1.Win.C1FlexGrid.RowColEventArgs(i, clInAmount))
                End If
            Next i
        End If
    End Sub

    ''' <summary>
    ''' Loads the first sheet twice and treats its first column as the person code and its second as
    ''' the amount. For each data row it adds up the amounts of all rows with the same code, so
    ''' codes 101 with 500 and 101 with 300 give 800. It then writes that total into the VSFlexGrid2
    ''' row whose column 1 matches the code and sets that row's changed flag. Codes with no matching
    ''' row are skipped.
    ''' </summary>
    Private Sub ImpExcel_Click(sender As Object, e As EventArgs) Handles ImpExcel.Click
        Dim i As Integer
        Dim PathFile As String = ""
        Dim strPCode As String = ""
        Dim strNumFish As String = ""
        Dim ErrCode As Integer

        Err.Clear()
        On Error GoTo err
        If (MsgBox("از شیت اول فقط دو ستون اول که اولی کد و دومی مقدار  میباشد اطلاعات استخراج می گردد در صورت کد تکراری جمع اعمال می شود آیا انتقال شروع شود ؟", vbYesNo, "توجه") = vbNo) Then Exit Sub

        If Not (OpenFileDialogExcel.ShowDialog = Windows.Forms.DialogResult.OK) Then Exit Sub
        PathFile = OpenFileDialogExcel.FileName
        Dim denoshan As C1FlexGridClassic = New C1FlexGridClassic()
        Dim riz_ As C1FlexGridClassic = New C1FlexGridClassic()

        ' Only the first sheet name (i = 1) is loaded; later sheets are counted but ignored.
        For Each SheetExcel As String In VSFlexGrid2.LoadExcelSheetNames(PathFile)
            i += 1
            denoshan.FixedCols = 0
            denoshan.FixedRows = 1
            riz_.FixedCols = 0
            riz_.FixedRows = 1
            If i = 1 Then
                denoshan.LoadExcel(PathFile, SheetExcel)
                riz_.LoadExcel(PathFile, SheetExcel)
            End If
        Next

        denoshan.AllowFiltering = True
        riz_.Cols = denoshan.Cols

        Dim find As Integer
        Dim tot As Double
        Dim p, c As Integer

        ' Redraw stays off during the loop and is restored both at the end and in the error
        ' handler.
        VSFlexGrid2.Redraw = RedrawSettings.flexRDNone

        For p = 1 To denoshan.Rows - 1
            tot = 0
            For c = 1 To riz_.Rows - 1
                If denoshan(p, 0) = riz_(c, 0) Then tot += riz_.get_ValueMatrix(c, 1) ' وقتی کد پیدا شد مجموع میگیره
            Next
            ' Searches column 1 from row 1 and returns a negative value when the code is not
            ' found, so row 0 is never updated.
            find = VSFlexGrid2.FindRow(denoshan.get_TextMatrix(p, 0), 1, 1)

            If find > 0 Then
                VSFlexGrid2.StartEditing(find, clInAmount)
                VSFlexGrid2(find, clInAmount) = tot
                ' Column 8 is the changed flag, so save sends this row as an update unless
                ' Likesave_Click has also marked it new.
                VSFlexGrid2.set_TextMatrix(find, 8, 1)
                VSFlexGrid2.FinishEditing(True)
            End If
        Next p
        tot = 0
        For c = 1 To VSFlexGrid2.Rows - 1
            If VSFlexGrid2.get_RowHidden(c) = False Then tot = tot + VSFlexGrid2.get_ValueMatrix(c, clInAmount)
        Next c
        VSFlexGrid2.Redraw = RedrawSettings.flexRDDirect
        txtSumAmount.Text = Tools.LPriceFormat(Str(tot))

        denoshan.Dispose()
        riz_.Dispose()

        Exit Sub
' Restores redraw, disposes both work grids, reports the error through SQLLib, and stores any
' pending PossibleErrors before clearing them.
err:
        VSFlexGrid2.Redraw = RedrawSettings.flexRDDirect
        If Not denoshan Is Nothing Then denoshan.Dispose()
        If Not riz_ Is Nothing Then riz_.Dispose()
        If Not SQLLib.CheckAdoErr(Err, ErrCode, False) Then
            If Not SQLLib.CheckVBErr(ErrCode) Then
                If Trim(strPCode) <> "" Then
                    SQLLib.PushErr("Load Excell: ! ", strPCode & " کد پرسنلی دارای مقادیر نا صحیح می باشد   ")
                Else
                    If Trim(strNumFish) <> "" Then
                        SQLLib.PushErr("Load Excell: ! ", strNumFish & " کد پرسنلی موجود نیست   ")
                    Else
                        SQLLib.PushErr("Load Excell: ! ", " خطا نا مشخص فایل اکسل چک شود")
                    End If
                End If
            End If
        End If
        If PossibleErrors <> "" Then
            JMPUB.SQLLib.StoreArray(JMPUB.Pub1.MyCn, JMPUB.Pub1.PossibleErrors)
            JMPUB.Pub1.PossibleErrors = ""
        End If
        SQLLib.PushErr("Load Excell: !: Can't Complete The Operations!", ErrCode)

    End Sub
End Class
