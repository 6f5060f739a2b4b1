' Reverses a saved buyout calculation for one month of the current year. On load, the form reads
' the year from P_Constant, preselects the latest month stored in P_BuyCost for that year, and
' fills the employment-type filter. The reverse command checks write access, opens a transaction
' on MyCn and passes it to Return_BuyCost. That function deletes any issued document and then the
' matching P_BuyCost rows. The transaction is committed only when Return_BuyCost returns True;
' otherwise it is rolled back.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports JMPUB.Pub1
Imports JMPUB.Tools
Imports JMPUB.SQLLib
Imports JMPUB.Message

Friend Class FrmReBuyCalc
    Dim UserAcR As JMPUB.Pub1.typAccess



    Private Sub FrmBuyRet_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        ' The access right is read once here, and m_RetBuyCalc_Click later checks its IsWrite
        ' flag.
        UserAcR = JMPUB.UserAccess.AccessRight(CShort(MyUserCode), objConnect.SystemCode, 840)

        Call CntFrm(Me)
        Application.DoEvents()

        ' - Fill combo Moonth
        Moonth.Items.Add("فروردين")
        Moonth.Items.Add("ارديبهشت")
        Moonth.Items.Add("خرداد")
        Moonth.Items.Add("تير")
        Moonth.Items.Add("مرداد")
        Moonth.Items.Add("شهريور")
        Moonth.Items.Add("مهر")
        Moonth.Items.Add("آبان")
        Moonth.Items.Add("آذر")
        Moonth.Items.Add("دي")
        Moonth.Items.Add("بهمن")
        Moonth.Items.Add("اسفند")

        Dim dt As DataTable
        ' CurYear stays in the box only when P_Constant returns no rows.
        Me.yeeaar.Text = CurYear

        Application.DoEvents()
        dt = UseX("P_Constant", "")

        ' read current year
        If dt.Rows.Count > 0 Then
            yeeaar.Text = dt.Rows(0).Item("CYear")
        Else
            ' Error Message unknown : Year not found in Table P_Constant
            MsgBox(" Internal Error. Constant is empty")
        End If
        Dim tb1 As DataTable
        ' isnull makes the query return one row even when the year has no buyout rows, so Rows(0)
        ' below always exists. Months are stored 1-based and the combo is 0-based, so a maximum of
        ' 5 selects index 4.
        tb1 = SelectX(" select isnull(Max(Moonth),0) As Moonth From P_BuyCost where Yeeaar= " & Val(yeeaar.Text))
        If tb1.Rows(0).Item("Moonth") > 0 Then
            Moonth.SelectedIndex = tb1.Rows(0).Item("Moonth") - 1
            Moonth.Enabled = False
        Else

            MsgBox("در سال " & yeeaar.Text & "بازخرید محاسبه نشده است", MsgBoxStyle.Critical + MsgBoxStyle.Question + MsgBoxStyle.MsgBoxRight)
            ' With nothing calculated, the month stays editable but the reverse command is
            ' disabled.
            Moonth.Enabled = True
            Moonth.SelectedIndex = 0
            Me.m_RetBuyCalc.Enabled = False

        End If

        ' Index 0 means all types. Any other index i filters on EmpType code i-1; for example,
        ' index 2 filters EmpType = 1.
        EmpType.Items.Add("-- همه انواع استخدام")
        EmpType.Items.Add(" رسمي")
        EmpType.Items.Add("قراردادي")
        EmpType.Items.Add("مامور")
        EmpType.Items.Add("پيماني")
        EmpType.Items.Add("ساير")
        EmpType.Items.Add("موقت")
        EmpType.SelectedIndex = 0

    End Sub
    Private Sub m_exit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles m_exit.Click
        Me.Close()

    End Sub


    Private Sub m_RetBuyCalc_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles m_RetBuyCalc.Click
        Dim cnstep As Short = 1
        Dim AddNew As Boolean

        ' AddNew is True only while the transaction is open and undecided, so the error path rolls
        ' back only a transaction that is still pending.
        On Error GoTo ExeErr

        If Not UserAcR.IsWrite Then
            eMsg(enmMssg.AccessDenied)
            Exit Sub
        End If

        Dim TTrans As SqlClient.SqlTransaction
        TTrans = MyCn.BeginTransaction
        AddNew = True

        If Return_BuyCost(TTrans) Then
            TTrans.Commit()
            AddNew = False

            Msg("  برگشت محاسبات بازخرید با موفقيت انجام شد", vbInformation)
        Else
            Msg(" برگشت محاسبات انجام نشد")
            TTrans.Rollback()
            AddNew = False
            ' This jump skips the error checks, but the failure message and queued errors are
            ' still shown. AddNew is already False here, so no second rollback happens.
            GoTo FinalStateS
        End If
        m_RetBuyCalc.Enabled = False
        m_exit.Focus()
        Exit Sub

