' Maintains per-employee amounts in P_NCPayDef for one year, month, type and pay definition, where
' a row is keyed by Yeeaar, Moonth, Pcode, PDType and PDCode. Load checks access rights, fills the
' twelve Persian month names, takes the year from P_Constant and picks the month from curDate.
' Pressing Enter in pcode runs pcode_valid, which shows any stored amount and the employee's name.
' Save then inserts or updates that row, and Delete removes it. Both refuse when P_Fish already
' has rows for that year and month.
Option Strict Off
Option Explicit On
Imports JMPUB
Partial Friend Class frmNCPD
    Inherits DevExpress.XtraEditors.XtraForm
    ''' <summary>
    ''' Lookup results refilled on every call: pid holds personnel rows, Nc the matching P_NCPayDef
    ''' row, rsFish the P_Fish check.
    ''' </summary>
    Dim pid, Nc, rsFish As DataTable
    ''' <summary>
    ''' Filter text shared by all handlers; each method rebuilds it before use, so no earlier value
    ''' is relied on.
    ''' </summary>
    Dim cond As String
    ''' <summary>
    ''' Filled in Load for access right 863; isDel gates cmdDel_Click and isWrite gates
    ''' m_Save_Click.
    ''' </summary>
    Dim UserAcR As JMPUB.Pub1.typAccess

    Private Sub Amount_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Amount.Leave
        m_save.Focus()
    End Sub

    ''' <summary>
    ''' Deletes the single row matched by all five key fields, after the access check and the P_Fish
    ''' check for the month.
    ''' </summary>
    Private Sub cmdDel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDel.Click
        If Not UserAcR.isDel Then
            JMPUB.Message.eMsg(JMPUB.Message.enmMssg.AcDel)
            Exit Sub
        End If
        ' Months are stored 1-based: SelectedIndex 0 becomes Moonth = 1 and SelectedIndex 11
        ' becomes 12.
        cond = " Yeeaar = " & yeeaar.Text & " And Moonth = " & Str(Moonth.SelectedIndex + 1)
        rsFish = UseX("P_Fish", cond)
        If rsFish.Rows.Count > 0 Then
            Msg("براي اين ماه  حقوق محاسبه شداست.ثبت ممكن نيست")
            Exit Sub
        End If

        cond = "  DELETE FROM P_NCPayDef " & _
               " WHERE Yeeaar = " & yeeaar.Text & _
               " And Moonth = " & Str(Moonth.SelectedIndex + 1) & _
               " And Pcode  = " & Val(pcode.Text) & _
               " And PDType = " & Str(IIf(pdtype(0).Checked, 0, 1)) & _
               " And PDCode = " & Str(CDbl(PayDef.SelectedValue))

        ' Only a negative ExecuteX result counts as failure, so deleting zero rows still reports
        ' success.
        If Not (ExecuteX(cond) < 0) Then
            MsgBox("حذف انجام شد")
        Else
            MsgBox("error in delete ")
        End If
        pcode.Focus()

    End Sub

    Private Sub frmNCPD_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated

    End Sub

    ''' <summary>
    ''' Form-level key handling goes through MoveHandle; it is bypassed while Moonth has focus
    ''' because KeyPreview is turned off there.
    ''' </summary>
    Private Sub frmNCPD_KeyDown(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        MoveHandle(KeyCode)
    End Sub

    Private Sub frmNCPD_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim Dt As DataTable

        CntFrm(Me)
        UserAcR = JMPUB.UserAccess.AccessRight(MyUserCode, objConnect.SystemCode, 863)

        ' Initial PayDef list filtered on pdcode = 0; pdtype_CheckedChanged replaces this source
        ' once a type option is checked.
        DtcNcISource.DataSource = UseX("P_NCPayDefId", " pdcode = 0 ")
        PayDef.DataSource = DtcNcISource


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

        '-----find param from constant table
        yeeaar.Text = CurYear

        ' The CurYear value set just above is overwritten by CYear from the first P_Constant row;
        ' if the table is empty, Load stops before the PayDef, option and month defaults below are
        ' set.
        Dt = UseX("P_Constant")
        If Dt.Rows.Count = 0 Then
            Msg("Internal Error. Constant is Empty")
            Exit Sub
        End If
        yeeaar.Text = Dt.Rows(0)("CYear")

        PayDef.SelectedValue = CStr(1)

        Moonth.SelectedIndex = 0

        ' If this changes the option's state, pdtype_CheckedChanged runs and reloads PayDef with
        ' the PDtype = 0 list.
        pdtype(0).Checked = True

        ' Characters 6 and 7 of curDate give the month; for example "07" gives 7, so SelectedIndex
        ' 6. Values outside 0 to 11 fall back to the first month.
        Moonth.SelectedIndex = Val(Mid(curDate, 6, 2)) - 1
        If Moonth.SelectedIndex < 0 Or Moonth.SelectedIndex > 11 Then Moonth.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' A blank code clears the name and amount. If no row exists yet, only employees with a null
    ''' idLeaveCause are accepted. If a row exists, any employee with that code is accepted and a
    ''' null InAmount shows as 0. An unknown code clears all fields and returns focus to pcode.
    ''' </summary>
    Private Sub pcode_valid()

        If Len(Trim(pcode.Text)) = 0 Then
            FLname.Text = ""
            Amount.Text = ""
            Exit Sub
        End If
        cond = " Yeeaar = " & yeeaar.Text & " And Moonth = " & Str(Moonth.SelectedIndex + 1) & " And Pcode  = " & Val(pcode.Text) & " And PDType = " & Str(IIf(pdtype(0).Checked, 0, 1)) & " And PDCode = " & Str(CDbl(PayDef.SelectedValue))

        Nc = UseX("P_NCPayDef", cond)
        If Nc.Rows.Count = 0 Then
            Amount.Text = ""
            pid = UseX("P_personel", " idLeaveCause is Null And Pcode = " & Val(pcode.Text))
        Else
            Amount.Text = IIf(IsDBNull(Nc.Rows(0)("InAmount")), 0, Nc.Rows(0)("InAmount"))
            pid = UseX("P_personel", " Pcode = " & Val(pcode.Text))
        End If

        If pid.Rows.Count = 0 Then

            pcode.Text = ""
            FLname.Text = ""
            Amount.Text = ""
            pcode.Focus()
            Exit Sub
        End If

        FLname.Text = Trim(pid.Rows(0)("Lname")) & " " & Trim(pid.Rows(0)("Fname"))

    End Sub

    Private Sub m_Save_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles m_save.Click
        Dim s As String
        If Not UserAcR.isWrite Then
            JMPUB.Message.eMsg(JMPUB.Message.enmMssg.AcWrite)
            Exit Sub
        End If

        If Len(Trim(pcode.Text)) = 0 Then
            Msg("كد پرسنلي را وارد كنيد")
            pcode.Text = ""
            pcode.Focus()
            Exit Sub
        End If

        ' These controls are disabled even when the P_Fish check below then refuses the save, and
        ' this form's code never re-enables them.
        If (Moonth.Enabled = True) Or (PayDef.Enabled = True) Then
            PayDef.Enabled = False
            Moonth.Enabled = False
            SSPanel1.Enabled = False
        End If

        cond = " Yeeaar = " & yeeaar.Text & " And Moonth = " & Str(Moonth.SelectedIndex + 1)
        rsFish = UseX("P_Fish", cond)
        If rsFish.Rows.Count > 0 Then
            Msg("براي اين ماه  حقوق محاسبه شداست.ثبت ممكن نيست")
            Exit Sub
        End If
        cond = " Yeeaar = " & yeeaar.Text & " And Moonth = " & Str(Moonth.SelectedIndex + 1) & " And Pcode  = " & Val(pcode.Text) & " And PDType = " & Str(IIf(pdtype(0).Checked, 0, 1)) & " And PDCode = " & Str(CDbl(PayDef.SelectedValue))
        Nc = UseX("P_NCPayDef", cond)
        ' A new row needs an employee with a null idLeaveCause. An existing row is updated through
        ' the same cond, which also resets AcAmount to 0. Val turns a blank Amount into 0.
        If Nc.Rows.Count = 0 Then
            pid = UseX("P_personel", " idLeaveCause is Null And Pcode = " & Val(pcode.Text))
            If pid.Rows.Count = 0 Then
                Msg("كد پرسنلي را وارد كنيد")
                pcode.Text = ""
                FLname.Text = ""
                pcode.Focus()
                Exit Sub
            End If
            s = "INSERT P_NCPayDef( " & _
                "Yeeaar,Moonth,PDType,pdcode,Pcode,InAmount,AcAmount) " & _
                "Values(" & yeeaar.Text & ", " & (Moonth.SelectedIndex + 1) & " ," & IIf(pdtype(0).Checked, 0, 1) & " ," & PayDef.SelectedValue & " ," & Val(pcode.Text) & " ," & Val(Amount.Text) & " ," & "0" & ")"
        Else
            s = "UPDATE P_NCPayDef " & _
                "SET  InAmount =" & Val(Amount.Text) & " ,AcAmount =0 WHERE " & cond
        End If
        If ExecuteX(s) < 0 Then
            MsgBox("ثبت انجام نشد")
        Else
            MsgBox("ثبت انجام شد")
        End If
        pcode.Focus()
    End Sub
    Private Sub m_exit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles m_exit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' KeyPreview is off while Moonth has focus, so Enter reaches Moonth_KeyDown and moves focus to
    ''' PayDef instead of going to MoveHandle; Moonth_Leave turns it back on.
    ''' </summary>
    Private Sub Moonth_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Moonth.Enter
        MyBase.KeyPreview = False
    End Sub

    Private Sub Moonth_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Moonth.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If KeyCode = 13 Then
            PayDef.Focus()
        End If
    End Sub

    Private Sub Moonth_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Moonth.Leave
        MyBase.KeyPreview = True
    End Sub

    Private Sub Pcode_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles pcode.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If KeyCode = 13 Then
            pcode_valid()
        End If
    End Sub


    ''' <summary>
    ''' Only the newly checked option reloads PayDef: index 0 lists PDtype 0 and index 1 lists
    ''' PDtype 1, both limited to PayType = 2.
    ''' </summary>
    Private Sub pdtype_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles pdtype.CheckedChanged
        If eventSender.Checked Then
            Dim Index As Short = pdtype.GetIndex(eventSender)
            If Index = 0 Then
                DtcNcISource.DataSource = UseX("P_NCPayDefId", " PDtype = 0 And PayType = 2 ")

            Else
                DtcNcISource.DataSource = UseX("P_NCPayDefId", " PDtype = 1 And PayType = 2  ")

            End If

        End If
    End Sub

End Class
