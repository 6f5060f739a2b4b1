' Handles batch entry on the inventory form: looking up a goods batch, showing it, deleting it and
' resetting the form. Leaving BatchNo builds a filter from GoodCode, financial year and batch
' number and loads matches into rsGoodBatch. GetData then copies the first row into the controls
' and calls SetState(3). SetState enables and disables the frames and buttons for each stage.
' cmdRet and the blank-batch branch of the lookup rely on clrForm resetting the inputs first, and
' delete and return move the form to states 2 and 1. batchFlag is cleared on entering BatchNo and
' set once a lookup finishes.
Imports JMPUB

Partial Friend Class frmBatch
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Reads only the first row of rsGoodBatch, so there must be at least one row; the only call
    ''' here is in batchNo_Leave after Rows.Count is found to be non-zero. Nulls become "" or 0
    ''' through NullCheck before conversion.
    ''' </summary>
    Public Sub GetData()
        BatchDsc.Text = NullCheck(rsGoodBatch.Rows(0).Item("BatchDsc"), "")
        UID.Text = NullCheck(rsGoodBatch.Rows(0).Item("UID"), "")
        IRC.Text = NullCheck(rsGoodBatch.Rows(0).Item("IRC"), "")
        GTIN.Text = NullCheck(rsGoodBatch.Rows(0).Item("GTIN"), "")
        Description.Text = NullCheck(rsGoodBatch.Rows(0).Item("Description"), "")
        ' Each combo's list is rebuilt from the distinct non-blank values in G_GoodBatch before
        ' SelectedValue is set, so the stored country or company can be matched against the list.
        Country.DataSource = SelectX("SELECT DISTINCT Country FROM G_GoodBatch  where ltrim(rtrim(Country)) <> '' ", , "Country")
        Country.SelectedValue = NullCheck(rsGoodBatch.Rows(0).Item("Country"), "")
        Company.DataSource = SelectX("SELECT DISTINCT Company FROM G_GoodBatch  where ltrim(rtrim(Company)) <> '' ", , "Company")
        Company.SelectedValue = NullCheck(rsGoodBatch.Rows(0).Item("Company"), "")
        InvPlace.Text = NullCheck(rsGoodBatch.Rows(0).Item("InvPlace"), "")
        BCount.Text = NullCheck(rsGoodBatch.Rows(0).Item("BCount"), "")
        CompExp.Text = NullCheck(rsGoodBatch.Rows(0).Item("StrCompExp"), "")
        TestDatestr.Text = ConvertDateToEnglish("FA", NullCheck(rsGoodBatch.Rows(0).Item("TestDate"), 0))
        chkClosed.CheckState = IIf(rsGoodBatch.Rows(0).Item("closed"), System.Windows.Forms.CheckState.Checked, System.Windows.Forms.CheckState.Unchecked)
        ' ExpireType selects which box shows the single expireDate column. When true, it is an
        ' expiry date and the product-date mask is blanked and locked. When false, the same value
        ' is shown as a product date and the expiry box is blanked and locked.
        If rsGoodBatch.Rows(0).Item("ExpireType") Then
            mseExpireDate.Text = ConvertDateToEnglish("FA", NullCheck(rsGoodBatch.Rows(0).Item("expireDate"), 0))
            opnDate(0).Checked = True
            mseExpireDate.Enabled = True
            opnDate(1).Checked = False
            mskProductDate.Enabled = False
            mskProductDate.Text = "____/__/__"
        Else
            opnDate(0).Checked = False
            mseExpireDate.Enabled = False
            mseExpireDate.Text = "____/__/__"
            mskProductDate.Text = ConvertDateToEnglish("FA", NullCheck(rsGoodBatch.Rows(0).Item("expireDate"), 0))
            opnDate(1).Checked = True
            mskProductDate.Enabled = True
        End If
        mseConstractDate.Text = ConvertDateToEnglish("FA", NullCheck(rsGoodBatch.Rows(0).Item("ConstractDate"), 0))

        ' Dates are first produced as English-calendar text. When the label reads "FA", each box
        ' is converted back to the Farsi calendar and the caption is switched.
        If lblLanguage.Text = "FA" Then
            mseExpireDate.Text = ConvertDateToFarsi("EN", mseExpireDate.Text)
            mseConstractDate.Text = ConvertDateToFarsi("EN", mseConstractDate.Text)
            mskProductDate.Text = ConvertDateToFarsi("EN", mskProductDate.Text)
            TestDatestr.Text = ConvertDateToFarsi("EN", TestDatestr.Text)
            LabelLang.Text = "تاریخ میلادی"
        End If

        SetState(3)
    End Sub
    ''' <summary>
    ''' Sets the stage of the form and records it in Cstate. Stage 1 lets the user pick a record
    ''' (Frame1) and turns every command off. Stage 2 opens the detail frame with return and save
    ''' but no delete, as after a delete. Stage 3 also allows delete, as after GetData loads a
    ''' record. Any other value changes nothing, not even Cstate.
    ''' </summary>
    Public Sub SetState(ByRef tState As Short)
        Select Case tState
            Case 2
                Frame1.Enabled = False
                Frame2.Enabled = True
                cmdRet.Enabled = True
                cmdSave.Enabled = True
                cmdDel.Enabled = False
                Cstate = tState
            Case 3
                Frame1.Enabled = False
                Frame2.Enabled = True
                cmdRet.Enabled = True
                cmdSave.Enabled = True
                cmdDel.Enabled = True
                Cstate = tState
            Case 1
                Frame1.Enabled = True
                Frame2.Enabled = False
                cmdRet.Enabled = False
                cmdSave.Enabled = False
                cmdDel.Enabled = False
                Cstate = tState
        End Select
    End Sub

    ''' <summary>
    ''' Selecting the whole text on entry means a typed value replaces the old one instead of adding
    ''' to it.
    ''' </summary>
    Private Sub BatchDsc_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BatchDsc.Enter
        BatchDsc.SelectAll()
    End Sub

    Private Sub UID_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UID.Enter
        UID.SelectAll()
    End Sub


    Private Sub IRC_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles IRC.Enter
        IRC.SelectAll()
    End Sub


    Private Sub GTIN_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles GTIN.Enter
        GTIN.SelectAll()
    End Sub


    ''' <summary>
    ''' Clicking the language label passes key codes 17 and 68 (ControlKey and D in Windows Forms
    ''' Keys) to DownKey, the same routine that the key handlers below feed.
    ''' </summary>
    Private Sub lblLanguage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblLanguage.Click

        DownKey(17)
        DownKey(68)

    End Sub

    ''' <summary>
    ''' KeyCode carries only the key, without modifier bits. It is narrowed to Short and handed to
    ''' the shared DownKey routine, as the other KeyDown handlers here do.
    ''' </summary>
    Private Sub mseConstractDate_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles mseConstractDate.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        DownKey(KeyCode)
    End Sub

    Private Sub mseConstractDate_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles mseConstractDate.KeyPress
    End Sub

    Private Sub mseConstractDate_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles mseConstractDate.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        UpKey(KeyCode)
    End Sub

    ''' <summary>
    ''' Leaving the date box passes its trimmed text to CreateExpireDate. Cancel is read and written
    ''' back unchanged, so this handler never keeps focus in the box.
    ''' </summary>
    Private Sub mseConstractDate_Validating(ByVal eventSender As Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles mseConstractDate.Validating
        Dim Cancel As Boolean = eventArgs.Cancel
        CreateExpireDate(Trim(mseConstractDate.Text))
        eventArgs.Cancel = Cancel
    End Sub


    Private Sub mseExpireDate_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles mseExpireDate.KeyPress
    End Sub

    Private Sub mseExpireDate_Validating(ByVal eventSender As Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles mseExpireDate.Validating
        Dim Cancel As Boolean = eventArgs.Cancel
        eventArgs.Cancel = Cancel
    End Sub

    ''' <summary>
    ''' PrgKeyPress, with mode 2, may alter the character code. If it comes back as 0, the key is
    ''' marked handled so the box ignores it. Otherwise the resulting code replaces the typed
    ''' character.
    ''' </summary>
    Private Sub mskProductDate_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles mskProductDate.KeyPress
        Dim KeyAscii As Short = AscW(eventArgs.KeyChar)
        PrgKeyPress(KeyAscii, 2)
        eventArgs.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub opnDate_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles opnDate.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        Dim index As Short = opnDate.GetIndex(eventSender)
        DownKey(KeyCode)
    End Sub

    Private Sub opnDate_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles opnDate.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        Dim index As Short = opnDate.GetIndex(eventSender)
        UpKey(KeyCode)
    End Sub

    Private Sub testDatestr_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TestDatestr.Enter
        TestDatestr.SelectAll()
    End Sub

    Private Sub BatchDsc_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles BatchDsc.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        DownKey(KeyCode)
    End Sub


    Private Sub UID_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles UID.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        DownKey(KeyCode)
    End Sub


    Private Sub IRC_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles IRC.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        DownKey(KeyCode)
    End Sub


    Private Sub GTIN_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles GTIN.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        DownKey(KeyCode)
    End Sub


    Private Sub BatchDsc_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles BatchDsc.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        UpKey(KeyCode)
    End Sub

    Private Sub UID_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles UID.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        UpKey(KeyCode)
    End Sub


    Private Sub IRC_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles IRC.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        UpKey(KeyCode)
    End Sub


    Private Sub GTIN_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles GTIN.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        UpKey(KeyCode)
    End Sub

    ''' <summary>
    ''' Clearing batchFlag on entry means it is True only after a lookup in batchNo_Leave has run to
    ''' the end since the field was last entered.
    ''' </summary>
    Private Sub BatchNo_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BatchNo.Enter
        BatchNo.SelectAll()
        batchFlag = False
    End Sub

    Private Sub BatchNo_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles BatchNo.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        DownKey(KeyCode)
    End Sub


    Private Sub BatchNo_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles BatchNo.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        UpKey(KeyCode)
    End Sub

    ''' <summary>
    ''' A zero or non-numeric year shows a message and sends focus back to the year box. A blank
    ''' batch number does nothing. Any other input clears the form and runs the lookup.
    ''' </summary>
    Private Sub batchNo_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BatchNo.Leave
        Dim qSelect As String
        If Val(financYear.Text) = 0 Then
            Message.Msg("سال مالي را وارد كنيد.", MsgBoxStyle.OkOnly)
            financYear.Focus()
        ElseIf BatchNo.Text = "" Then
        Else
            Dim tYear As String = financYear.Text
            clrForm()
            financYear.Text = tYear
            ' The year typed before clrForm is put back after it, so this filter uses that
            ' year. Quotes in GoodCode are doubled. Year and batch number go through Val then
            ' CLng, so text like "12a" becomes 12, non-numeric text becomes 0, and values beyond
            ' the Long range throw.
            qSelect = "GoodCode = " & "'" & Replace(GoodCode.Text, "'", "''") & "'" & " and financYear = " & CLng(Val(financYear.Text)) & " and BatchNo = " & CLng(Val(BatchNo.Text))
            ''Select from Batchview.
            rsGoodBatch = UseX("G_vwGoodBatchV", qSelect)
            ' No matching batch. When batchLife is 0, the date boxes are blanked and the expiry
            ' option is reselected and enabled. With any other batchLife, the values left by
            ' clrForm stand, and mskProductDate, which clrForm does not reset, keeps its earlier
            ' text.
            If rsGoodBatch.Rows.Count = 0 Then
                If batchLife = 0 Then
                    mseExpireDate.Text = "____/__/__"
                    mseConstractDate.Text = "____/__/__"
                    mskProductDate.Text = "____/__/__"
                    TestDatestr.Text = "____/__/__"
                    CompExp.Text = ""
                    opnDate(0).Checked = True
                    mseExpireDate.Enabled = True
                    mskProductDate.Enabled = False
                Else
                End If
                ' For an unknown batch in English mode, each date box is run through DtoN and
                ' converted to the English calendar, and the caption is changed to match.
                If lblLanguage.Text = "EN" Then
                    mseConstractDate.Text = ConvertDateToEnglish("FA", DtoN(mseConstractDate.Text))
                    mskProductDate.Text = ConvertDateToEnglish("FA", DtoN(mskProductDate.Text))
                    TestDatestr.Text = ConvertDateToEnglish("FA", DtoN(TestDatestr.Text))
                    LabelLang.Text = "تاریخ شمسی"
                End If
            Else
                ' A found batch is shown by GetData, which also moves the form to stage 3. The
                ' not-found path leaves the stage as it was.
                GetData()
            End If
            ' Set on both the found and not-found paths, but not after the early exits for a
            ' missing year or a blank batch number.
            batchFlag = True
        End If
    End Sub
    Private Sub chkClosed_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles chkClosed.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        DownKey(KeyCode)
    End Sub


    Private Sub chkClosed_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles chkClosed.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        UpKey(KeyCode)
    End Sub

    ''' <summary>
    ''' Deleting needs the IsDel right and a Yes to the confirmation. The row is removed by the same
    ''' three-part key the lookup uses.
    ''' </summary>
    Private Sub cmdDel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDel.Click
        On Error GoTo ErrHandler
        Dim DelStr As String
        If UserAcR.IsDel = False Then
            Message.Msg("اجازه حذف نداريد", MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If Message.Msg("آيا مطمئن هستيد؟", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub
        DelStr = "delete from G_GoodBatch where GoodCode = '" & Replace(GoodCode.Text, "'", "''") & "' and FinancYear = " & CLng(Val(financYear.Text)) & " and BatchNo = " & CLng(Val(BatchNo.Text))
        ' A negative ExecuteX result is sent to the same handler as a runtime error, so the user
        ' sees Err.Description followed by the generic failure message.
        If ExecuteX(DelStr) < 0 Then GoTo ErrHandler
        ' After a delete, stage 2 keeps the detail frame open but turns off delete, so the same
        ' batch cannot be deleted twice.
        SetState(2)
        Exit Sub
ErrHandler:
        Message.Msg(Err.Description, MsgBoxStyle.OkOnly)
        Message.Msg("خطا در حذف", MsgBoxStyle.OkOnly)
    End Sub

    Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click
        ' cmdSave is enabled only in stages 2 and 3, while a batch is open, so confirmation is
        ' asked only then.
        If cmdSave.Enabled Then
            If Message.Msg("آيا مطمئن هستيد؟", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then
                Exit Sub
            End If
        End If
        Me.Close()
    End Sub


    Private Sub cmdLoad_Click()
    End Sub

    ''' <summary>
    ''' Resets the detail inputs and sets the year to objYear.Financyear, overwriting anything
    ''' typed. GoodCode, BatchNo and mskProductDate are left as they are. The expiry option is
    ''' checked but the Enabled state of either date box is not changed.
    ''' </summary>
    Public Sub clrForm()
        opnDate(0).Checked = True
        financYear.Text = objYear.Financyear
        BatchDsc.Text = ""
        UID.Text = ""
        IRC.Text = ""
        GTIN.Text = ""
        Country.SelectedIndex = -1
        Company.SelectedIndex = -1
        CompExp.Text = ""
        BCount.Text = ""
        Description.Text = ""
        TestDatestr.Text = "____/__/__"
        chkClosed.CheckState = System.Windows.Forms.CheckState.Unchecked
        mseExpireDate.Text = "____/__/__"
        mseConstractDate.Text = "____/__/__"
    End Sub

    ''' <summary>
    ''' Returning needs the IsWrite right and, while a batch is open, a confirmation. It then clears
    ''' the form, goes to stage 1 and puts focus on GoodCode in both branches.
    ''' </summary>
    Private Sub cmdRet_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRet.Click
        If UserAcR.IsWrite = False Then
            Message.Msg("اجازه نوشتن نداريد", MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If cmdSave.Enabled Then
            If Message.Msg("آيا مطمئن هستيد؟", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub
        End If
        clrForm()
        SetState(1)
        If GoodCode.Text = "" Then
            GoodCode.Focus()
        Else
            GoodCode.Focus()
        End If
    End Sub

End Class