ExeErr:
        If Not CheckAdoErr(Err, cnstep) Then
            If Not CheckVBErr(cnstep) Then
                PushErr("CmdSave: Unknown Error! ", cnstep)
            End If
        End If
FinalStateS:
        If AddNew Then
            TTrans.Rollback()
            AddNew = False
        End If
        PushErr("CmdReturn: Can't Complete The Operations!", cnstep)
        QueryErrors(False)
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Returns False when the user declines, the document delete fails, or the row delete fails.
    ''' The caller owns the transaction and must commit or roll it back.
    ''' </summary>
    Public Function Return_BuyCost(ByVal Owntrans As IDbTransaction) As Boolean
        Dim lcRes As Boolean = False

        Application.DoEvents()

        Dim dt As DataTable
        Dim Str As String
        ' delete doc in this month  
        dt = UseX("P_BuyCost", " Yeeaar = " & Val(Me.yeeaar.Text) & " And moonth= " & CStr(Moonth.SelectedIndex + 1) & " And isnull(DocNo , 0) > 0 and 	Pcode in ( select Pcode from P_Personel Where EmpType = " & IIf(EmpType.SelectedIndex = 0, "EmpType", EmpType.SelectedIndex - 1) & "  )", Owntrans)

        ' When index 0 is selected, the filter becomes EmpType = EmpType, which matches every
        ' person whose EmpType is not null. Only the first returned row's DocNo is shown, and only
        ' its Docyear and DocNo are passed to P_spDeleteDoc.
        If dt.Rows.Count > 0 Then
            If MsgBox(" براي باز خرید ماه " & Moonth.Text & " سند صادر شده است . آيا ادامه مي دهيد ؟ " & Chr(10) & Chr(13) & "  شماره سند : " & NullCheck(dt.Rows(0)("DocNo")), vbQuestion + vbYesNo + vbMsgBoxRight) <> vbYes Then
                Exit Function
            End If

            ' delete doc
            Str = "P_spDeleteDoc " & dt.Rows(0)("Docyear") & " , " & dt.Rows(0)("DocNo") & " ,Default , 3 "
            Debug.Print(Str)
            ' A negative result from ExecuteX is treated as failure.
            If ExecuteX(Str, False, , , True, vbCritical, Owntrans) < 0 Then
                PushErr("اشكال در حذف سند !", 0)
                Exit Function
            End If
        End If
        '' delete Buycost Items
        Str = " DELETE FROM dbo.P_BuyCost WHERE Yeeaar = " & Val(Me.yeeaar.Text) & " AND Moonth = " & CStr(Me.Moonth.SelectedIndex + 1) & " and 	Pcode in ( select Pcode from P_Personel Where EmpType = " & IIf(EmpType.SelectedIndex = 0, "EmpType", EmpType.SelectedIndex - 1) & "  )"

        Debug.Print(Str)
        ' The rows are deleted after the document, using the same year, month and employment
        ' filter as the document lookup.
        If ExecuteX(Str, , , , True, vbCritical, Owntrans) < 0 Then
            PushErr("اشكال در حذف باز خرید", 0)
            Exit Function
        End If
        lcRes = True
        Return lcRes
    End Function


End Class
