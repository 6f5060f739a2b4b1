''' <summary>
''' Builds the accounting document for one year and month from rows already in P_BuyCost, on a form
''' where the user picks the month and document date. Saving first checks the user's write right,
''' that P_BuyCost rows exist for the month and that the date converts to a positive number. It then
''' checks P_CostDoc for an earlier document for that month. Make_Doc fills the document source data
''' outside any transaction. Ins_Doc then writes the document inside a transaction that also removes
''' any earlier temporary document, and the user confirms a commit or a rollback. The shared fields
''' FinancYear_, TempDocNo_ and TD carry values between these steps.
''' </summary>
Friend Class frmMakeDoc_costing
    '****************************************
    Private UserAcR As JMPUB.Pub1.typAccess
    Dim RSCD1, RSDef10, RSDef12, rsDoc, Qr, Wr As DataTable
    Dim res_ As Short
    ''' <summary>
    ''' Empty means no earlier temporary document is to be replaced. When it is set, m_Save_Click
    ''' deletes that document's rows, keyed by this year and TempDocNo_.
    ''' </summary>
    Private FinancYear_ As String
    Private TempDocNo_ As Short
    ''' <summary>
    ''' Document number read back from P_CostDoc by Ins_Doc and shown in the confirmation prompt.
    ''' </summary>
    Dim TD As Integer
    '***************************************************************
    Private Sub frmMakeDoc_costing_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Loads the write right used by m_Save_Click, fills the twelve months and picks a starting
        ' month.
        JMPUB.Tools.CntFrm(Me)

        UserAcR = JMPUB.UserAccess.AccessRight(CShort(JMPUB.Pub1.MyUserCode), JMPUB.Pub1.objConnect.SystemCode, 832)
        '   'Load User Access Rights

        Me.Moonth.Items.Add("فروردين")
        Me.Moonth.Items.Add("ارديبهشت")
        Me.Moonth.Items.Add("خرداد")
        Me.Moonth.Items.Add("تير")
        Me.Moonth.Items.Add("مرداد")
        Me.Moonth.Items.Add("شهريور")
        Me.Moonth.Items.Add("مهر")
        Me.Moonth.Items.Add("آبان")
        Me.Moonth.Items.Add("آذر")
        Me.Moonth.Items.Add("دي")
        Me.Moonth.Items.Add("بهمن")
        Me.Moonth.Items.Add("اسفند")
        Yeeaar.Text = JMPUB.Pub1.CurYear
        DocDate.Text = JMPUB.DateConvert.sdate
        Dim kdt As DataTable = JMPUB.SQLLib.UseX("P_Constant")
        If kdt.Rows.Count > 0 Then
            ' LastMonth is 1-based and the combo index is 0-based, so a LastMonth of 7 selects
            ' index 6.
            Moonth.SelectedIndex = kdt.Rows(0)("LastMonth") - 1
        Else
            ' Characters 6 and 7 of curDate are read as the month, which fits a yyyy/mm/dd layout,
            ' and 1 is subtracted for the 0-based index.
            Me.Moonth.SelectedIndex = Val(Mid(JMPUB.Pub1.curDate, 6, 2)) - 1
        End If
        ' A stored or parsed month outside 1 to 12 would give an out-of-range index, so it falls
        ' back to the first month.
        If Me.Moonth.SelectedIndex < 0 Or Me.Moonth.SelectedIndex > 11 Then
            Me.Moonth.SelectedIndex = 0
        End If
        JMPUB.Tools.CntFrm(Me)
    End Sub
    Private Sub m_exit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles m_exit.Click
        Me.Close()
    End Sub


    ''' <summary>
    ''' Control passes through the checks, then Make_Doc, then one transaction around old-document
    ''' removal and Ins_Doc. Any failure goes to L0/L1, which rolls back an open transaction and
    ''' logs the error.
    ''' </summary>
    Private Sub m_Save_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles m_Save.Click
        Dim Trn As Boolean
        Dim MyTrans As SqlClient.SqlTransaction
        Dim MsgX As String
        Dim ErrLevel As Short = 1 ' Error Handling Variable
        On Error GoTo L0
        Dim Answer As Short
        Dim Ed As DataTable
        '***********************************************
        Dim str_ As String
        If Not UserAcR.IsWrite Then
            JMPUB.Message.eMsg(JMPUB.Message.enmMssg.AccessDenied)
            Exit Sub
        End If
        ' Cleared on each save so a previous click's document keys are not reused.
        FinancYear_ = ""
        TempDocNo_ = -1


        Ed = JMPUB.SQLLib.UseX("P_BuyCost", " Yeeaar = " & Yeeaar.Text & " and  moonth  = " & Str(Me.Moonth.SelectedIndex + 1))
        If Ed.Rows.Count = 0 Then
            MsgX = "بازخريد  در اين ماه محاسبه نشده است"
            JMPUB.Message.Msg(MsgX)
            Exit Sub
        End If
        If JMPUB.DateConvert.DtoN(DocDate.Text) <= 0 Then
            MsgBox("تاريخ  اشتباه است.")
            Exit Sub
        End If

        Ed = JMPUB.SQLLib.UseX("P_CostDoc", " Yeeaar = " & Yeeaar.Text & " and  moonth  = " & Str(Me.Moonth.SelectedIndex + 1))
        If Ed.Rows.Count > 0 Then
            ' A nonzero alDocNo marks a permanent document, which blocks the save with no option
            ' to go on.
            If Ed.Rows(0)("alDocNo") <> 0 Then
                MsgX = "براي اين ماه سند حسابداري ثبت دائم شده است.تا حذف آن امكان ثبت مجدد وجود ندارد ؟"
                Answer = JMPUB.Message.Msg(MsgX)
                Exit Sub
            End If
            MsgX = "براي اين ماه سند حسابداري موقت ثبت  شده است.آيا ادامه ميدهيد ؟"
            Answer = JMPUB.Message.Msg(MsgX, MsgBoxStyle.YesNo)
            ' 6 is the Yes result of a YesNo message box.
            If Answer <> 6 Then Exit Sub
            Me.FinancYear_ = Ed.Rows(0)("FinancYear")
            Me.TempDocNo_ = Ed.Rows(0)("TempDocNo")
        End If

        ' Disabled while the save runs so a second click cannot start it again. Each path that
        ' ends the save enables it again.
        Me.m_Save.Enabled = False
        Me.m_exit.Focus()

        ' Make_Doc runs its statements without MyTrans, so its work is not undone by the rollbacks
        ' below.
        If Make_Doc() Then
            MyTrans = JMPUB.Pub1.MyCn.BeginTransaction()
            Trn = True

            ' The old temporary document is deleted inside the same transaction as the new insert.
            ' A rollback therefore keeps the old document.
            If FinancYear_ <> "" Then
                '''*******************************************************************
                str_ = " Update P_BuyCost Set DocYear = Null , DocNo = Null Where Yeeaar = " & Yeeaar.Text & " And Moonth = " & Str(Me.Moonth.SelectedIndex + 1)
                JMPUB.SQLLib.ExecuteX(str_, , , , , , MyTrans)
                str_ = " Delete from A_AccAutoDocId Where Financyear = " & FinancYear_ & " And tempDocNo = " & TempDocNo_
                JMPUB.SQLLib.ExecuteX(str_, , , , , , MyTrans)
                str_ = " Delete from A_AccDocItems Where Financyear = " & FinancYear_ & " And tempDocNo = " & TempDocNo_
                JMPUB.SQLLib.ExecuteX(str_, , , , , , MyTrans)
                str_ = " Delete from A_AccDocuments Where Financyear = " & FinancYear_ & " And tempDocNo = " & TempDocNo_
                JMPUB.SQLLib.ExecuteX(str_, , , , , , MyTrans)
            End If
            ' ErrLevel + 1 is passed as the error level inside Ins_Doc.
            If Ins_Doc(ErrLevel + 1, MyTrans) Then
                Answer = JMPUB.Message.Msg("سند شماره " & Str(TD) & "توليد شد.آيا ثبت شود ؟", MsgBoxStyle.YesNo)
                If Answer <> 6 Then
                    MyTrans.Rollback()
                    Trn = False
                    JMPUB.Message.Msg("عدم ثبت سند حسابداري ")
                Else
                    MyTrans.Commit()
                    Trn = False
                    JMPUB.Message.Msg("سند حسابداري ثبت شد")
                End If

            Else
                MyTrans.Rollback()
                Trn = False
                JMPUB.Message.Msg("عدم ثبت سند حسابداري ")
                Dim FF As New frmDocProblem
                FF.outcall(CShort(Yeeaar.Text), Me.Moonth.SelectedIndex + 1)
                ' Jumps to the shared cleanup, which logs the failure and enables the button
                ' again.
                GoTo L1
            End If
        Else
            JMPUB.Message.Msg("عدم ثبت سند حسابداري ")
            Dim FF As New frmDocProblem
            FF.outcall(CShort(Yeeaar.Text), Me.Moonth.SelectedIndex + 1)
        End If

        Me.m_Save.Enabled = True
        Exit Sub
