' Runs a yearly gift (bonus) calculation for a chosen month. Load fills the year, maximum gift,
' maximum tax and pay-type controls from the P_Constant table. Save checks write permission and
' refuses months at or before the latest month already in P_Pgift for that year. It asks for
' confirmation when P_CalcMonth shows payroll has already been calculated past the chosen month.
' It then opens a transaction on MyCn and runs Calc_Gift, which passes the form's values to the
' stored procedure P_GI_002; the transaction is committed on success and rolled back on failure.
Imports JMPUB.Pub1


Friend Class frmGift
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Filled in Load from access right 840 for MyUserCode; m_Save_Click reads only IsWrite from
    ''' it.
    ''' </summary>
    Private UserAcR As typAccess

    ''' <summary>
    ''' Checking ChkGiftStored forces OptGiftsave on and clears optPrePay and OptAll, so Calc_Gift's
    ''' payment-scope argument becomes 2. Unchecking it clears only OptGiftsave.
    ''' </summary>
    Private Sub Check1_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ChkGiftStored.CheckStateChanged
        If ChkGiftStored.CheckState = System.Windows.Forms.CheckState.Unchecked Then
            OptGiftsave.Checked = False
        Else
            optPrePay.Checked = False
            OptAll.Checked = False
            OptGiftsave.Checked = True
        End If
    End Sub
    Private Sub frmGift_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' Shift takes the modifier bits from the upper word of KeyData but is not used; only
        ' KeyCode goes to MoveHandle.
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        JMPUB.Tools.MoveHandle(KeyCode)
    End Sub
    Private Sub frmGift_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim X, angahe, tf As DataTable

        UserAcR = JMPUB.UserAccess.AccessRight(CShort(MyUserCode), objConnect.SystemCode, 840)

        JMPUB.Tools.CntFrm(Me)

        EmpType.Items.Add((" رسمي"))
        EmpType.Items.Add(("قراردادي"))
        EmpType.Items.Add(("مامور"))
        EmpType.Items.Add(("پيماني"))
        EmpType.Items.Add(("ساير"))
        EmpType.Items.Add(("موقت"))

        Moonth.Items.Add(("فروردين"))
        Moonth.Items.Add(("ارديبهشت"))
        Moonth.Items.Add(("خرداد"))
        Moonth.Items.Add(("تير"))
        Moonth.Items.Add(("مرداد"))
        Moonth.Items.Add(("شهريور"))
        Moonth.Items.Add(("مهر"))
        Moonth.Items.Add(("آبان"))
        Moonth.Items.Add(("آذر"))
        Moonth.Items.Add(("دي"))
        Moonth.Items.Add(("بهمن"))
        Moonth.Items.Add(("اسفند"))

        ' CurYear is only a fallback; CYear from the first P_Constant row replaces it when that
        ' row exists.
        yeeaar.Text = CurYear
        X = JMPUB.SQLLib.UseX("P_Constant")
        If X.Rows.Count > 0 Then
            yeeaar.Text = X.Rows(0)("CYear")
        Else
            MsgBox(" Internal Error. Constant is empty")
        End If

        ' Index 10 is the eleventh of the twelve entries, so Calc_Gift sends month 11 by default.
        Moonth.SelectedIndex = 10
        ' From here on, a failing statement is skipped and the next one runs, so these fields can
        ' stay empty if P_Constant has no row.
        On Error Resume Next
        System.Windows.Forms.Application.DoEvents()

        angahe = JMPUB.SQLLib.UseX("P_Constant")
        MaxTax.Text = JMPUB.Tools.NullCheck(angahe.Rows(0)("NTaxYearGift"))
        MaxGift.Text = JMPUB.Tools.NullCheck(angahe.Rows(0)("MaxYearGift"))

        ' GiftPayType 0 checks the independent option and shows only ChkIndepend, and 1 shows only
        ' ChkWithFish. Any other value shows neither. All of these controls are then disabled, so
        ' the user cannot change them.
        OptIndepend.Checked = IIf(angahe.Rows(0)("GiftPayType") = 0, True, False)
        ChkIndepend.CheckState = IIf(angahe.Rows(0)("GiftPayType") = 0, 1, 0)
        ChkWithFish.CheckState = IIf(angahe.Rows(0)("GiftPayType") = 1, 1, 0)
        OptIndepend.Enabled = False
        OptWithFish.Enabled = False
        ChkIndepend.Visible = IIf(ChkIndepend.CheckState = 1, True, False)
        ChkWithFish.Visible = IIf(ChkWithFish.CheckState = 1, True, False)
        ChkIndepend.Enabled = False
        ChkWithFish.Enabled = False

        ' Rounding is offered only for GiftPayType 0; in every other case ChkRound is unchecked
        ' and hidden, so Calc_Gift sends 0 for rounding.
        ChkRound.CheckState = IIf(OptIndepend.Checked, 1, 0)
        ChkRound.Enabled = IIf(OptIndepend.Checked, True, False)
        ChkRound.Visible = IIf(OptIndepend.Checked, True, False)

    End Sub
    Private Sub m_exit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles m_exit.Click
        Close()
    End Sub
    Private Sub m_Save_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles m_save.Click
        Dim ErrLevel As Short = 1
        Dim DoLevel As Boolean
        Dim OwnTrans As SqlClient.SqlTransaction

        On Error GoTo MyError

        If Not UserAcR.IsWrite Then
            JMPUB.Message.eMsg(JMPUB.Message.enmMssg.AccessDenied)
            Exit Sub
        End If

        ' isnull turns "no gift rows for this year" into 0, which skips the check below.
        Dim x As DataTable = JMPUB.SQLLib.SelectX(" select isnull(Max(Moonth),0) As Moonth From P_Pgift where Yeeaar= " & Str(Val(yeeaar.Text)))

        If x.Rows(0)("Moonth") > 0 Then
            ' Example: if month 5 is already recorded, choosing month 5 or any earlier month stops
            ' here; only month 6 or later continues.
            If Moonth.SelectedIndex + 1 <= x.Rows(0)("Moonth") Then
                Dim smsg As String = " براي ماه " & Str(x.Rows(0)("Moonth")) & " عيدي محاسبه شده است" & vbLf & vbCr & "محاسبه" & " براي ماههاي قبل امكانپذير نيست "
                MsgBox(smsg, MsgBoxStyle.Critical Or MsgBoxStyle.Question Or MsgBoxStyle.MsgBoxRight)
                Exit Sub
            End If
        End If

        Dim y As DataTable = JMPUB.SQLLib.SelectX(" SELECT Yeeaar,Moonth FROM dbo.P_CalcMonth")
        ' Example: if P_CalcMonth holds the same year and month 8, choosing month 6 asks the user,
        ' who may still go ahead.
        If Val(y.Rows(0)("Yeeaar")) >= Val(yeeaar.Text) And Val(y.Rows(0)("Moonth")) > Val(Moonth.SelectedIndex + 1) Then
            Dim smsg As String = " بعد از ماه " & Str(y.Rows(0)("Moonth")) & " محاسبه حقوق انجام شده است" & vbLf & vbCr _
            & " محاسبه" & " براي ماههاي قبل ارقام عیدی صحیح نمی باشد آیا ثبت انجام شود ؟  "
            If MsgBox(smsg, MsgBoxStyle.YesNo Or MsgBoxStyle.MsgBoxRight) = MsgBoxResult.No Then Exit Sub
        End If

        ' DoLevel marks an open transaction, so the error path rolls back only when one exists.
        OwnTrans = MyCn.BeginTransaction
        DoLevel = True
        ' ErrLevel + 1 is an expression, so any change Calc_Gift makes to its ByRef ErrLevel does
        ' not come back here.
        If Calc_Gift(ErrLevel + 1, OwnTrans) Then
            OwnTrans.Commit()
            DoLevel = False
            JMPUB.Message.Msg(" محاسبات عيدي با موفقيت انجام شد", MsgBoxStyle.Information)
        Else
            JMPUB.Message.Msg("محاسبات انجام نشد")
            OwnTrans.Rollback()
            DoLevel = False
            GoTo SqlError
        End If
        ' Save is disabled after success, so the same calculation cannot be run twice from this
        ' form.
        m_save.Enabled = False
        m_exit.Focus()
        Exit Sub
