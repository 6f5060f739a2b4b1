' Saves a goods receipt or delivery voucher. The save button runs a chain of checks on the header
' fields and the item grid, then writes the voucher inside one SQL transaction. In that
' transaction it creates a temp table, sometimes batch-saves, calls F_Save, runs the stored
' procedures RD_SpControlStock (skipped for the service call type), I_spDRInsert and RD_SpControl,
' drops the temp table and commits. Any step that returns False, or any procedure result below -1,
' rolls the transaction back. The per-type settings row rsCurRecDlvType, loaded by DcmTypeNoValid,
' sets the item limit, the base-reference checks and which columns apply. set_state then switches
' which controls are enabled and records the new state in C_State.
Imports JMPUB
Imports JMPUB.SQLLib
Imports JMPUB.Pub1
Imports JMPUB.Tools
Imports InvAcAddFxs
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports System.Data.SqlClient
Imports JMPUB.DateConvert
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.Data

Partial Public Class frmGoodInOut
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' The button is disabled on entry, so every validation exit re-enables it; a new early exit
    ''' must do the same or the button stays disabled.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSave.Click
        ' mcSteps stays 1 in this method; the save helpers receive mcSteps + 1, while the error
        ' handler reports mcSteps itself.
        Dim mcSteps As Short = 1 'Number of steps till now
        ' Despite its name, this holds a row index returned by FindRow, which is -1 when no row
        ' matches.
        Dim FocusCol As Short
        ' Tells the rollback label whether a transaction exists; errors raised before
        ' BeginTransaction also reach that label, where MyTrns is still unset.
        Dim TrnsFlag As Boolean
        Dim MyTrns As SqlTransaction

        ' Any runtime error jumps to cmdSaveErr, which records it and then falls through into
        ' CmdSaveRollback.
        On Error GoTo cmdSaveErr

        cmdSave.Enabled = False 'Disable the button to prevent multiple invocation

        If UserAcR.IsWrite = False Then
            Message.Msg("اجازه ثبت نداريد", MsgBoxStyle.OkOnly)
            cmdSave.Enabled = True
            Exit Sub
        End If

        If Not IsNumeric(dcmTypeNo.SelectedValue) Then
            MsgBox("نوع گردش را مجددا انتخاب كنيد.")
            cmdSave.Enabled = True
            Exit Sub
        End If

        ' A negative result from DateCorrect aborts the save without any message from this method.
        If objYear.DateCorrect(mseStrDate.Text, False) < 0 Then
            cmdSave.Enabled = True
            Exit Sub
        End If

        ' A RecCount of 0 means there is no item limit. Rows - 1 leaves out the header row, and a
        ' blank last row is left out of the count as well, although it is removed only below. Example: with
        ' RecCount 10, a grid of 12 rows with no blank last row holds 11 items and is rejected.
        If rsCurRecDlvType.Rows(0)("RecCount") > 0 And vsfGoodList.Rows - 1 - If(vsfGoodList.TextMatrix(vsfGoodList.Rows - 1, 5) = "", 1, 0) > rsCurRecDlvType.Rows(0)("RecCount") Then
            MsgBox("تعداد  بيشينه   اقلام نمي تواند از " & rsCurRecDlvType.Rows(0)("RecCount") & "بيشتر باشد")
            cmdSave.Enabled = True
            Exit Sub

        End If

        ' DtoN turns the date text into a number, and a negative value means the text did not
        ' convert; the date must also lie between StartDate and EndDate of the financial year.
        If (DateConvert.DtoN(mseStrDate.Text)) < 0 Or (DateConvert.DtoN(mseStrDate.Text)) < StartDate Or (DateConvert.DtoN(mseStrDate.Text)) > EndDate Then
            Message.Msg(" تاريخ در محدوده سال مالي " & mseFinancYear.Text & " نيست", MsgBoxStyle.OkOnly)
            cmdSave.Enabled = True
            Exit Sub
        End If

        ' An empty column 5 marks a row with no item. Only the last row is removed here, so empty
        ' rows in the middle remain; the checks below skip them by testing column 5.
        If vsfGoodList.TextMatrix(vsfGoodList.Rows - 1, 5) = "" Then
            vsfGoodList.RemoveItem()
        End If

        ' When the type both needs a base document and retrieves it, each row must have a base
        ' year in column 2 and a base number in column 3. FindRow searches for an empty cell
        ' starting at the first non-fixed row.
        If rsCurRecDlvType.Rows(0)("BaseFlag") And rsCurRecDlvType.Rows(0)("BIReterive") Then
            FocusCol = vsfGoodList.FindRow("", vsfGoodList.FixedRows, 2)
            If FocusCol <> -1 Then
                Message.Msg("سال مبنا را وارد كنيد", MsgBoxStyle.OkOnly)
                vsfGoodList.Row = FocusCol
                vsfGoodList.Col = 2

                cmdSave.Enabled = True
                Exit Sub
            End If
            FocusCol = vsfGoodList.FindRow("", vsfGoodList.FixedRows, 3)
            If FocusCol <> -1 Then
                Message.Msg("شماره مبنا را وارد كنيد", MsgBoxStyle.OkOnly)
                vsfGoodList.Row = FocusCol
                vsfGoodList.Col = 3

                cmdSave.Enabled = True
                Exit Sub
            End If
        End If

        ' A type-group choice is required only when TypeGroupsFlag is set, and focus moves there
        ' only if the combo is enabled.
        If TypeGroupsFlag = True And (Trim(cmbTypeGroups.SelectedValue) = "") = True Then
            MsgBox("لطفا " & Trim(lblTypeGroups.Text) & " را وارد نماييد")
            If cmbTypeGroups.Enabled = True Then
                cmbTypeGroups.Focus()
            End If
            cmdSave.Enabled = True
            Exit Sub
        End If

        ' The detail and project detail codes are required only while their boxes are visible;
        ' EmptyCheck shows its own message.
        If txtDetailCode.Visible = True Then
            If EmptyCheck(txtDetailCode, lblDetailName.Text) = True Then
                cmdSave.Enabled = True
                Exit Sub
            End If
        End If

        If txtPrjDetailCode.Visible = True Then
            If EmptyCheck(txtPrjDetailCode, lblPrjDetailFlag.Text) = True Then
                cmdSave.Enabled = True
                Exit Sub
            End If
        End If
        ' Fewer than 2 rows means only the header row is left after the blank row was removed.
        If vsfGoodList.Rows < 2 Then
            Message.Msg(".ليست خالي است", MsgBoxStyle.OkOnly)
            vsfGoodList.Focus()
            cmdSave.Enabled = True
            Exit Sub
        End If
        If vsfGoodList.Rows = 2 And vsfGoodList.TextMatrix(1, 5) = "" = True Then
            Message.Msg(".ليست خالي است", MsgBoxStyle.OkOnly)
            vsfGoodList.Focus()
            cmdSave.Enabled = True
            Exit Sub
        End If

        Dim CountCol As Short
        Dim counter As Integer

        ' The quantity is read from column 13 when column 11 is hidden, otherwise from column 11.
        CountCol = IIf((vsfGoodList.ColHidden(11)), 13, 11)

        ' Serial numbers are checked only while column 7 is shown. A zero in column 8 is rejected
        ' even when column 7 has text, and focus returns to column 7.
        If vsfGoodList.ColHidden(7) = False Then
            For counter = 1 To vsfGoodList.Rows - 1
                If vsfGoodList.TextMatrix(counter, 7) = "" And (vsfGoodList.TextMatrix(counter, 5) = "") = False Then
                    MsgBox("شماره سري را وارد كنيد.")
                    vsfGoodList.Col = 7
                    vsfGoodList.Row = counter
                    vsfGoodList.Focus()
                    cmdSave.Enabled = True
                    Exit Sub
                End If
                If vsfGoodList.ValueMatrix(counter, 8) = 0 And (vsfGoodList.TextMatrix(counter, 5) = "") = False Then
                    MsgBox("شماره سري را مجدد وارد كنيد.")
                    vsfGoodList.Col = 7
                    vsfGoodList.Row = counter
                    vsfGoodList.Focus()
                    cmdSave.Enabled = True
                    Exit Sub
                End If
            Next
        End If

        ' Call type 2 skips the quantity and product-information checks entirely.
        If varCallType <> CType(2, CallTypeEnum) Then
            For counter = 1 To vsfGoodList.Rows - 1
                ' Val gives 0 for non-numeric text, so "abc" is rejected as well as "0" or "-3";
                ' rows with an empty item column are ignored.
                If Val(vsfGoodList.TextMatrix(counter, CountCol)) <= 0 And (vsfGoodList.TextMatrix(counter, 5) = "") = False Then
                    MsgBox("مقدار را وارد كنيد.")
                    vsfGoodList.Col = CountCol
                    vsfGoodList.Row = counter
                    vsfGoodList.Focus()
                    cmdSave.Enabled = True
                    Exit Sub
                End If
                With vsfGoodList
                    ' With ProdInfoFlag set, each filled row needs columns 18, 19 and 20, checked
                    ' in that order, and the first empty one gets focus.
                    If ProdInfoFlag = True And (Not Trim(.TextMatrix(counter, 5)) = "") Then
                        If Trim(.TextMatrix(counter, 18)) = "" Then
                            MsgBox("كد محصول را وارد نماييد")
                            .Col = 18
                            .Row = counter
                            .Focus()
                            cmdSave.Enabled = True
                            Exit Sub
                        End If
                        If Trim(.TextMatrix(counter, 19)) = "" Then
                            MsgBox("شماره سري محصول را وارد نماييد")
                            .Col = 19
                            .Row = counter
                            .Focus()
                            cmdSave.Enabled = True
                            Exit Sub
                        End If
                        If Trim(.TextMatrix(counter, 20)) = "" Then
                            MsgBox("سال سري محصول را وارد نماييد")
                            .Col = 20
                            .Row = counter
                            .Focus()
                            cmdSave.Enabled = True
                            Exit Sub
                        End If

                    End If
                End With
            Next

        End If

        ' BaseDateCheck returning True means a failed check; it is the last validation before
        ' writing starts.
        If BaseDateCheck() = True Then
            cmdSave.Enabled = True
            Exit Sub
        End If

        Cursor = Cursors.WaitCursor

        ' Rows are numbered into column 0 first, and the loop below copies that number into column
        ' 25, so the order of these two steps matters.
        Call insertRowNumberOLE(vsfGoodList)

        'copy RowNumber On FirstColumn
        For counter = 1 To vsfGoodList.Rows - 1
            vsfGoodList.TextMatrix(counter, 25) = vsfGoodList.TextMatrix(counter, 0)
        Next

        ' The transaction starts only after every check has passed, so no validation exit needs a
        ' rollback.
        MyTrns = MyCn.BeginTransaction
        TrnsFlag = True

        ' All helpers share MyTrns. The temp table must exist before the batch save and F_Save,
        ' and it is dropped before the commit.
        If createTempTable(mcSteps + 1, MyTrns) = False Then GoTo CmdSaveRollback
        ' The batch save runs only for the RDClassCode values 14, 10 and 29, and only when RDType
        ' is 1.
        If (rsCurRecDlvType.Rows(0)("RDClassCode") = 14 Or rsCurRecDlvType.Rows(0)("RDClassCode") = 10 Or rsCurRecDlvType.Rows(0)("RDClassCode") = 29) AndAlso rsCurRecDlvType.Rows(0)("RDType") = 1 Then
            If BatchSave(mcSteps + 1, MyTrns) = False Then GoTo CmdSaveRollback
        End If
        If F_Save(mcSteps + 1, MyTrns) = False Then GoTo CmdSaveRollback
        Dim Str, strParam As String
        Dim ReturnValue As Integer
        ' The stock-control procedure is skipped for the service call type frmNavieGoodDtInOut.
        If varCallType <> CallTypeEnum.frmNavieGoodDtInOut Then
            Str = " RD_SpControlStock " & idRD
            ' ExecuteX results of -1 or higher count as success; only values below -1 roll back.
            ReturnValue = ExecuteX(Str, False, 200, False, True, 0, MyTrns)
            If ReturnValue < -1 Then GoTo CmdSaveRollback

        End If

        ' The parameters are concatenated into the command text as the voucher id and the system
        ' code.
        strParam = idRD & " , " & objConnect.SystemCode
        Str = "I_spDRInsert " & strParam
        ReturnValue = ExecuteX(Str, False, 200, False, True, 0, MyTrns)
        If ReturnValue < -1 Then GoTo CmdSaveRollback

        Str = "RD_SpControl " & idRD
        ReturnValue = ExecuteX(Str, False, 200, False, True, 0, MyTrns)
        If ReturnValue < -1 Then GoTo CmdSaveRollback

        If DropTempTable(mcSteps + 1, MyTrns) = False Then GoTo CmdSaveRollback

        MyTrns.Commit()

        ' The screen switches to the after-save state only once the commit has succeeded.
        set_state(enmScreenState.ssfterSave)

        cmdNew.Focus()

        Cursor = Cursors.Default
        Exit Sub

' The error is classified as an ADO error first, then as a VB error, and only if neither matches
' is a generic entry pushed.
cmdSaveErr:
        Dim vErr As ErrObject
        vErr = Err
        If CheckAdoErr(vErr, mcSteps, False) = False Then
            If CheckVBErr(mcSteps) = False Then
                PushErr("CmdSave: Unknown Error! ", mcSteps)
            End If
        End If

' Reached by GoTo when a step fails, or by falling through from the error handler; it ends the
' method without Exit Sub.
CmdSaveRollback:
        If TrnsFlag = True Then
            MyTrns.Rollback()
            TrnsFlag = False
        End If
        ' Errors queued by PushErr and the checks above are handed to DevTools.QueryErrors before
        ' the button is re-enabled.
        DevTools.QueryErrors(False)
        cmdSave.Enabled = True
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Returns True when the field is empty, and shows a message using pCaption. MaskedTextBox
    ''' derives from TextBoxBase, not TextBox, so a masked box goes only through the first block.
    ''' Any other control type returns False.
    ''' </summary>
    Public Function EmptyCheck(ByRef vObject As Control, ByRef pCaption As String) As Boolean
        '******************************************************************************************
        'A common procedure for VB form validation (create new or use inside individual form)*
        '******************************************************************************************
        'for text boxes and masked edit controls, dates and numbers
        'check for empty fields before the user presses the Save Button
        'This procedure checks for all required fields
        Dim YesNoFlag As Boolean
        YesNoFlag = False

        If TypeOf vObject Is System.Windows.Forms.MaskedTextBox Then
            Dim txt4 As System.Windows.Forms.MaskedTextBox = CType(vObject, System.Windows.Forms.MaskedTextBox)
            ' A date-masked box counts as empty when DtoN of its text is zero or negative, which
            ' catches an unfilled mask whose text is not blank.
            If txt4.Mask = "####/##/##" Then
                If DtoN(txt4.Text) <= 0 Then
                    MsgBox(pCaption & " را وارد كنيد")
                    YesNoFlag = True
                    GoTo EmptyCheckExit
                End If
            End If
            If Trim(vObject.Text) = "" Then
                MsgBox(pCaption & "  را وارد كنيد")
                YesNoFlag = True
                GoTo EmptyCheckExit
            End If
        End If

        If TypeOf vObject Is System.Windows.Forms.TextBox Then
            If Trim(vObject.Text) = "" Then
                MsgBox(pCaption & "  را وارد كنيد")
                YesNoFlag = True
            End If
        End If
