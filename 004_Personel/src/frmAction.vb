' Records one person's monthly attendance figures (work, overtime, leave, absence, allowances) in
' P_Action, keyed by year, month and Pcode. Load fills the month and shift lists and shows only
' the allowance boxes that have a pay definition; Activated loads the current year, the active
' staff list and the month to use. Entering a code runs pcode_valid, which checks access, reads
' the salary type and any existing row, then moves the form through SetState; save inserts or
' updates that row and steps to the next person, and delete removes it. For monthly-paid staff,
' SetWork keeps Work at the month ceiling (MaxWork) minus the deduction fields. Save and delete
' both refuse once PF16_V2 returns rows for the period.
Imports VB = Microsoft.VisualBasic
Imports C1.Win.C1Input
Imports JMPUB.Pub1
Imports JMPUB.Tools
Friend Class frmAction
    Inherits DevExpress.XtraEditors.XtraForm
    ''' <summary>
    ''' Set to True only at the end of Load and not cleared in this code, so the lookups in
    ''' Activated run again on every activation after loading.
    ''' </summary>
    Private FLoad As Boolean
    ''' <summary>
    ''' Active staff list, ordered by Pcode; its position drives previous/next navigation and holds
    ''' the current person's row for pcode_valid.
    ''' </summary>
    Private PId As BindingSource = New BindingSource
    ''' <summary>
    ''' Holds the P_Action row, if any, for the chosen year, month and person; save reads prepay
    ''' from it and delete checks it is not empty.
    ''' </summary>
    Private Act As System.Data.DataTable
    Private pconst As System.Data.DataTable
    ''' <summary>
    ''' One row here locks the month to its moonth value; no rows lets the user pick the month.
    ''' </summary>
    Private Q_1 As System.Data.DataTable
    ''' <summary>
    ''' Reread before save and delete; any row stops the change.
    ''' </summary>
    Private Q_2 As System.Data.DataTable
    ''' <summary>
    ''' Hour ceiling used by SetWork and by the save check for monthly pay: the month length, or 220
    ''' when the person's Karmand field is non-zero.
    ''' </summary>
    Private MaxWork As Double
    ''' <summary>
    ''' Keeps the month-length ceiling so MaxWork can be restored when the next person's Karmand is
    ''' zero.
    ''' </summary>
    Private O_MaxWork As Double
    ''' <summary>
    ''' Current form state, 1 to 4: 1 after Load or New, 2 when the person has no row yet, 3 when a
    ''' row exists, 4 after a save, a delete or a delete refused for the period.
    ''' </summary>
    Private Cstate As Short
    ''' <summary>
    ''' Rights of the current user, read once in Load and checked by save, delete, new and code
    ''' entry.
    ''' </summary>
    Dim UserAcR As JMPUB.Pub1.typAccess
    Dim rsSalary As DataTable

    ''' <summary>
    ''' SalaryType from the person's latest salary order: 0 is monthly pay, where Work is computed
    ''' and locked; any other value leaves Work editable and only warns above 250 hours.
    ''' </summary>
    Dim m_salaryType As Short
    ''' <summary>
    ''' Throws away the current year and month when no current year is set, and shows the shift-time
    ''' box only when ShiftType is 2.
    ''' </summary>
    Private Sub frmAction_Activated(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Me.Activated
        If FLoad = True Then
            pconst = JMPUB.SQLLib.UseX("P_Constant")
            If pconst.Rows.Count = 0 Then
                JMPUB.Message.Msg("سال جاري را مشخص كنيد")
                Me.Close()
            Else
                If Len(Trim(pconst.Rows(0)("Cyear"))) = 0 Then
                    JMPUB.Message.Msg("سال جاري را مشخص كنيد")
                    Me.Close()
                End If
                Yeeaar.Text = pconst.Rows(0)("cyear")
                If pconst.Rows(0)("ShiftType") <> 2 Then
                    ShftTime_Label.Visible = False
                    ShiftTime.Visible = False
                End If
            End If
            PId.DataSource = JMPUB.SQLLib.UseX("P_Personel", " IdLeaveCause is null ", , " Pcode ")
            Act = JMPUB.SQLLib.UseX("P_Action")
            ' The month list index is month number minus 1, so moonth 5 selects index 4 and
            ' MaxWork is computed for month 5 of the current year.
            Q_1 = JMPUB.SQLLib.UseX("PF16_V1")
            If Q_1.Rows.Count = 0 Then
                mnth.Visible = False
                Moonth.Visible = True
                Moonth.Enabled = True
            Else
                mnth.Visible = True
                Moonth.Visible = False
                Moonth.SelectedIndex = Q_1.Rows(0)("moonth") - 1
                MaxWork = MoonthLength(Val(Yeeaar.Text), Moonth.SelectedIndex + 1)
                O_MaxWork = MaxWork
                mnth.Text = Amonth(Q_1.Rows(0)("moonth"))
                Moonth.Enabled = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' Form-level keys are passed to MoveHandle; Moonth turns KeyPreview off while it has focus so
    ''' the list keeps its own arrow keys.
    ''' </summary>
    Private Sub frmAction_KeyDown(ByVal eventSender As Object, ByVal eventArgs As KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        MoveHandle(KeyCode)
    End Sub
    ''' <summary>
    ''' Fills the lists and allowance labels; Activated then does the data loading once FLoad is
    ''' set.
    ''' </summary>
    Private Sub frmAction_Load(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles MyBase.Load
        Dim PayDef As System.Data.DataTable
        Dim Const_Renamed As System.Data.DataTable
        Me.UserAcR = JMPUB.UserAccess.AccessRight(MyUserCode, _
            objConnect.SystemCode, 810)
        CntFrm(Me)
        m_salaryType = 0
        ' The list position plus 1 is the month number written to P_Action, so these twelve
        ' entries must stay in calendar order.
        Moonth.Items.Add("فروردين")
        Moonth.Items.Add("ارديبهشت")
        Moonth.Items.Add("   خرداد")
        Moonth.Items.Add("     تير")
        Moonth.Items.Add("   مرداد")
        Moonth.Items.Add("  شهريور")
        Moonth.Items.Add("     مهر")
        Moonth.Items.Add("    ابان")
        Moonth.Items.Add("     اذر")
        Moonth.Items.Add("      دي")
        Moonth.Items.Add("    بهمن")
        Moonth.Items.Add("   اسفند")
        ' SelectedIndex of this list is saved as the Shift column and later restored from it, so
        ' the order of these five entries is part of the stored data.
        ShiftCode.Items.Add("    عادي     ")
        ShiftCode.Items.Add("  ده  درصد  ")
        ShiftCode.Items.Add("22.5 درصد")
        ShiftCode.Items.Add("  20 درصد ")
        ShiftCode.Items.Add("  15 درصد ")
        Moonth.SelectedIndex = 0
        Cstate = 1
        PayDef = New System.Data.DataTable
        Const_Renamed = New System.Data.DataTable
        Const_Renamed = JMPUB.SQLLib.UseX("P_Constant")
        If Const_Renamed.Rows.Count > 0 Then
            ' Each optional allowance (traffic, lunch, default lunch, default wash) is shown only
            ' if its code in P_Constant finds a pay definition; a null code is replaced by -1 so
            ' the condition stays a well-formed number.
            PayDef = JMPUB.SQLLib.UseX("P_NcPayDefId", " PDCode = " & IIf(VB.IsDBNull(Const_Renamed.Rows(0).Item("NCTraficCode")), -1, Const_Renamed.Rows(0).Item("NCTraficCode")))
            If PayDef.Rows.Count > 0 Then
                Lbltrafic.Visible = True
                Lbltrafic.Text = ": " & Trim(NullCheck(PayDef.Rows(0).Item("PDDEsc"), ""))
                Trafic.Visible = True
            End If

            PayDef = JMPUB.SQLLib.UseX("P_NcPayDefId", " PDCode = " & IIf(VB.IsDBNull(Const_Renamed.Rows(0).Item("NCLunchCode")), -1, Const_Renamed.Rows(0).Item("NCLunchCode")))
            If PayDef.Rows.Count > 0 Then
                lblLunch.Visible = True
                lblLunch.Text = ": " & Trim(NullCheck(PayDef.Rows(0).Item("PDDEsc"), ""))
                Lunch.Visible = True
            End If

            PayDef = JMPUB.SQLLib.UseX("P_NcPayDefId", " PDCode = " & IIf(VB.IsDBNull(Const_Renamed.Rows(0).Item("NcDefLunchCode")), -1, Const_Renamed.Rows(0).Item("NcDefLunchCode")))
            If PayDef.Rows.Count > 0 Then
                lblDefLunch.Visible = True
                lblDefLunch.Text = ": " & Trim(NullCheck(PayDef.Rows(0).Item("PDDEsc"), ""))
                DefLunch.Visible = True
            End If
            PayDef = JMPUB.SQLLib.UseX("P_NcPayDefId", " PDCode = " & IIf(VB.IsDBNull(Const_Renamed.Rows(0).Item("NcDefWash")), -1, Const_Renamed.Rows(0).Item("NcDefWash")))
            If PayDef.Rows.Count > 0 Then
                lblDefWash.Visible = True
                lblDefWash.Text = ": " & Trim(NullCheck(PayDef.Rows(0).Item("PDDEsc"), ""))
                DefWash.Visible = True
            End If
        End If


        FLoad = True
    End Sub
    ''' <summary>
    ''' Moves the form between states by encoding the pair as old*10 + new: going from 1 to 2 gives
    ''' 12, which locks year, month and code and opens the entry fields. Pairs not listed leave
    ''' Cstate unchanged, and 41 only records the new state without touching any control.
    ''' </summary>
    Public Sub SetState(ByRef NState As Short)
        Dim Transistion As Short

        If (Cstate = NState) Then Exit Sub
        Transistion = CShort(Cstate) * CShort(10) + NState

        Select Case Transistion
            Case 41
            Case 12
                Yeeaar.Enabled = False
                Moonth.Enabled = False
                Pcode.Enabled = False
                ShiftCode.Enabled = True
                L2.Enabled = True
                ' Work stays locked for monthly pay because SetWork derives it from MaxWork and
                ' the deduction fields.
                If m_salaryType <> 0 Then
                    Work.Enabled = True
                Else
                    Work.Enabled = False
                End If
                m_Next.Enabled = True
                m_Prev.Enabled = True
                m_Save.Enabled = True
                m_del.Enabled = False
            Case 13
                Yeeaar.Enabled = False
                Moonth.Enabled = False
                Pcode.Enabled = False
                ShiftCode.Enabled = True
                L2.Enabled = True
                If m_salaryType <> 0 Then
                    Work.Enabled = True
                Else
                    Work.Enabled = False
                End If
                m_Next.Enabled = True
                m_Prev.Enabled = True
                m_Save.Enabled = True
                m_del.Enabled = True
            ' Going back to code entry from a record disables moving and saving until a new code
            ' is checked.
            Case 21
                Pcode.Enabled = True
                m_Next.Enabled = False
                m_Prev.Enabled = False
                m_Save.Enabled = False
            Case 24
                Yeeaar.Enabled = False
                Moonth.Enabled = False
                Pcode.Enabled = True
                ShiftCode.Enabled = False
                L2.Enabled = False
                m_Save.Enabled = False
                m_Next.Enabled = True
                m_Prev.Enabled = True
            Case 31
                Pcode.Enabled = True
                m_Save.Enabled = False
                m_Next.Enabled = False
                m_Prev.Enabled = False
                m_del.Enabled = False
            Case 34
                Yeeaar.Enabled = False
                Moonth.Enabled = False
                Pcode.Enabled = True
                ShiftCode.Enabled = False
                L2.Enabled = False
                m_Next.Enabled = True
                m_Prev.Enabled = True
                m_Save.Enabled = False
                m_del.Enabled = False
            ' From the post-save state, a checked code reopens editing but keeps previous/next off
            ' until the next save or delete.
            Case 42
                Pcode.Enabled = False
                L2.Enabled = True
                If m_salaryType <> 0 Then
                    Work.Enabled = True
                Else
                    Work.Enabled = False
                End If
                ShiftCode.Enabled = True
                m_Save.Enabled = True
                m_Next.Enabled = False
                m_Prev.Enabled = False
            Case 43
                Pcode.Enabled = False
                L2.Enabled = True
                If m_salaryType <> 0 Then
                    Work.Enabled = True
                Else
                    Work.Enabled = False
                End If
                ShiftCode.Enabled = True
                m_Save.Enabled = True
                m_Next.Enabled = False
                m_Prev.Enabled = False
                m_del.Enabled = True
            Case Else
                Exit Sub
        End Select
        Cstate = NState
    End Sub
    ''' <summary>
    ''' Validates the typed code, then loads that person's data into the fields and sets state 2 for
    ''' a new row or 3 for an existing one. Each failure shows a message and exits without changing
    ''' state.
    ''' </summary>
    Private Sub pcode_valid()
        Dim RVal1 As System.Data.DataTable
        Dim RVal As System.Data.IDbTransaction = Nothing
        ' Any runtime error from here on makes execution continue at the next statement instead of
        ' stopping the method.
        On Error Resume Next

        If Len(Trim(Pcode.Text)) = 0 Then
            JMPUB.Message.Msg("كد پرسنلي را وارد كنيد")
            Pcode.Focus()
            Exit Sub
        End If
        If Not JMPUB.Tools.IsNormal((Pcode.Text)) Then
            JMPUB.Message.Msg("!كد پرسنل بايستي مقدار صحيح بزرگتر از صفر باشد")
            Pcode.Text = ""
            Pcode.Focus()
            Exit Sub
        End If
        ' Outside developer mode a person can be opened only if a salary order exists whose cost
        ' code is allowed for this user type and system.
        If Not objConnect.DeveloperFlag Then
            cond = " SELECT Pcode FROM P_SalaryOrder S  " _
                & "INNER JOIN dbo.I_LimitInvUserType L ON S.CostCode = L.DetailCode " _
                & "WHERE pcode=" & SqlNumber(Pcode.Text) & " AND L.UserTypeCode = " & objConnect.UserTypeCode & " AND  L.SysCode  = " & objConnect.SystemCode _
                & " AND L.AllowFlag = 1  "
            RVal1 = JMPUB.SQLLib.SelectX(cond, RVal, "", True, 0, 200, False, False, 3600)
            If RVal1.Rows.Count = 0 Then
                MsgBox("برای پرسنل فوق یا حکم صادر نشده یا شما دسترسی ندارید")
                Exit Sub
            End If
        End If
        ' The person is found in the list of active staff, which stays whole for the move to the next one after a save.
        Dim Found As Integer = PId.Find("Pcode", Val(Pcode.Text))

        If Found < 0 Then
            JMPUB.Message.Msg("كد پرسنلي معتبر وارد كنيد")
            Pcode.Text = "" : Family.Text = "" : Pcode.Focus() : Exit Sub
        Else
            PId.Position = Found
            Family.Text = Trim(PId.Current("LNAME")) & " " & Trim(PId.Current("FNAME"))
        End If

        ' The person's default shift is shown first; an existing P_Action row replaces it below
        ' with its saved Shift.
        ShiftCode.SelectedIndex = PId.Current("shiftcode")

        If PId.Current("Karmand") <> 0 Then
            MaxWork = 220
        Else
            MaxWork = O_MaxWork
        End If
        ' The latest salary order decides monthly versus hourly; with no order m_salaryType keeps
        ' the previous person's value and only the label shows unknown.
        rsSalary = JMPUB.SQLLib.UseX("P_SalaryOrderLast", " Pcode = " & SqlNumber(Pcode.Text))


        If rsSalary.Rows.Count > 0 Then
            m_salaryType = rsSalary.Rows(0).Item("SalaryType")
            If m_salaryType = 0 Then
                saltypedesc.Text = "حقوق ماهيانه"
            Else
                saltypedesc.Text = "حقوق ساعتي"
            End If

        Else
            saltypedesc.Text = "نامعلوم"
        End If


        cond = " Yeeaar = " & SqlNumber(Yeeaar.Text) & " And Moonth = " & Str(Moonth.SelectedIndex + 1) & " And Pcode = " & SqlNumber(Pcode.Text)
        Act = JMPUB.SQLLib.UseX("P_Action", cond)

        If Act.Rows.Count = 0 Then
            If Not VB.IsDBNull(PId.Current("idLeaveCause")) Then
                JMPUB.Message.Msg("پرسنل منفصل شده است")
                Pcode.Text = "" : Family.Text = ""
                Pcode.Focus()
                Exit Sub
            End If

            ' A new row for a monthly-paid person starts with Work at the full ceiling; hourly
            ' staff start blank.
            If m_salaryType = 0 Then
                Work.Text = JMPUB.Tools.AmountFormat(Str(MaxWork))
            Else
                Work.Text = ""
            End If

            Over.Text = "" : OverHoliday.Text = "" : Night.Text = "" : Defwork.Text = ""
            VacWithS.Text = "" : VacNonS.Text = "" : seekAmount.Text = "" : Absence.Text = "" : ShiftTime.Text = ""
            Friday.Text = "" : Disease.Text = "" : Trafic.Text = "" : Lunch.Text = "" : DefLunch.Text = "" : DefWash.Text = "" : Mision.Text = ""
            ShiftCode.SelectedIndex = PId.Current("Shiftcode")
            SetState(2)
        Else
            ' Stored zeros are shown as empty boxes, and SqlNumber turns empty boxes back into 0
            ' on save.
            Work.Text = IIf(Act.Rows(0).Item("work") = 0, "", Act.Rows(0).Item("work"))
            Over.Text = IIf(Act.Rows(0).Item("over") = 0, "", Act.Rows(0).Item("over"))
            OverHoliday.Text = IIf(Act.Rows(0).Item("overHoliday") = 0, "", Act.Rows(0).Item("overHoliday"))
            Night.Text = IIf(Act.Rows(0).Item("night") = 0, "", Act.Rows(0).Item("night"))
            Defwork.Text = IIf(Act.Rows(0).Item("defwork") = 0, "", Act.Rows(0).Item("defwork"))
            VacWithS.Text = IIf(Act.Rows(0).Item("vacwiths") = 0, "", Act.Rows(0).Item("vacwiths"))
            VacNonS.Text = IIf(Act.Rows(0).Item("vacnons") = 0, "", Act.Rows(0).Item("vacnons"))
            seekAmount.Text = IIf(Act.Rows(0).Item("seek") = 0, "", Act.Rows(0).Item("seek"))
            Absence.Text = IIf(Act.Rows(0).Item("absence") = 0, "", Act.Rows(0).Item("absence"))
            ShiftTime.Text = IIf(Act.Rows(0).Item("ShiftTime") = 0, "", Act.Rows(0).Item("ShiftTime"))
            Friday.Text = IIf(Act.Rows(0).Item("friday") = 0, "", Act.Rows(0).Item("friday"))
            Disease.Text = IIf(Act.Rows(0).Item("disease") = 0, "", Act.Rows(0).Item("disease"))
            Trafic.Text = IIf(Act.Rows(0).Item("trafic") = 0, "", Act.Rows(0).Item("trafic"))
            Lunch.Text = IIf(Act.Rows(0).Item("lunch") = 0, "", Act.Rows(0).Item("lunch"))
            DefLunch.Text = IIf(Act.Rows(0).Item("deflunch") = 0, "", Act.Rows(0).Item("deflunch"))
            DefWash.Text = IIf(Act.Rows(0).Item("defWash") = 0, "", Act.Rows(0).Item("defWash"))
            Mision.Text = IIf(Act.Rows(0).Item("mision") = 0, "", Act.Rows(0).Item("mision"))
            ShiftCode.SelectedIndex = Act.Rows(0).Item("Shift")
            SetState(3)
        End If
        ' Monthly pay starts at the first deduction field since Work is computed; hourly pay
        ' starts at Work.
        If m_salaryType = 0 Then
            Defwork.Focus()
        Else
            Work.Focus()

        End If
    End Sub
    ''' <summary>
    ''' Deletes the shown person's row after rights, period and confirmation checks.
    ''' </summary>
    Private Sub m_del_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles m_del.Click
        If Not Me.UserAcR.IsDel Then
            JMPUB.Message.Msg("اجازه حذف نداريد")
            Exit Sub
        End If
        If Act.Rows.Count = 0 Then Exit Sub
        ' This period check uses only year and month, so any PF16_V2 row for the month blocks
        ' deleting any person.
        cond = " Yeeaar = " & SqlNumber(Yeeaar.Text) & " And Moonth = " & Str(Moonth.SelectedIndex + 1)
        Q_2 = JMPUB.SQLLib.UseX("PF16_V2", cond)
        If Q_2.Rows.Count > 0 Then
            JMPUB.Message.Msg("براي اين ركورد حقوق محاسبه شده است")
            SetState(4)
            Exit Sub
        End If
        If JMPUB.Message.Msg("آيا مي خواهيد حذف شود؟", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub
        ' Act is reread with the person's key so the row is confirmed to still exist just before
        ' the DELETE uses the same condition.
        cond = " Yeeaar = " & SqlNumber(Yeeaar.Text) & " And Moonth = " & Str(Moonth.SelectedIndex + 1) & " And Pcode = " & SqlNumber(Pcode.Text)
        Act = JMPUB.SQLLib.UseX("P_Action", cond)
        If Act.Rows.Count = 0 Then
            JMPUB.Message.Msg("كاركرد ماه فوق اين پرسنل وارد نشده")
            Pcode.Text = "" : Family.Text = ""
            Exit Sub
        End If

        If JMPUB.SQLLib.ExecuteX("DELETE FROM P_Action WHERE " & cond) < 0 Then
            MsgBox("ERROR")
            Exit Sub
        End If
        SetState(4)
        Pcode.Focus()
    End Sub
    Private Sub m_exit_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles m_exit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Clears every entry field and returns to state 1 so a code can be typed; from state 4 this
    ''' only records state 1.
    ''' </summary>
    Private Sub m_new_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles m_new.Click
        If Not Me.UserAcR.IsWrite Then
            JMPUB.Message.Msg("اجازه ثبت نداريد")
            Exit Sub
        End If
        Work.Text = "" : Over.Text = "" : OverHoliday.Text = "" : Night.Text = "" : Defwork.Text = ""
        VacWithS.Text = "" : VacNonS.Text = "" : seekAmount.Text = "" : Absence.Text = "" : ShiftTime.Text = ""
        Friday.Text = "" : Disease.Text = "" : Trafic.Text = "" : Lunch.Text = "" : DefLunch.Text = "" : DefWash.Text = "" : Mision.Text = ""
        ShiftCode.SelectedIndex = -1
        SetState(1)
        Pcode.Focus()
    End Sub
    ''' <summary>
    ''' MovePrevious and MoveNext stay put at the ends of the list, so the same person is reloaded
    ''' there.
    ''' </summary>
    Private Sub m_Prev_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles m_Prev.Click
        PId.MovePrevious()
        If PId.Count > 0 Then
            Pcode.Text = PId.Current("Pcode")
            Call pcode_valid()
        End If
    End Sub
    Private Sub m_Next_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles m_Next.Click
        PId.MoveNext()
        If PId.Count > 0 Then
            Pcode.Text = PId.Current("Pcode")
            Call pcode_valid()
        End If
    End Sub
    ''' <summary>
    ''' Checks limits, then inserts a new P_Action row or updates the existing one and places the
    ''' next person's code in the box.
    ''' </summary>
    Private Sub m_Save_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles m_Save.Click
        Dim SqlT As String
        Dim RVal As Long
        If Not Me.UserAcR.IsWrite Then
            JMPUB.Message.Msg("اجازه ثبت نداريد")
            Exit Sub
        End If
        If m_salaryType <> 0 Then
            If Val(AmountUnFormat(Work.Text)) > 250 Then
                If MsgBox("ساعت كاركرد بالا است.آيا مطمئن هستيد؟", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub
            End If
        Else
            ' Rejects Work above the ceiling left after deductions by more than 0.01: with MaxWork
            ' 200, Defwork 8 and Absence 4 the limit is 188, so Work 188.5 is refused.
            If (Val(Work.Text) - (MaxWork - Val(Defwork.Text) - Val(VacWithS.Text) - Val(seekAmount.Text) - Val(VacNonS.Text) - Val(Absence.Text) - Val(Disease.Text) - Val(Mision.Text))) > 0.01 Then
                MsgBox("جمع كاركرد بيش از سقف ماه است")
                Exit Sub
            End If
        End If
        If Val(Trim(Yeeaar.Text)) = 0 Then JMPUB.Message.Msg("سال جاري را مشخص كنيد") : Exit Sub
        ' SelectedIndex + 1 is 0 only when no month is selected.
        If Val(Trim(Moonth.SelectedIndex + 1)) = 0 Then JMPUB.Message.Msg("ماه كاركرد را مشخص كنيد") : Exit Sub
        If Trim(Pcode.Text) = "" Then JMPUB.Message.Msg("كد پرسنلي را مشخص كنيد") : Exit Sub
        cond = " Yeeaar = " & SqlNumber(Yeeaar.Text) & " And Moonth = " & Str(Moonth.SelectedIndex + 1) & " And Pcode = " & SqlNumber(Pcode.Text)
        Q_2 = JMPUB.SQLLib.UseX("PF16_V2", cond)
        If Q_2.Rows.Count > 0 Then
            JMPUB.Message.Msg("براي اين ماه  حقوق محاسبه شده است")
            Exit Sub
        End If
        cond = " Yeeaar = " & SqlNumber(Yeeaar.Text) & " And Moonth = " & Str(Moonth.SelectedIndex + 1) & " And Pcode = " & SqlNumber(Pcode.Text)
        Act = JMPUB.SQLLib.UseX("P_Action", cond)
        ' Act is reread here so the choice between INSERT and UPDATE reflects the database at save
        ' time.
        If Act.Rows.Count = 0 Then
            SqlT = " INSERT INTO P_Action (Pcode,Moonth,Yeeaar,[Work],[Over],overHoliday,night,defwork,vacwiths,vacnons,Seek,absence,trafic,lunch,deflunch,defWash,Disease,mision,prepay,Shift,Friday,ShiftTime) VALUES ("
            SqlT = SqlT & SqlNumber(Pcode.Text)
            SqlT = SqlT & "," & CStr(Moonth.SelectedIndex + 1)
            SqlT = SqlT & "," & SqlNumber(Yeeaar.Text)
            SqlT = SqlT & "," & SqlNumber(Work.Text)
            SqlT = SqlT & "," & SqlNumber(Over.Text)
            SqlT = SqlT & "," & SqlNumber(OverHoliday.Text)
            SqlT = SqlT & "," & SqlNumber(Night.Text)
            SqlT = SqlT & "," & SqlNumber(Defwork.Text)
            SqlT = SqlT & "," & SqlNumber(VacWithS.Text)
            SqlT = SqlT & "," & SqlNumber(VacNonS.Text)
            SqlT = SqlT & "," & SqlNumber(seekAmount.Text)
            SqlT = SqlT & "," & SqlNumber(Absence.Text)
            SqlT = SqlT & "," & SqlNumber(Trafic.Text)
            SqlT = SqlT & "," & SqlNumber(Lunch.Text)
            SqlT = SqlT & "," & SqlNumber(DefLunch.Text)
            SqlT = SqlT & "," & SqlNumber(DefWash.Text)
            SqlT = SqlT & "," & SqlNumber(Disease.Text)
            SqlT = SqlT & "," & SqlNumber(Mision.Text)
            ' A new row starts with prepay 0; an update keeps the stored prepay, with null written
            ' as 0.
            SqlT = SqlT & ",0"
            ' The shift list index itself is stored, as -1 if nothing is selected.
            SqlT = SqlT & "," & CStr(ShiftCode.SelectedIndex)
            SqlT = SqlT & "," & SqlNumber(Friday.Text) & "," & SqlNumber(ShiftTime.Text) & ")"
        Else
            SqlT = " UPDATE P_Action SET [work] ="
            SqlT = SqlT & SqlNumber(Work.Text)
            SqlT = SqlT & ", [Over] =" & SqlNumber(Over.Text)
            SqlT = SqlT & ", overHoliday =" & SqlNumber(OverHoliday.Text)
            SqlT = SqlT & ", night =" & SqlNumber(Night.Text)
            SqlT = SqlT & ", defwork =" & SqlNumber(Defwork.Text)
            SqlT = SqlT & ", vacwiths =" & SqlNumber(VacWithS.Text)
            SqlT = SqlT & ", vacnons =" & SqlNumber(VacNonS.Text)
            SqlT = SqlT & ", Seek =" & SqlNumber(seekAmount.Text)
            SqlT = SqlT & ", absence =" & SqlNumber(Absence.Text)
            SqlT = SqlT & ", trafic =" & SqlNumber(Trafic.Text)
            SqlT = SqlT & ", lunch =" & SqlNumber(Lunch.Text)
            SqlT = SqlT & ", deflunch =" & SqlNumber(DefLunch.Text)
            SqlT = SqlT & ", defWash =" & SqlNumber(DefWash.Text)
            SqlT = SqlT & ", Disease =" & SqlNumber(Disease.Text)
            SqlT = SqlT & ", mision =" & SqlNumber(Mision.Text)
            SqlT = SqlT & ", prepay =" & IIf(VB.IsDBNull(Act.Rows(0).Item("prepay")), 0, Act.Rows(0).Item("prepay"))
            SqlT = SqlT & ", Shift =" & ShiftCode.SelectedIndex
            SqlT = SqlT & ", Friday =" & SqlNumber(Friday.Text) & ", ShiftTime =" & SqlNumber(ShiftTime.Text)
            SqlT = SqlT & " WHERE  Yeeaar = " & SqlNumber(Yeeaar.Text) & " And Moonth = " & Str(Moonth.SelectedIndex + 1) & " And Pcode = " & SqlNumber(Pcode.Text)
        End If
        RVal = JMPUB.SQLLib.ExecuteX(SqlT)
        If RVal < 0 Then MsgBox("ERROR")
        ' Only the next code is placed in the box; its data loads when Enter runs pcode_valid, and
        ' state 4 locks the fields until then.
        If PId.Count > 0 Then
            PId.MoveNext()
            If PId.Position <= PId.Count - 1 Then Pcode.Text = PId.Current("pcode")
        End If

        SetState(4)
        Pcode.Focus()
    End Sub
    ''' <summary>
    ''' For monthly pay, Work = MaxWork minus Defwork, VacWithS, seekAmount, VacNonS, Absence,
    ''' Disease and Mision; with MaxWork 200, Defwork 8 and VacWithS 16, Work becomes 176.
    ''' </summary>
    Sub SetWork()
        If m_salaryType = 0 Then
            Work.Text = JMPUB.Tools.AmountFormat(Str(MaxWork - Val(Defwork.Text) - Val(VacWithS.Text) - Val(seekAmount.Text) - Val(VacNonS.Text) - Val(Absence.Text) - Val(Disease.Text) - Val(Mision.Text)))

        End If
        ' A negative result, from deductions above the ceiling, is shown as 0.
        If Val(Work.Text) < 0 Then Work.Text = 0
    End Sub
    ''' <summary>
    ''' Turns a box into SQL number text: blank becomes "0", otherwise AmountUnFormat is applied and
    ''' Val converts it, and Str gives a leading space for positives, as " 12".
    ''' </summary>
    Private Function SqlNumber(ByVal Value As String) As String
        If Len(Trim(Value)) = 0 Then Return "0"
        Return Str(Val(AmountUnFormat(Value)))
    End Function
    Private Sub Moonth_Enter(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Moonth.Enter
        Me.KeyPreview = False
        SetWork()
    End Sub
    Private Sub Moonth_KeyDown(ByVal eventSender As Object, ByVal eventArgs As KeyEventArgs) Handles Moonth.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If KeyCode = 13 Then MoveHandle(KeyCode)
    End Sub
    ''' <summary>
    ''' A month change recomputes the month ceiling and, for monthly pay, Work.
    ''' </summary>
    Private Sub Moonth_Leave(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Moonth.Leave
        Me.KeyPreview = True
        MaxWork = MoonthLength(Val(Yeeaar.Text), Moonth.SelectedIndex + 1)
        O_MaxWork = MaxWork
        SetWork()
    End Sub
    ''' <summary>
    ''' Checked on every change, so a non-numeric character empties the box at once.
    ''' </summary>
    Private Sub OverHoliday_TextChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles OverHoliday.TextChanged

        If (IsNumeric(OverHoliday.Text) Or Len(Trim(OverHoliday.Text)) = 0) Then
        Else
            OverHoliday.Text = ""
            OverHoliday.Focus()
        End If
    End Sub
    Private Sub OverHolidy_Change()
    End Sub
    ''' <summary>
    ''' Enter checks the code, key code 113 (F2) opens the personnel search and copies a non-zero
    ''' pick into the box, and other keys go to MoveHandleKey; all of it requires read rights.
    ''' </summary>
    Private Sub Pcode_KeyDown(ByVal eventSender As Object, ByVal eventArgs As KeyEventArgs) Handles Pcode.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        If Not Me.UserAcR.IsRead Then
            JMPUB.Message.Msg("اجازه مشاهده نداريد")
            Exit Sub
        End If
        If KeyCode = 13 Then
            pcode_valid()
        ElseIf KeyCode = 113 Then
            Call DscSrch(JMPUB.Pub1.enmSearchCode.enmPcode, Pcode, Pcode, JMPUB.Pub1.CallTypeEnum.Modal_Menu3, "3")
            If CDbl(fvpCode) <> 0 Then Pcode.Text = CStr(fvpCode)
        Else
            MoveHandleKey(KeyCode)
        End If
    End Sub
    Private Sub Pcode_Leave(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Pcode.Leave
        Call SetWork()
    End Sub
    ''' <summary>
    ''' The deduction fields follow one pattern: accept a number or blank, format it, otherwise
    ''' clear and refocus, then rerun SetWork so Work follows the change.
    ''' </summary>
    Private Sub SeekAmount_Leave(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles seekAmount.Leave
        If (IsNumeric(seekAmount.Text) Or Len(Trim(seekAmount.Text)) = 0) Then
            seekAmount.Text = JMPUB.Tools.AmountFormat(seekAmount.Text)
        Else
            seekAmount.Text = ""
            seekAmount.Focus()
        End If
        Call SetWork()
    End Sub
    ''' <summary>
    ''' The allowance boxes are only checked for being numeric; they are not formatted and do not
    ''' affect Work.
    ''' </summary>
    Private Sub Trafic_Leave(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Trafic.Leave
        If Len(Trim(Trafic.Text)) = 0 Then Exit Sub
        If Not IsNumeric(Trafic.Text) Then
            Trafic.Text = ""
            Trafic.Focus()
        Else
        End If
    End Sub
    Private Sub Lunch_Leave(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Lunch.Leave
        If Len(Trim(Lunch.Text)) = 0 Then Exit Sub
        If Not IsNumeric(Lunch.Text) Then
            Lunch.Text = ""
            Lunch.Focus()
        Else
        End If
    End Sub
    Private Sub DefLunch_Leave(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles DefLunch.Leave
        If Len(Trim(DefLunch.Text)) = 0 Then Exit Sub
        If Not IsNumeric(DefLunch.Text) Then
            DefLunch.Text = ""
            DefLunch.Focus()
        Else
        End If
    End Sub
    Private Sub DefWash_Leave(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles DefWash.Leave
        If Len(Trim(DefWash.Text)) = 0 Then Exit Sub
        If Not IsNumeric(DefWash.Text) Then
            DefWash.Text = ""
            DefWash.Focus()
        Else
        End If
    End Sub
    ''' <summary>
    ''' Work, Over, Night and Friday are checked and formatted the same way but do not call SetWork,
    ''' since they are not deductions.
    ''' </summary>
    Private Sub Work_Leave(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Work.Leave
        If (IsNumeric(Work.Text) Or Len(Trim(Work.Text)) = 0) Then
            Work.Text = JMPUB.Tools.AmountFormat(Work.Text)
        Else
            Work.Text = ""
            Work.Focus()
        End If
    End Sub
    Private Sub Over_Leave(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Over.Leave
        If (IsNumeric(Over.Text) Or Len(Trim(Over.Text)) = 0) Then
            Over.Text = JMPUB.Tools.AmountFormat(Over.Text)
        Else
            Over.Text = ""
            Over.Focus()
        End If
    End Sub
    Private Sub Night_Leave(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Night.Leave
        If (IsNumeric(Night.Text) Or Len(Trim(Night.Text)) = 0) Then
            Night.Text = JMPUB.Tools.AmountFormat(Night.Text)
        Else
            Night.Text = ""
            Night.Focus()
        End If
    End Sub
    Private Sub Friday_Leave(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Friday.Leave
        If (IsNumeric(Friday.Text) Or Len(Trim(Friday.Text)) = 0) Then
            Friday.Text = JMPUB.Tools.AmountFormat(Friday.Text)
        Else
            Friday.Text = ""
            Friday.Focus()
        End If
    End Sub
    Private Sub Mision_Leave(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Mision.Leave
        If (IsNumeric(Mision.Text) Or Len(Trim(Mision.Text)) = 0) Then
            Mision.Text = JMPUB.Tools.AmountFormat(Mision.Text)
        Else
            Mision.Text = ""
            Mision.Focus()
        End If
        Call SetWork()
    End Sub
    Private Sub VacWiths_Leave(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles VacWithS.Leave
        If (IsNumeric(VacWithS.Text) Or Len(Trim(VacWithS.Text)) = 0) Then
            VacWithS.Text = JMPUB.Tools.AmountFormat(VacWithS.Text)
        Else
            VacWithS.Text = ""
            VacWithS.Focus()
        End If
        Call SetWork()
    End Sub
    Private Sub VacNons_Leave(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles VacNonS.Leave
        If (IsNumeric(VacNonS.Text) Or Len(Trim(VacNonS.Text)) = 0) Then
            VacNonS.Text = JMPUB.Tools.AmountFormat(VacNonS.Text)
        Else
            VacNonS.Text = ""
            VacNonS.Focus()
        End If
        Call SetWork()
    End Sub
    Private Sub Disease_Leave(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Disease.Leave
        If (IsNumeric(Disease.Text) Or Len(Trim(Disease.Text)) = 0) Then
            Disease.Text = JMPUB.Tools.AmountFormat(Disease.Text)
        Else
            Disease.Text = ""
            Disease.Focus()
        End If
        Call SetWork()
    End Sub
    Private Sub DefWork_Leave(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Defwork.Leave
        If (IsNumeric(Defwork.Text) Or Len(Trim(Defwork.Text)) = 0) Then
            Defwork.Text = JMPUB.Tools.AmountFormat(Defwork.Text)
        Else
            Defwork.Text = ""
            Defwork.Focus()
        End If
        Call SetWork()
    End Sub
    Private Sub Absence_Leave(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Absence.Leave
        If (IsNumeric(Absence.Text) Or Len(Trim(Absence.Text)) = 0) Then
            Absence.Text = JMPUB.Tools.AmountFormat(Absence.Text)
        Else
            Absence.Text = ""
            Absence.Focus()
        End If
        Call SetWork()
    End Sub
    Private Sub ShiftTime_Leave(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles ShiftTime.Leave
        If (IsNumeric(ShiftTime.Text) Or Len(Trim(ShiftTime.Text)) = 0) Then
            ShiftTime.Text = JMPUB.Tools.AmountFormat(ShiftTime.Text)
        Else
            ShiftTime.Text = ""
            ShiftTime.Focus()
        End If
        ' A shift time above 227.34 is replaced by 0.
        If Val(ShiftTime.Text) > 227.34 Then
            ShiftTime.Text = 0
        End If


    End Sub

End Class
