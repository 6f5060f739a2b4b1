' Maintains each person's usual pay or deduction rows in P_NCPayDefUsual for one chosen definition
' code. Personnel are listed in VSFlexGrid1 and the matching rows in VSflexGrid2. Load fills the
' personnel grid and the definition combo. btnLookup_Click builds a filter through MakingCriteria,
' reads P_vwNCPDUsual and shows or hides columns from the definition's PayType and RemainType.
' Edits flag rows in a hidden column, and Save_f writes every flagged row in one transaction
' through save; new and modified rows go through frmP_NCPDUsualNewMod, which receives VSflexGrid2
' itself.
Option Strict Off
Option Explicit On
Imports JMPUB
Imports JMPUB.Pub1
Imports C1.Win.C1FlexGrid.Classic
Friend Class frmP_NCPDUsual
	Inherits DevExpress.XtraEditors.XtraForm
    ''' <summary>
    ''' Column indexes of VSflexGrid2. cmdModify_Click and cmdNew_Click use the literals 1, 4, 5, 8
    ''' and 11 for clPCode, clPDType, clPDCode, cltotAmount and clIDNC, so moving a column means
    ''' changing both places.
    ''' </summary>
    Const clPCode As Short = 1
    Const fullName As Short = 2
    Const clInAmount As Short = 3
    Const clPDType As Short = 4
    Const clPDCode As Short = 5
    Const clchanged As Short = 6
    Const clnewFlag As Short = 7
    Const cltotAmount As Short = 8
    Const cltotPay As Short = 9
    Const clActiveFlag As Short = 10
    Const clIDNC As Short = 11
    ''' <summary>
    ''' True once any cell of VSflexGrid2 has been edited and not yet saved; Exit and Lookup ask to
    ''' save while it is set.
    ''' </summary>
    Dim changed As Boolean
    Dim UserAcR As Pub1.typAccess
	''' <summary>
	''' Reused: it holds personnel rows during Load, then definitions for the combo, then the lookup
	''' result.
	''' </summary>
	Dim adoPrimaryRS As New DataTable
	Dim AllFlag As Boolean
	''' <summary>
	''' Definitions for the current radio choice; btnLookup_Click looks up the combo's code here, so
	''' it must match what cboNoe is bound to.
	''' </summary>
	Dim rsPDType As DataTable
	''' <summary>
	''' Returns False on any failure. On success the grid and Save button are disabled until the
	''' next lookup or edit.
	''' </summary>
	Function Save_f() As Boolean
		On Error GoTo Save_Err
		Save_f = False
		Dim TRANSCT As SqlClient.SqlTransaction = MyCn.BeginTransaction()
		If Not save(TRANSCT) Then
			TRANSCT.Rollback()
			Call Message.Msg(2)
			cmdSave.Enabled = True
			Exit Function
		End If
		TRANSCT.Commit()
		Call Message.Msg(1)
		VSflexGrid2.Enabled = False
		cmdSave.Enabled = False
		changed = False
		Save_f = True
		Exit Function
Save_Err: 
	End Function
    ''' <summary>
    ''' Walks data rows from 1, skipping the header row 0, and sends only rows whose hidden changed
    ''' column is 1. A failing statement returns False so Save_f rolls the whole batch back.
    ''' </summary>
    Public Function save(ByVal Owntrans As IDbTransaction) As Boolean
        On Error GoTo err_save

        save = False
        Dim QStr As String
        Dim i As Short
        For i = 1 To VSflexGrid2.Rows - 1
            If VSflexGrid2.TextMatrix(i, clchanged) = 1 Then
                ' Rows with newFlag 1 are inserted. Val turns blank or non-numeric cells into 0,
                ' and the ActiveFlag cell text is converted to a Boolean and written as 1 or 0.
                If VSflexGrid2.TextMatrix(i, clnewFlag) = 1 Then
                    QStr = "Insert into P_NCPayDefUsual (PCode,PDType,PDCode,InAmount,totAmount,totPay,ActiveFlag) " _
                    & " values(" & Val(VSflexGrid2.TextMatrix(i, clPCode)) & " , " & _
                     Val(VSflexGrid2.TextMatrix(i, clPDType)) & " , " & _
                     Val(VSflexGrid2.TextMatrix(i, clPDCode)) & " , " & _
                     Val(VSflexGrid2.TextMatrix(i, clInAmount)) & " , " & _
                     Val(VSflexGrid2.TextMatrix(i, cltotAmount)) & " , " & _
                     Val(VSflexGrid2.TextMatrix(i, cltotPay)) & " , " & _
                      IIf(VSflexGrid2.TextMatrix(i, clActiveFlag), 1, 0) & " )"
                Else
                    ' Existing rows are found by idNC.
                    QStr = "update P_NCPayDefUsual set InAmount = " & Val(VSflexGrid2.TextMatrix(i, clInAmount)) & " , totAmount = " & Val(VSflexGrid2.TextMatrix(i, cltotAmount)) & " , totPay = " & Val(VSflexGrid2.TextMatrix(i, cltotPay)) & " , ActiveFlag = " & (IIf(VSflexGrid2.TextMatrix(i, clActiveFlag), 1, 0)) & " where " _
                    & " idNC = " & Val(VSflexGrid2.TextMatrix(i, clIDNC))

                End If

                ' A negative result from ExecuteX is treated as failure and jumps to the error
                ' exit, leaving save False.
                If SQLLib.ExecuteX(QStr, , , , , , Owntrans) < 0 Then GoTo err_save
            End If
        Next

        save = True

        Exit Function
err_save:

        Exit Function
    End Function

    ''' <summary>
    ''' Changing the definition code brings back the remain filter that btnLookup_Click may have
    ''' hidden.
    ''' </summary>
    Private Sub cboNoe_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboNoe.TextChanged
        chkRemain.Visible = True
    End Sub

    Private Sub Check1_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Check1.CheckStateChanged


        ' Checking enables the date range and fills it from the first day of the financial year up
        ' to the current date. Unchecking restores the empty input mask, and MakingCriteria then
        ' adds no date filter.
        If Check1.CheckState = 1 Then
            FromDate.Enabled = True
            ToDate.Enabled = True
            FromDate.Text = Trim(Pub1.objYear.Financyear) & "/01/01"
            ToDate.Text = Pub1.curDate

        Else
            FromDate.Text = "____/__/__"
            ToDate.Text = "____/__/__"
            FromDate.Enabled = False
            ToDate.Enabled = False
        End If

    End Sub

    Private Sub cmdDel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDel.Click
        On Error GoTo Delete_Err
        If Not UserAcR.IsDel Then
            Call Message.Msg(".اجازه حذف نداريد") : Exit Sub
        End If

        Dim lngI As Integer, rownumber As Short
        Dim QStr As String

        ' An idNC of 0 or less, as on an empty cell, means nothing is deleted.
        lngI = Val(VSflexGrid2.TextMatrix(VSflexGrid2.Row, clIDNC))
        If lngI <= 0 Then Exit Sub

        If MsgBox("قلم اطلاعاتي با كد" & lngI & "حذف گردد؟", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub
        ' The delete runs at once, outside any transaction, and does not wait for Save.
        QStr = "Delete from P_NCPayDefUsual where idNC = " & lngI

        rownumber = SQLLib.ExecuteX(QStr)
        ' When no database row is affected, control falls into Delete_Err, so the user sees the
        ' same failure message as for an error.
        If rownumber > 0 Then
            VSflexGrid2.RemoveItem((VSflexGrid2.Row))
            Exit Sub
        End If

Delete_Err:
        Call Message.Msg(".حذف امكان پذير نيست")

    End Sub

    Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click
        ' Answering No closes and discards the edits. Yes closes only if the save succeeds, and
        ' Cancel keeps the form open.
        If changed Then
            Dim response As MsgBoxResult = Message.Msg("آيا تغييرات ذخيره شوند؟                    ", MsgBoxStyle.YesNoCancel)
            If (response = MsgBoxResult.Cancel) Then
                Exit Sub
            ElseIf response = MsgBoxResult.Yes Then
                If Not Save_f Then Exit Sub
            End If
        End If
        Close()
    End Sub


    Private Sub cmdExport_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExport.Click
        VSflexGrid2.PrintGrid("Test", True)
    End Sub

    Private Sub cmdModify_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdModify.Click
        If Not UserAcR.IsMod Then
            Call Message.Msg(".اجازه اصلاح نداريد") : Exit Sub
        End If

        Dim RowNumber As Short = Val(VSflexGrid2.Row)
        Dim myCol As Short = Val(VSflexGrid2.Col)
        ' Requires a person code in column 1 (clPCode), so the header row or an empty row does
        ' nothing.
        If Val(VSflexGrid2.TextMatrix(RowNumber, 1)) <= 0 Then Exit Sub
        Dim frmK As New frmP_NCPDUsualNewMod

        ' Column 8 (cltotAmount) is hidden by btnLookup_Click when PayType is 1, or when PayType
        ' is 0 with RemainType 1; the dialog receives PayType 1 in both cases.
        If VSflexGrid2.ColHidden(8) Then
            frmK.PayType = 1
        Else
            frmK.PayType = 0
        End If
        frmK.outcall(VSflexGrid2.TextMatrix(RowNumber, 4), VSflexGrid2.TextMatrix(RowNumber, 5), VSflexGrid2.TextMatrix(RowNumber, 1), VSflexGrid2.TextMatrix(RowNumber, 11), VSflexGrid2)
        frmK.ShowDialog(Me)
    End Sub

    Private Sub cmdNew_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdNew.Click


        If Not UserAcR.IsWrite Then
            Call Message.Msg(".اجازه تعريف نداريد") : Exit Sub
        End If

        Dim RowNumber As Short = Val(VSflexGrid2.Row)
        Dim myCol As Short = Val(VSflexGrid2.Col)

        Dim frmK As New frmP_NCPDUsualNewMod

        If VSflexGrid2.ColHidden(8) Then
            frmK.PayType = 1
        Else
            frmK.PayType = 0
        End If

        ' With no current data row, the dialog gets the radio's PDType, the combo's code and an
        ' empty person. Otherwise it copies PDType, PDCode and PCode from the current row. Both
        ' paths pass -1 in place of an idNC.
        If RowNumber < 1 Then
            frmK.outcall(IIf(Option1.Checked, 0, 1), cboNoe.SelectedValue, "", -1, VSflexGrid2)
        Else

            frmK.outcall(Val(VSflexGrid2.TextMatrix(RowNumber, 4)), VSflexGrid2.TextMatrix(RowNumber, 5), VSflexGrid2.TextMatrix(RowNumber, 1), -1, VSflexGrid2)
        End If
        frmK.ShowDialog(Me)

    End Sub

    Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSave.Click
        If Not UserAcR.IsWrite Then
            Call Message.eMsg(14) : Exit Sub
        End If

        Call Save_f()
    End Sub


    Private Sub frmP_NCPDUsual_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        On Error GoTo err_Load

        ' Access rights for item 861 decide the delete, modify, write and read checks in the
        ' button handlers.
        UserAcR = UserAccess.AccessRight(CShort(MyUserCode), objConnect.SystemCode, 861)

        Dim dStr As String
        Dim xDate As String

        Dim MidY As Int16
        Dim MidM As Int16


        xDate = curDate
        MidY = Mid(xDate, 1, 4)
        MidM = Mid(xDate, 6, 2) - 2

        ' Row 1 of the personnel grid is a fixed "all people" entry with code 000000.
        ' MakingCriteria reads that code as "no person filter".
        VSFlexGrid1.Cell(CellPropertySettings.flexcpText, 1, 0, 1, 0) = "0"
        VSFlexGrid1.Cell(CellPropertySettings.flexcpText, 1, 1, 1, 1) = "000000"
        VSFlexGrid1.Cell(CellPropertySettings.flexcpText, 1, 2, 1, 2) = "-- همه افراد --"
        VSFlexGrid1.Cell(CellPropertySettings.flexcpText, 1, 3, 1, 3) = "-- همه افراد --"
        adoPrimaryRS.Load(SQLLib.ExecuteWithRows("P_spPersonel_All"))

        ' Two rows are added for the header and the fixed row. Personnel start at row 2 and are
        ' numbered from 1 in column 0 (row 2 shows 1).
        VSFlexGrid1.Rows = adoPrimaryRS.Rows.Count + 2


        Dim k, m As Short

        m = 2
        For Each dr As DataRow In adoPrimaryRS.Rows

            For k = 1 To VSFlexGrid1.Cols - 1
                ' Each column is filled from the data field named by its ColKey.
                If Not IsDBNull(VSFlexGrid1.ColKey(k)) Then
                    dStr = dr(Trim(VSFlexGrid1.ColKey(k)))
                    VSFlexGrid1.Cell(CellPropertySettings.flexcpText, m, k, m, k) = dStr
                End If
            Next

            dStr = m - 1
            VSFlexGrid1.Cell(CellPropertySettings.flexcpText, m, 0, m, 0) = dStr

            m = m + 1
        Next

        adoPrimaryRS = SQLLib.SelectX("SELECT * FROM P_NCPayDefId WHERE [PDType] = 1 And ( PayType = 0 Or PayType = 1 ) ")
        cboNoe.DataSource = adoPrimaryRS
        cboNoe.DisplayMember = "PDDesc"
        cboNoe.ValueMember = "PDCode"

        ' Merging the person code and name columns joins consecutive rows of the same person into
        ' one cell.
        VSflexGrid2.MergeCol(fullName) = True
        VSflexGrid2.MergeCol(clPCode) = True
        cmdSave.Enabled = False
        changed = False

        VSflexGrid2.ColHidden(clchanged) = True
        VSflexGrid2.ColHidden(clPDType) = True
        VSflexGrid2.ColHidden(clPDCode) = True
        VSflexGrid2.ColHidden(clnewFlag) = True
        ' Loaded again without the cache, with PDType 1 as for Option2, and the combo starts on
        ' the first definition. An empty result would raise an error here.
        rsPDType = SQLLib.SelectX("SELECT * FROM P_NCPayDefId WHERE [PDType] = 1 And ( PayType = 0 Or PayType = 1 ) ", rxCache:=False)
        cboNoe.SelectedValue = rsPDType.Rows(0)("PDCode")
        Tools.CFP(Me)
exit_Load:
        Exit Sub
err_Load:
        MsgBox("Error in function Form_Load error is " & Err.Description, , "خطا")
        Resume exit_Load
    End Sub

    Private Sub btnLookup_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnLookup.Click

        If Not UserAcR.IsRead Then
            Call Message.eMsg(17) : Exit Sub
        End If

        Dim dStr As String

        ' Dates are checked only when the range is on. DtoN below 0 marks an unreadable date, and
        ' focus moves to that box.
        If Check1.CheckState = 1 Then
            If DateConvert.DtoN(FromDate.Text) < 0 Then
                Message.Msg(".تاريخ معتبر نيست")
                FromDate.Focus()
                Exit Sub
            End If

            If DateConvert.DtoN(ToDate.Text) < 0 Then
                Message.Msg(".تاريخ معتبر نيست")
                ToDate.Focus()
                Exit Sub
            End If
        End If

        Dim response As MsgBoxResult
        If changed Then
            response = Message.Msg("آيا تغييرات ذخيره شوند؟                    ", MsgBoxStyle.YesNoCancel)
            If (response = MsgBoxResult.Cancel) Then
                Exit Sub
            ElseIf response = MsgBoxResult.Yes Then
                If Not Save_f Then Exit Sub
            End If
        End If


        ' Cutting the grid to the header drops every row before the reload, including unsaved
        ' edits the user chose not to keep.
        VSflexGrid2.Rows = 1

        Dim drs As DataRow = rsPDType.Select("PDCode = " & cboNoe.SelectedValue)(0)
        ' Examples: PayType 1 hides totAmount only. PayType 0 with RemainType 1 hides totAmount,
        ' totPay and the remain checkbox. PayType 0 with RemainType 0 shows both columns.
        If drs("PayType") = 1 Or (drs("PayType") = 0 And drs("RemainType") = 1) Then
            VSflexGrid2.ColHidden(cltotAmount) = True
            chkRemain.Visible = False
        Else
            VSflexGrid2.ColHidden(cltotAmount) = False
        End If
        If drs("PayType") = 0 And drs("RemainType") = 1 Then
            VSflexGrid2.ColHidden(cltotPay) = True
        Else
            VSflexGrid2.ColHidden(cltotPay) = False
        End If

        dStr = MakingCriteria()
        ' With the remain filter on, rows are kept only when PayType is 1 or the total amount is
        ' still greater than what has been paid.
        If dStr <> "" And chkRemain.CheckState = 1 Then
            dStr = dStr & " And (( paytype = 1 ) or ( totamount > totpay ) ) "
        End If


        adoPrimaryRS = SQLLib.UseX("P_vwNCPDUsual", dStr, , "")
        Dim rowNumber, k, m As Short

        rowNumber = adoPrimaryRS.Rows.Count

        rowNumber = 1

        VSflexGrid2.Rows = adoPrimaryRS.Rows.Count + 1
        For Each dr As DataRow In adoPrimaryRS.Rows

            For k = 1 To VSflexGrid2.Cols - 1
                If Not IsDBNull(VSflexGrid2.ColKey(k)) Then
                    ' Null fields become 0 in column 3 (InAmount) and an empty string elsewhere.
                    dStr = IIf(IsDBNull(dr(Trim(VSflexGrid2.ColKey(k)))), IIf(k = 3, 0, ""), dr(Trim(VSflexGrid2.ColKey(k))))


                    VSflexGrid2.Cell(CellPropertySettings.flexcpText, rowNumber, k, rowNumber, k) = dStr
                End If
            Next

            dStr = rowNumber
            VSflexGrid2.Cell(CellPropertySettings.flexcpText, rowNumber, 0, rowNumber, 0) = dStr

            rowNumber = rowNumber + 1
        Next
        VSflexGrid2.Enabled = True
        Exit Sub

End Sub

    ''' <summary>
    ''' Builds the WHERE text for P_vwNCPDUsual. Example: Option1 on, no dates, active filter off,
    ''' code 5 and the "all people" row selected gives "newFlag = 0  AND pdtype  = 0  AND PDCode  =
    ''' 5".
    ''' </summary>
    Function MakingCriteria() As String
        On Error GoTo build_err

        If Check1.CheckState = 1 Then
            ' The dates are compared as numbers from DtoN. The trailing " And " joins this part to
            ' the newFlag condition.
            MakingCriteria = "PayDate between " & Str(DateConvert.DtoN(FromDate.Text)) & " AND " & Str(DateConvert.DtoN(ToDate.Text)) & " And "
        End If

        MakingCriteria = MakingCriteria & "newFlag = 0 "
        If chkActive.CheckState = 1 Then
            MakingCriteria = MakingCriteria & " AND ActiveFlag = 1 "
        End If
        If Option1.Checked = True Then
            MakingCriteria = MakingCriteria & " AND pdtype  = 0 "
        Else
            MakingCriteria = MakingCriteria & "  AND pdtype  = 1 "
        End If

        MakingCriteria = MakingCriteria & " AND PDCode  = " & cboNoe.SelectedValue


        ' Selecting any real person adds a PCode condition. The fixed row 1 leaves every person in
        ' the result.
        If VSFlexGrid1.ValueMatrix(VSFlexGrid1.Row, 1) <> "000000" Then
            AllFlag = False
            MakingCriteria = MakingCriteria & " AND PCode  = " & VSFlexGrid1.ValueMatrix(VSFlexGrid1.Row, 1)
        Else
            AllFlag = True

        End If