EmptyCheckExit:
        EmptyCheck = YesNoFlag
    End Function

    ''' <summary>
    ''' Loads the settings row for the chosen receipt or delivery type into rsCurRecDlvType,
    ''' rebuilds the form through GoodInOutShow when the type differs from oldTypeNo, then sets the
    ''' caption and the sub-type list.
    ''' </summary>
    Public Sub DcmTypeNoValid(ByRef pRecDlvType As Short)

        If Not IsNumeric(pRecDlvType) Then Exit Sub
        ' The filter is built by concatenating varRdType and pRecDlvType; an empty result stops
        ' the method before the caption or sub-types change.
        rsCurRecDlvType = UseX("GoodRDType_V", "RDType = " & varRdType & " AND RecDlvType = " & pRecDlvType, Nothing, "", 0, 200, False, 3600)
        If rsCurRecDlvType.Rows.Count = 0 Then
            MsgBox("invalid Call GoodInOutShow ", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' The comparison uses the combo's selected value, not the pRecDlvType argument.
        If Not oldTypeNo = Val(dcmTypeNo.SelectedValue) Then
            rsCurRecDlvType = UseX("GoodRDType_V", "RDType = " & varRdType & " AND RecDlvType = " & pRecDlvType, Nothing, "", 0, 200, False, 3600)

            If rsCurRecDlvType.Rows.Count = 0 Then
                MsgBox("invalid Call GoodInOutShow ", MsgBoxStyle.Critical)
                Exit Sub
            End If

            GoodInOutShow()

        End If

        If varCallType <> CallTypeEnum.frmNavieGoodDtInOut Then
            ' The caption prefix depends on varRdType being 1 or not, with a separate pair of
            ' prefixes for the service call type.
            Me.Text = IIf(varRdType = 1, "رسيدبه انبار-", "تحويل ازانبار-") & dcmTypeNo.Text
        Else
            Me.Text = IIf(varRdType = 1, "دريافت خدمات -", "ارائه خدمات -") & dcmTypeNo.Text
        End If
        adcSubRDTypeSource.DataSource = UseX("goodSubRDType", "RDType = " & varRdType & " and RDTypeNo = " & Val(dcmTypeNo.SelectedValue), Nothing, "", 0, 200, False, 3600)

        ' With no sub-types the combo is hidden; otherwise the first sub-type is selected by
        ' default.
        If adcSubRDTypeSource.Count = 0 Then
            dcmSubType.Visible = False
        Else
            dcmSubType.Visible = True
            adcSubRDTypeSource.MoveFirst()
            dcmSubType.SelectedValue = adcSubRDTypeSource.Current("SubRDTypeNo")
        End If

    End Sub

    ''' <summary>
    ''' Sets which controls are enabled for the new screen state and records it in C_State. The
    ''' ViewMode branch exits early, so C_State and ChangeFlag are left unchanged there.
    ''' </summary>
    Private Sub set_state(ByRef NewState As enmScreenState)
        'Sizes the controls based on State

        If ViewMode = True Then
            ' View mode locks every group, the toolbar, the navigation buttons and the grid,
            ' leaving only chkSpeed usable.
            GroupEnaDisa(Me, "", False, "No")
            tlbMain.Enabled = False
            mseRDNo.Enabled = False
            cmdFilter.Enabled = False
            cmdNew.Enabled = False

            tlbMain.Items("Tlbchap").Enabled = False
            tlbMain.Items("TlbPrev").Enabled = False
            tlbMain.Items("TlbLoadFrom").Enabled = False
            tlbMain.Items("TlbLoad").Enabled = False
            tlbMain.Items("TlbDel").Enabled = False
            tlbMain.Items("TlbModify").Enabled = False
            tlbMain.Items("TlbRefrence").Visible = False

            vsfGoodList.Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDNone

            cmdSave.Enabled = False
            cmdFirst.Enabled = False
            cmdPrevious.Enabled = False
            cmdNext.Enabled = False
            cmdLast.Enabled = False
            chkSpeed.Enabled = True
            ChkBarcode.Enabled = False
            Exit Sub
        End If
        Select Case NewState
            ' Filter and Load make the list searchable but not editable, and keep the voucher
            ' actions disabled.
            Case enmScreenState.ssFilter, enmScreenState.Load
                GroupEnaDisa(Me, "List", True, "")
                tlbMain.Enabled = True

                mseRDNo.Enabled = True
                cmdFilter.Enabled = True
                cmdNew.Enabled = True
                chkSpeed.Enabled = False
                ChkBarcode.Enabled = True

                tlbMain.Items("Tlbchap").Enabled = False
                tlbMain.Items("TlbPrev").Enabled = False
                tlbMain.Items("TlbLoadFrom").Enabled = False
                tlbMain.Items("TlbLoad").Enabled = False
                tlbMain.Items("TlbDel").Enabled = False
                tlbMain.Items("TlbModify").Enabled = False
                tlbMain.Items("TlbRefrence").Visible = False
                cmdFilter.Enabled = True
                vsfGoodList.Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDNone
            Case enmScreenState.ssAdd, enmScreenState.ssModify

                ' When the form is already in Add for the delivery call type, nothing is changed,
                ' and C_State is not reassigned.
                If C_State = enmScreenState.ssAdd And varCallType = CallTypeEnum.frmGoodDelivery Then
                    Exit Sub
                End If
                GroupEnaDisa(Me, "", True, "No")
                mseRDNo.Enabled = False
                cmdSave.Enabled = True
                tlbMain.Items("TlbTransInfo").Enabled = True
                cmdNew.Enabled = True
                chkSpeed.Enabled = False
                ChkBarcode.Enabled = True
                tlbMain.Items("TlbSaveAs").Enabled = False
                vsfGoodList.Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDKbdMouse
                vsfGoodList.ExplorerBar = C1.Win.C1FlexGrid.Classic.ExplorerBarSettings.flexExMove
                vsfGoodList.AllowEditing = True
                tlbMain.Items("Tlbchap").Enabled = False

                tlbMain.Items("TlbPrev").Enabled = False
                tlbMain.Items("TlbLoadFrom").Enabled = True
                tlbMain.Items("TlbLoad").Enabled = True
                tlbMain.Items("TlbDel").Enabled = False
                tlbMain.Items("TlbModify").Enabled = False
                tlbMain.Items("TlbRefrence").Visible = False
                dcmInvCode.Enabled = True
                txtInvCode.Enabled = True
                txtTypeNo.Enabled = True

                ' Modify appends an empty row for a new item. When column 3 is shown, the row is
                ' pre-filled with the type's BaseTypeNo in column 1 and the current financial year
                ' in column 2.
                If NewState = enmScreenState.ssModify Then
                    vsfGoodList.Rows = vsfGoodList.Rows + 1
                    If vsfGoodList.ColHidden(3) = False And vsfGoodList.Rows > 1 Then
                        vsfGoodList.TextMatrix((vsfGoodList.Rows - 1), 1) = rsCurRecDlvType.Rows(0)("BaseTypeNo")
                        vsfGoodList.TextMatrix((vsfGoodList.Rows - 1), 2) = objYear.Financyear
                    End If
                End If
                vsfGoodList.ExplorerBar = C1.Win.C1FlexGrid.Classic.ExplorerBarSettings.flexExNone
            ' After a save the groups are locked, print, modify, delete and reference become
            ' available, and the grid only allows keyboard navigation and sorting.
            Case enmScreenState.ssfterSave
                GroupEnaDisa(Me, "", False, "No")
                tlbMain.Enabled = True
                tlbMain.Items("TlbSaveAs").Enabled = True
                cmdNew.Enabled = True
                chkSpeed.Enabled = True
                ChkBarcode.Enabled = False

                cmdFilter.Enabled = True
                tlbMain.Items("Tlbchap").Enabled = True
                tlbMain.Items("TlbPrev").Enabled = True
                tlbMain.Items("TlbLoadFrom").Enabled = False
                tlbMain.Items("TlbModify").Enabled = True

                tlbMain.Items("TlbLoad").Enabled = True
                tlbMain.Items("TlbDel").Enabled = True
                tlbMain.Items("TlbRefrence").Visible = True

                ' Any cell still in edit is committed before editing is turned off.
                vsfGoodList.FinishEditing(True)
                vsfGoodList.Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDKbd
                vsfGoodList.ExplorerBar = C1.Win.C1FlexGrid.Classic.ExplorerBarSettings.flexExSort
            ' Other states leave the controls, ChangeFlag and C_State unchanged.
            Case Else
                Exit Sub

        End Select

        ' NullCheck replaces DBNull with the given default. The detail code is locked only when
        ' DetailFlag, BaseFlag and BIReterive are all set and DetailNo is nonzero.
        If NullCheck(rsCurRecDlvType.Rows(0)("DetailFlag"), False) And rsCurRecDlvType.Rows(0)("BaseFlag") And NullCheck(rsCurRecDlvType.Rows(0)("DetailNo"), 0) <> 0 And rsCurRecDlvType.Rows(0)("BIReterive") Then
            txtDetailCode.Enabled = False
        Else
            txtDetailCode.Enabled = True
        End If

        ' In Add, a detail code that already has text is enabled again even when the rule above
        ' locked it.
        If Not Trim(txtDetailCode.Text) = "" And NewState = enmScreenState.ssAdd Then
            txtDetailCode.Enabled = True
        End If

        ' ChangeFlag is cleared and C_State is recorded last, so the checks above still saw the
        ' previous C_State.
        ChangeFlag = False

        C_State = NewState

    End Sub

End Class
