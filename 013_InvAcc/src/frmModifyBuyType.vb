' A form that runs the stored procedure Inv_ChangeAmaniToGhatiProcess over a date range for one
' detail account, in one of two directions picked in CmbType. RadLock narrows the run to a single
' receipt or to one good and batch. Load must run first, because it fills UserAcR, which cmdOK
' checks before anything else. RadLock_EditValueChanged enables the input boxes for the chosen
' option, and the F2/F3 lookups fill the code and name boxes. cmdOK checks every input, checks
' that the receipt or batch exists, asks for confirmation and then sends only the parameters that
' belong to the chosen RadLock option.
Option Strict Off
Option Explicit On
Imports JMPUB

Friend Class frmModifyBuyType
    Inherits DevExpress.XtraEditors.XtraForm
    ''' <summary>Rights code of cost management (frmUpdateStandardFee checks it as well).</summary>
    Private Const In_ManageCost As Integer = 110
    Dim sqlstring As String

    ''' <summary>
    ''' Filled once in Load for the In_ManageCost rights code; cmdOK stops at once when IsWrite is
    ''' False.
    ''' </summary>
    Dim UserAcR As Pub1.typAccess

    Const Inv_Verify_RDClassCode As Short = 10
    Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click
        Me.Close()
	End Sub

    ''' <summary>
    ''' Trims the text, then tests each character against '0'..'9'. An empty or all-space string
    ''' returns True, so cmdOK checks emptiness separately. For example, " 45 " gives True and "12a"
    ''' gives False.
    ''' </summary>
    Private Function IsDigitsOnly(ByVal value As String) As Boolean
        For Each ch As Char In value.Trim
            If ch < "0"c OrElse ch > "9"c Then Return False
        Next
        Return True
    End Function

    ''' <summary>
    ''' Each check shows a message and exits before any database work. Order matters: the date
    ''' checks run before the existence queries, because those queries embed the converted dates.
    ''' </summary>
    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOk.Click

        ' Any runtime error jumps to Acc_Chk_TypeNo_Err, which reports it and falls through to
        ' re-enable the buttons and reset the cursor.
        On Error GoTo Acc_Chk_TypeNo_Err
        Dim lErrno As Integer
        Dim lngRowAffected As Integer
        Dim strMsg As String
        Dim stype As MsgBoxStyle

        If UserAcR.IsWrite = False Then
            strMsg = "اجازه ثبت نداريد."
            stype = MsgBoxStyle.OkOnly
            JMPUB.Message.Msg(strMsg, stype)
            Exit Sub
        End If
        If CmbType.SelectedIndex < 0 Then
            MsgBox("نوع تبدیل را مشخص كنيد.")
            Exit Sub
        End If

        If DetailAccCode.Text.Trim = "" Then
            MsgBox("تامین کننده مشخص گردد.")
            Exit Sub
        End If

        ' A negative value from DtoN counts as an invalid date; the box is cleared so the user
        ' must type it again.
        If DateConvert.DtoN(mseFromDate.Text) < 0 Then
            MsgBox("تاريخ شروع صحیح وارد گردد در صورتیکه شماره رسید یا کد کالا انتخاب شده باشد حتما می بایست رسید یا سری خرید در بازه فوق باشد ")
            mseFromDate.Text = ""
            Exit Sub
        End If

        If DateConvert.DtoN(mseToDate.Text) < 0 Then
            MsgBox("  تاريخ پایان صحیح وارد گردددر صورتیکه شماره رسید یا کد کالا انتخاب شده باشد حتما می بایست رسید یا سری خرید در بازه فوق باشد ")
            mseToDate.Text = ""
            Exit Sub
        End If

        If RadLock.SelectedIndex = 2 And Trim(TxtRDNo.Text) = "" Then
            MsgBox("شماره رسید خرید امانی یا قطعی مشخص گردد ")
            Exit Sub
        End If

        ' All five boxes must hold digits whatever the RadLock option, including disabled boxes
        ' that still hold text. These values are later placed into SQL text without quotes.
        If Not (IsDigitsOnly(DetailAccCode.Text) And IsDigitsOnly(TxtRDNo.Text) And IsDigitsOnly(TxtGoodCode.Text) And IsDigitsOnly(TxtBatchNo.Text) And IsDigitsOnly(TxtBatchYear.Text)) Then
            MsgBox("کدها و شماره ها فقط به صورت عددی وارد گردد ")
            Exit Sub
        End If

        ' With option 2, the receipt must exist in GoodRecDlvV within the date range for this
        ' detail code. TypeNo follows the direction: CmbType index 0 gives 1207, and any other
        ' index gives 1107.
        If RadLock.SelectedIndex = 2 And Trim(TxtRDNo.Text) <> "" Then
            Dim TSt As DataTable
            strMsg = "Select DISTINCT RDNo From GoodRecDlvV " & _
                " Where TypeNo = " & IIf(CmbType.SelectedIndex = 0, "1207", "1107") & _
                "  And RDDate BetWeen " & DateConvert.DtoN(mseFromDate.Text).ToString & _
                " And " & DateConvert.DtoN(mseToDate.Text).ToString & " And RDNo =" & TxtRDNo.Text & " And DetailCode =" & DetailAccCode.Text
            ' Only the row count of the returned table is used.
            TSt = SQLLib.SelectX(strMsg, Nothing, "", True, 0, 200, False, False, 3600)
            If TSt.Rows.Count = 0 Then
                TSt.Dispose()
                MsgBox("رسید خرید با شماره فوق با توجه به نوع تبدیل انتخاب شده پیدا نگردید لطفا کاردکس کالا  گرفته شود")
                Exit Sub
            End If
        End If


        ' Option 3 also needs TxtGoodName, which only the lookups in txtGoodCode_KeyDown fill.
        If RadLock.SelectedIndex = 3 And (TxtGoodCode.Text.Trim = "" Or TxtGoodName.Text.Trim = "" Or TxtBatchNo.Text.Trim = "" Or TxtBatchYear.Text.Trim = "") Then
            MsgBox("کد کالا و شماره سری خرید و سال سری مشخص و صحیح وارد گردد ")
            Exit Sub
        End If

        ' Once the guard above has passed, the second half of this condition is always true, so
        ' option 3 alone decides this branch.
        If RadLock.SelectedIndex = 3 And (TxtGoodCode.Text.Trim <> "" And TxtGoodName.Text.Trim <> "" And TxtBatchNo.Text.Trim <> "" And TxtBatchYear.Text.Trim <> "") Then
            Dim TSt As DataTable

            strMsg = "Select GoodCode From GoodRecdlvV Where GoodCode = " & TxtGoodCode.Text & _
                "  And RDDate BetWeen " & DateConvert.DtoN(mseFromDate.Text).ToString & _
                " And " & DateConvert.DtoN(mseToDate.Text).ToString & " And BatchNo =" & TxtBatchNo.Text & " And BatchYear =" & TxtBatchYear.Text

            TSt = SQLLib.SelectX(strMsg, Nothing, "", True, 0, 200, False, False, 3600)

            If TSt.Rows.Count = 0 Then
                TSt.Dispose()
                MsgBox("کالایی با شماره سری فوق و سال سری خرید در بازه زمانی فوق پیدا نگردید لطفا کاردکس کالا  گرفته شود")
                Exit Sub
            End If

        End If

        ' Answering No leaves before the buttons or cursor change.
        If MsgBox(" ایا انتقال و تبدیل انجام پذیرد لطفا پس از انتقال اطلاعات تبدیلی چک گردد عملیات شروع گردد؟", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub


        ' The buttons stay disabled while the procedure runs, so it can't be started twice or the
        ' form closed mid-run. Both the success path and the exit label enable them again.
        Cursor = System.Windows.Forms.Cursors.WaitCursor
        cmdExit.Enabled = False
        cmdOk.Enabled = False

        ' @DirMode is the CmbType index plus one, so index 0 sends 1. @OnlyUpdateDateRange is 1
        ' only for option 0. @RDNo is sent only for option 2, and the good and batch fields only
        ' for option 3; everything else goes as NULL. GoodCode and BatchYear are quoted but
        ' BatchNo is not. For example, option 3 with code 1234, batch 5 and year 99 sends
        ' @GoodCode='1234', @BatchNo=5, @BatchYear='99' and @RDNo=NULL.
        strMsg = "Inv_ChangeAmaniToGhatiProcess " & _
            "@FDate  =" & DateConvert.DtoN(mseFromDate.Text).ToString & " , @TDate =" & _
        DateConvert.DtoN(mseToDate.Text).ToString & ",@DetailCode  =" & DetailAccCode.Text & ", @DirMode   =" & (CmbType.SelectedIndex + 1).ToString & ", @OnlyUpdateDateRange  =" & _
        IIf(RadLock.SelectedIndex = 0, "1", "0") & ",@UpdateManualDoc   =" & IIf(chkManualDocs.Checked = True, "1", "0") & ",@RDNo   =" & IIf(RadLock.SelectedIndex <> 2 Or TxtRDNo.Text.Trim = "", "NULL", TxtRDNo.Text) & ",@GoodCode =" & _
         IIf(RadLock.SelectedIndex <> 3 Or TxtGoodCode.Text.Trim = "", "NULL", "'" & TxtGoodCode.Text & "'") & " ,@BatchNo =" & IIf(RadLock.SelectedIndex <> 3 Or TxtBatchNo.Text.Trim = "", "NULL", TxtBatchNo.Text) & ", @BatchYear =" & IIf(RadLock.SelectedIndex <> 3 Or TxtBatchYear.Text.Trim = "", "NULL", "'" & TxtBatchYear.Text & "'")

        lngRowAffected = SQLLib.ExecuteX(strMsg, False, 200, False, True, 0, Nothing)

        ' A negative count means failure: the success message is skipped, and the exit label
        ' restores the form and shows the queued errors.
        If lngRowAffected < 0 Then GoTo Acc_Chk_TypeNo_Exit

        cmdExit.Enabled = True
        cmdOk.Enabled = True
        Cursor = System.Windows.Forms.Cursors.Default

        MsgBox("اتمام عمليات انتقال و تبدیل " & CmbType.Text)
        Exit Sub
Acc_Chk_TypeNo_Err:
        ' The error is tested first as an ADO error, then as a VB error. Only when neither matches
        ' is a generic message pushed with lErrno.
        If Not SQLLib.CheckAdoErr(Err, lErrno, False) Then
            If Not SQLLib.CheckVBErr(lErrno) Then
                SQLLib.PushErr("CmdSave: Unknown Error! ", lErrno)
            End If
        End If
' Reached both by falling through from the error handler and by the GoTo after a failed execute.
Acc_Chk_TypeNo_Exit:

        cmdExit.Enabled = True
        cmdOk.Enabled = True
        Cursor = System.Windows.Forms.Cursors.Default
        DevTools.QueryErrors(False)


    End Sub


    Private Sub DataCombo1_Change(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        Dim ASType As String
        Dim ASType2 As String

        ASType = "rdclasscode=10 and RDtype=1 and invcode =  " & CmbType.SelectedValue
        ASType2 = "rdclasscode=10 and RDtype=2  and invcode = " & CmbType.SelectedValue
    End Sub

    Private Sub frmInvVerify_RecDlv_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        UserAcR = UserAccess.AccessRight(pub1.MyUserCode, pub1.objConnect.SystemCode, In_ManageCost)
        Tools.CFP(Me)

        ' IsOn is set False just before the test, so Load always takes the Else branch and
        ' collapses Panel2. For example, with a Panel2 height of 120, the form becomes 536 - 120 =
        ' 416 pixels high.
        ToggleSwitch1.IsOn = False
        If ToggleSwitch1.IsOn = True Then
            Me.Height = 536 + SplitContainer1.Panel2.Height
            SplitContainer1.Panel2Collapsed = False
        Else
            Me.Height = 536 - SplitContainer1.Panel2.Height
            SplitContainer1.Panel2Collapsed = True

        End If
        ' Matches what RadLock_EditValueChanged sets for indexes 0 and 1, so no restriction box is
        ' editable until option 2 or 3 is chosen.
        TxtRDNo.Enabled = False
        TxtGoodCode.Enabled = False
        TxtBatchNo.Enabled = False
        TxtBatchYear.Enabled = False
    End Sub

    Private Sub DetailAccCode_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles DetailAccCode.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        ' F2 opens the chart-code search, which writes into DetailAccCode and DetailAccDesc.
        If KeyCode = System.Windows.Forms.Keys.F2 Then Dsc_Srch.DscSrch(Pub1.enmSearchCode.ChartCode, DetailAccCode, DetailAccDesc, Pub1.CallTypeEnum.Common, "", CType(0, Pub1.enmSystemCode), 0, 0, DevTools.DataLoadType.Common)
    End Sub

    ''' <summary>
    ''' Runs when DetailAccCode gets focus, but selects the text of DetailAccDesc.
    ''' </summary>
    Private Sub DetailAccDesc_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DetailAccCode.Enter
        DetailAccDesc.SelectAll()
    End Sub

    ''' <summary>
    ''' Double-clicking the description enables OK and moves focus to it.
    ''' </summary>
    Private Sub DetailAccDesc_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DetailAccDesc.DoubleClick
        cmdOk.Enabled = True
        cmdOk.Focus()
    End Sub

    Private Sub DetailAccCode_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DetailAccCode.Leave
        With DetailAccCode
            ' Passes the entered code and the description box's text to Tools.RetDetailAcc.
            Tools.RetDetailAcc(.Text, DetailAccDesc.Text)
        End With
        DevTools.stbMsg("")
    End Sub

    ''' <summary>
    ''' Uses the same height formula as Load: the form grows by Panel2's height when the switch is
    ''' on and shrinks by it when off.
    ''' </summary>
    Private Sub ToggleSwitch1_Toggled(sender As Object, e As EventArgs) Handles ToggleSwitch1.Toggled
        If ToggleSwitch1.IsOn = True Then
            Me.Height = 536 + SplitContainer1.Panel2.Height
            SplitContainer1.Panel2Collapsed = False
        Else
            Me.Height = 536 - SplitContainer1.Panel2.Height
            SplitContainer1.Panel2Collapsed = True

        End If
    End Sub

    Private Sub txtGoodCode_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles TxtGoodCode.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        ' F3 and F2 both fill TxtGoodCode and TxtGoodName, which cmdOK requires for option 3.
        If KeyCode = System.Windows.Forms.Keys.F3 Then
            Dsc_Srch.SearchCatSpec(TxtGoodCode.Text, TxtGoodName.Text)
        End If

        If KeyCode = System.Windows.Forms.Keys.F2 Then
            Dsc_Srch.DscSrch(Pub1.enmSearchCode.GoodCode, TxtGoodCode, TxtGoodName, Pub1.CallTypeEnum.Common, "", CType(0, Pub1.enmSystemCode), 0, 0, DevTools.DataLoadType.Common)
        End If
    End Sub

    Private Sub RadLock_EditValueChanged(sender As Object, e As EventArgs) Handles RadLock.EditValueChanged

        ' The fourth item's value is Nothing, so the code goes by index, not by EditValue.
        ' Disabling a box keeps any text already in it, but cmdOK sends only the values of the
        ' boxes that the chosen option enables.
        Select Case RadLock.SelectedIndex
            Case 0
                TxtRDNo.Enabled = False
                TxtGoodCode.Enabled = False
                TxtBatchNo.Enabled = False
                TxtBatchYear.Enabled = False
            Case 1
                TxtRDNo.Enabled = False
                TxtGoodCode.Enabled = False
                TxtBatchNo.Enabled = False
                TxtBatchYear.Enabled = False
            Case 2
                TxtRDNo.Enabled = True
                TxtGoodCode.Enabled = False
                TxtBatchNo.Enabled = False
                TxtBatchYear.Enabled = False
            Case 3
                TxtRDNo.Enabled = False
                TxtGoodCode.Enabled = True
                TxtBatchNo.Enabled = True
                TxtBatchYear.Enabled = True
            Case Else

        End Select
    End Sub
End Class