' The error is first classified as an ADO error, then as a VB error, and otherwise pushed as
' unknown. Control then falls into SqlError, which rolls back any open transaction and shows the
' queued errors.
MyError:
        If JMPUB.SQLLib.CheckAdoErr(Err, ErrLevel) = False Then
            If JMPUB.SQLLib.CheckVBErr(ErrLevel) = False Then
                JMPUB.SQLLib.PushErr("CmdSave: Unknown Error! ", ErrLevel)
            End If
        End If
SqlError:
        If DoLevel = True Then
            OwnTrans.Rollback()
            DoLevel = False
        End If
        JMPUB.SQLLib.PushErr("CmdSAve: Can't Complete The Operations!", ErrLevel)
        DevTools.QueryErrors()
        Cursor = System.Windows.Forms.Cursors.Default
    End Sub
    ''' <summary>
    ''' Returns False without touching the database when the year, MaxGift or MaxTax text is not
    ''' numeric.
    ''' </summary>
    Public Function Calc_Gift(ByRef ErrLevel As Short, ByVal Owntrans As System.Data.IDbTransaction) As Boolean
        Dim Optr As String
        Dim DoLevel As Boolean

        Err.Clear()

        If Not IsNumeric(yeeaar.Text) Or Not IsNumeric(MaxGift.Text) Or Not IsNumeric(MaxTax.Text) Then
            Calc_Gift = False
            Exit Function
        End If

        ' The argument order is year, month, max gift, max tax, rounding flag, payment scope
        ' (optPrePay 0, OptAll 1, else 2), calculation type (OptCalcTypeKar 0, OptCalcTypeEmp 1,
        ' else 2) and stored flag. Example: month index 10, rounding checked, OptAll,
        ' OptCalcTypeEmp and not stored end in " 11, …, 1 , 1 , 1 , 0".
        Optr = Str(CDbl(yeeaar.Text)) & " , " & Str(Moonth.SelectedIndex + 1) & " , " & Str(CDbl(MaxGift.Text)) & " , " & Str(CDbl(MaxTax.Text)) & " , " & Str(IIf(ChkRound.CheckState = CheckState.Checked, 1, 0)) & " , " & IIf(optPrePay.Checked, 0, IIf(OptAll.Checked, 1, 2)) & " , " & IIf(OptCalcTypeKar.Checked, 0, IIf(OptCalcTypeEmp.Checked, 1, 2)) & " , " & IIf(ChkGiftStored.Checked, "1", "0")

        Debug.Print(Optr)
        ' A negative ExecuteX result counts as failure; queued errors are shown and the function
        ' returns False.
        If JMPUB.SQLLib.ExecuteX("P_GI_002 " & Optr, , , , , , Owntrans) < 0 Then
            DoLevel = False
            DevTools.QueryErrors(DoLevel)
            GoTo ErrLevel
        End If

        ' Calc_Gift has no handler of its own, so this raised error reaches the caller's MyError.
        If JMPUB.SQLLib.SqlError < 0 Then
            Err.Raise(JMPUB.SQLLib.SqlError, , "Sql Error ")
        End If

        Calc_Gift = True
        Exit Function
ErrLevel:
        Calc_Gift = False
        DoLevel = False

    End Function
    ''' <summary>
    ''' KeyPreview is switched off while Moonth has focus, so the form's KeyDown and MoveHandle do
    ''' not act on list keys; Leave switches it back on.
    ''' </summary>
    Private Sub Moonth_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Moonth.Enter
        KeyPreview = False
    End Sub
    Private Sub Moonth_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Moonth.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        ' Enter (key code 13) moves focus to MaxGift.
        If KeyCode = 13 Then
            MaxGift.Focus()
        End If
    End Sub
    Private Sub Moonth_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Moonth.Leave
        KeyPreview = True
    End Sub

End Class