L0:
        If Not JMPUB.SQLLib.CheckAdoErr(Err, ErrLevel) Then
            ' Check for VB Errors
            If Not JMPUB.SQLLib.CheckVBErr(ErrLevel) Then
                ' Error is Unknown
                MsgX = "CmdSave: Unknown Error! "
                JMPUB.SQLLib.PushErr(MsgX, ErrLevel)
            End If
        End If
L1:
        ' Trn is True only while MyTrans is open, so a transaction already ended above is not
        ' rolled back a second time.
        If Trn Then
            MyTrans.Rollback()
            Trn = False
        End If
        MsgX = "CmdSAve: Can't Complete The Operations!"
        JMPUB.SQLLib.PushErr(MsgX, ErrLevel)
        DevTools.QueryErrors(False)
        Me.m_Save.Enabled = True
    End Sub

    ''' <summary>
    ''' Returns True only when both statements report no SqlError. A negative SqlError is raised as
    ''' an error so that control goes to L0. There it shows a message box and the function returns
    ''' False.
    ''' </summary>
    Function Make_Doc() As Boolean
        Make_Doc = False
        Err.Clear()
        On Error GoTo L0
        ' Empties P_DDocItemp before P_Doc_BuyCost_Create runs for the chosen month.
        JMPUB.SQLLib.ExecuteX(" Delete from P_DDocItemp ")
        If JMPUB.SQLLib.SqlError < 0 Then
            Err.Raise(JMPUB.SQLLib.SqlError, , " Sql Error ")
        End If

        JMPUB.SQLLib.ExecuteX(" P_Doc_BuyCost_Create " & Me.Yeeaar.Text & " , " & Str(Moonth.SelectedIndex + 1))
        If JMPUB.SQLLib.SqlError < 0 Then
            Err.Raise(JMPUB.SQLLib.SqlError, , " Sql Error ")
        End If
        Return True
        '******************************
L0:
        Dim MsgX As String
        MsgX = "Error # " & Str(Err.Number) & " was generated. " & Chr(13) & Err.Description
        MsgBox(MsgX, 0, "خطادرانجام محاسبات سند")
    End Function
    ''' <summary>
    ''' Returns True only when the document row can be read back from P_CostDoc. It stores that
    ''' row's DocNo in TD. Every statement uses OwnTrans, so the caller's commit or rollback decides
    ''' the outcome.
    ''' </summary>
    Function Ins_Doc(ByRef ErrLevel As Short, ByVal OwnTrans As IDbTransaction) As Boolean
        ' **********************************************************************
        '*****
        On Error GoTo Ela_Err
        Ins_Doc = False
        Dim Rsd As DataTable

        Dim chrf As String = " Yeeaar = " & Me.Yeeaar.Text & " And Moonth = " & Str(Me.Moonth.SelectedIndex + 1)

        ' Clears the document link on the month's P_BuyCost rows before the new document is
        ' inserted.
        JMPUB.SQLLib.ExecuteX(" Update P_BuyCost set DocYear = Null , DocNo = Null Where " & chrf, , , , , , OwnTrans)
        If JMPUB.SQLLib.SqlError < 0 Then
            Err.Raise(JMPUB.SQLLib.SqlError, , " Sql Error in update DocNo to Null  ")
        End If

        Debug.Print(" P_Doc_Insert 605 , " + Yeeaar.Text + " , " + Str(Me.Moonth.SelectedIndex + 1) + " , default , default ," + CStr(JMPUB.DateConvert.DtoN(DocDate.Text)))

        ' The document date is passed as the number from DtoN. The two default arguments leave
        ' those parameters to the procedure's own defaults.
        JMPUB.SQLLib.ExecuteX(" P_Doc_Insert 605 , " + Yeeaar.Text + " , " + Str(Me.Moonth.SelectedIndex + 1) + " , default , default ," + CStr(JMPUB.DateConvert.DtoN(DocDate.Text)), , , , , , OwnTrans)
        If JMPUB.SQLLib.SqlError < 0 Then
            Err.Raise(JMPUB.SQLLib.SqlError, , " Sql Error ")
        End If
        '****************************************************************
        Rsd = JMPUB.SQLLib.UseX("P_CostDoc", " Yeeaar = " & Yeeaar.Text & " and  moonth  = " & Str(Me.Moonth.SelectedIndex + 1), OwnTrans)
        ' With no P_CostDoc row, Z_AutoDocErrorHandle runs in the same transaction and the
        ' function exits returning False.
        If Rsd.Rows.Count = 0 Then
            JMPUB.SQLLib.ExecuteX(" Z_AutoDocErrorHandle 600 ", , , , , , OwnTrans)
            Exit Function

        Else
            TD = Rsd.Rows(0)("DocNo")
        End If
        '****************************************************************
        Return True
' Errors are logged at the given ErrLevel, and the function returns False because of the
' assignment at its start.
Ela_Err:
        If Not JMPUB.SQLLib.CheckAdoErr(Err, ErrLevel) Then
            ' Check for VB Errors
            If Not JMPUB.SQLLib.CheckVBErr(ErrLevel) Then
                ' Error is Unknown
                Dim MsgX As String = "CmdSave: Unknown Error! "
                JMPUB.SQLLib.PushErr(MsgX, ErrLevel)
            End If
        End If
    End Function

End Class