exit_build:
        Exit Function
build_err:
        ' After an error the function returns the text built so far.
        MsgBox("Error in function MakingCriteria error is " & Err.Description, , "خطا")
        Resume exit_build
    End Function


    Private Sub Option1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Option1.CheckedChanged
        ' Reloads the definitions with PDType 0 and selects the first code. rsPDType and the combo
        ' change together, so btnLookup_Click finds the selected code.
        If eventSender.Checked Then
            rsPDType = SQLLib.SelectX("SELECT * FROM P_NCPayDefId WHERE [PDType] = 0 And ( PayType = 0 Or PayType = 1 ) ", rxCache:=False)
            cboNoe.DataSource = rsPDType
            cboNoe.SelectedValue = rsPDType.Rows(0)("PDCode")
            cboNoe.Refresh()
        End If
    End Sub
    Private Sub Option2_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Option2.CheckedChanged
        If eventSender.Checked Then
            ' Same as Option1 but with PDType 1, the same query Load uses.
            rsPDType = SQLLib.SelectX("SELECT * FROM P_NCPayDefId WHERE [PDType] = 1 And ( PayType = 0 Or PayType = 1 ) ", rxCache:=False)
            cboNoe.DataSource = rsPDType
            cboNoe.SelectedValue = rsPDType.Rows(0)("PDCode")
            cboNoe.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Sets the hidden changed column to 1 for the edited row; save writes only rows marked this
    ''' way.
    ''' </summary>
    Private Sub VSflexGrid2_AfterEdit(sender As Object, e As C1.Win.C1FlexGrid.RowColEventArgs) Handles VSflexGrid2.AfterEdit
        changed = True
        VSflexGrid2.TextMatrix(e.Row, clchanged) = 1
        cmdSave.Enabled = True
    End Sub

    Private Sub VSflexGrid2_AfterRowColChange(sender As Object, e As C1.Win.C1FlexGrid.RangeEventArgs) Handles VSflexGrid2.AfterRowColChange
        On Error GoTo AfterRowColChangeErr
        ' Any error raised while the current cell changes is reported in a message box, and the
        ' handler then exits.
        Select Case e.NewRange.c1
            Case clInAmount, cltotAmount, cltotPay, clActiveFlag
        End Select

exit_AfterRowColChange:
        Exit Sub
AfterRowColChangeErr:
        MsgBox("Error in function VSFlexGrid2_AfterRowColChange error is " & Err.Description, , "خطا")
        Resume exit_AfterRowColChange
    End Sub


End Class
