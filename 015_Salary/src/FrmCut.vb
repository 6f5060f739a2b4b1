' Lets a user look up an employee by personnel code and either record a separation on their
' P_Personel row or clear one. A separation is a leave cause, a leave date, a year and a month. On
' load the form reads the user's access rights, fills the month and leave-cause lists, and starts
' in state 1, where only the code box is editable. Pressing Enter in that box runs pcode_valid,
' which loads the row, fills the display fields and moves to state 2 or 3 depending on whether
' idLeaveCause is null. m_Cut_Click and m_Return_Click write the update and then return the form
' to state 1 through Set_State.
Imports JMPUB
Imports JMPUB.DateConvert
Imports Salary.DevTools
Imports JMPUB.SQLLib
Imports JMPUB.Tools
Imports JMPUB.Pub1

Friend Class FrmCut
	Inherits DevExpress.XtraEditors.XtraForm
	Dim FLoad As Boolean
    ''' <summary>
    ''' Rows for the employee found by the last lookup in pcode_valid; each lookup replaces them.
    ''' </summary>
    Dim pid As DataTable
	''' <summary>
	''' Current UI state: 1 waits for a personnel code, 2 means the loaded employee has no leave
	''' cause and may be separated, and 3 means one is set and may be reversed. After load, only
	''' Set_State changes it.
	''' </summary>
	Dim Cstate As Short
    ''' <summary>
    ''' Access rights read at load; both write handlers stop when IsWrite is false.
    ''' </summary>
    Dim UserAcR As JMPUB.Pub1.typAccess
	
	Private Sub FrmCut_KeyDown(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		Dim KeyAscii As Short = KeyCode
		' Form-level key handling passes the raw key code to MoveHandle.
		MoveHandle(KeyAscii)
	End Sub
	
	Private Sub FrmCut_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        UserAcR = JMPUB.UserAccess.AccessRight(CInt(MyUserCode), objConnect.SystemCode, 804)
        CntFrm(Me)
		' Items are added in calendar order, so SelectedIndex + 1 is the month number stored in
		' LeaveMonth.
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
		txtYear.Text = CurYear
        ' Leave causes come from P_Base rows with BaseType 3; the SelectedValue of this list is
        ' what gets written to idLeaveCause.
        LeaveCause.DataSource = UseX("P_Base", " BaseType = 3 ", Nothing, "", 0, 200, False, 3600)
		' The form starts in state 1; Set_State only handles moves out of state 1 or back into it.
		Cstate = 1
	End Sub
	
	Sub Set_State(ByRef NState As Short)
		'Set New State and Do Nessessary actions
		
		If Cstate = NState Then Exit Sub
		' Old and new state are packed into one two-digit key, so Cstate 1 and NState 3 give 13.
		' Only 12, 13, 21 and 31 are handled; any other pair shows a message and leaves Cstate
		' unchanged.
		Select Case Cstate * 10 + NState
			Case 12
				Pcode.Enabled = False
				LeaveCause.Enabled = True
				LeaveDate.Enabled = True
				m_Cut.Enabled = True
			' State 3 opens only the return action, and the separation fields stay locked so the
			' stored values are shown read-only.
			Case 13
				Pcode.Enabled = False
				LeaveCause.Enabled = False
				LeaveDate.Enabled = False
				m_Return.Enabled = True
			Case 21
				Pcode.Enabled = True
				m_Cut.Enabled = False
				LeaveCause.Enabled = False
				LeaveDate.Enabled = False
				m_Return.Enabled = False
			' Back in state 1, both actions and the separation fields are locked until the next
			' lookup.
			Case 31
				Pcode.Enabled = True
				m_Cut.Enabled = False
				m_Return.Enabled = False
				LeaveCause.Enabled = False
				LeaveDate.Enabled = False
			Case Else
				MsgBox(" Error In Set_State: CState =  " & Str(Cstate))
				Exit Sub
		End Select
		'Install New State
		Cstate = NState
	End Sub
	
	Private Sub pcode_valid()
		Dim RS As New DataTable
		Dim str3 As String
		Dim str4 As String
		Dim msg As String
		Dim Style As MsgBoxStyle
		If Len(Trim(Pcode.Text)) = 0 Then
			msg = "كد پرسنلي را وارد كنيد"
			Style = MsgBoxStyle.OkOnly
			Message.Msg(msg, Style)
			Pcode.Focus()
		Else
			' The code must pass IsNormal before it is concatenated into the query condition.
			If IsNormal(Pcode.Text) = False Then
				msg = "!كد پرسنل بايستي مقدار صحيح بزرگتر از صفر باشد"
				Style = MsgBoxStyle.OkOnly
				Message.Msg(msg, Style)
                Pcode.Text = ""
                Pcode.Focus()
            Else
                cond = " PCode = " & Pcode.Text
                pid = UseX("P_personel", cond, Nothing, "", 0, 200, False, 3600)

                ' When no row matches, the code box is cleared and the state is not changed.
                If pid.Rows.Count = 0 Then

                    msg = "كد پرسنلي موجود نيست"
                    Style = MsgBoxStyle.OkOnly
                    Message.Msg(msg, Style)

                    Pcode.Text = ""
                    Pcode.Focus()

                Else

                    fLname.Text = Trim(pid.Rows.Item(0).Item("lname")) & " " & Trim(pid.Rows.Item(0).Item("Fname"))
                    IdNo.Text = pid.Rows.Item(0).Item("IdNo")

                    str3 = "رسمي"

                    str4 = "قراردادي"

                    EmpType.Text = "ساير"

                    EmpType.Text = IIf(pid.Rows.Item(0).Item("EmpType") = 0, str3, str4)

                    ' A stored date of 0 means none and is shown as the empty date mask; any other
                    ' value is turned into display text by NtoD.
                    EmployDate.Text = IIf(pid.Rows.Item(0).Item("EmployDate") = 0, "____/__/__", NtoD(pid.Rows.Item(0).Item("Employdate")))

                    If pid.Rows.Item(0).Item("LeaveDate") <> 0 Then
                        LeaveDate.Text = NtoD(pid.Rows.Item(0).Item("LeaveDate"))
                    Else
                        LeaveDate.Text = "____/__/__"
                    End If
                    txtYear.Text = IIf(IsDBNull(pid.Rows(0).Item("leaveyear")), 0, pid.Rows(0).Item("leaveyear"))
                    ' A stored month of 1 to 12 becomes index 0 to 11; a null month gives -1,
                    ' which clears the selection.
                    Moonth.SelectedIndex = -1 + IIf(IsDBNull(pid.Rows(0).Item("leaveMonth")), 0, pid.Rows(0).Item("leaveMonth"))

                    If IsDBNull(pid.Rows(0).Item("idLeaveCause")) Then
                        LeaveCause.SelectedIndex = -1
                    Else
                        LeaveCause.SelectedValue = pid.Rows(0).Item("idLeaveCause")
                    End If

                    ' A null idLeaveCause marks an employee who is not separated; m_Return_Click
                    ' writes NULL back to restore that.
                    If Not IsDBNull(pid.Rows(0).Item("idLeaveCause")) Then

                        Dim H_Exist3 As Short = 3
                        Call Set_State(H_Exist3)

                    Else

                        Dim H_Exist4 As Short = 2
                        Call Set_State(H_Exist4)
                    End If

                End If
            End If
        End If

    End Sub

	
	Private Sub m_exit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles m_exit.Click
		Me.Close()
	End Sub
	
	Private Sub m_Return_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles m_Return.Click
		Dim Sql As String
		Dim lRet As Long
		' Write access is checked first, so users without it never reach the update.
		If UserAcR.IsWrite = False Then
			Message.eMsg(Message.enmMssg.CantWriteAcr, MsgBoxStyle.OkOnly)
			Exit Sub
		End If

        If Len(Trim(Pcode.Text)) = 0 Then
            Dim msg As String = "پرسنل را مشخص كنيد"
            Dim Style As MsgBoxStyle = MsgBoxStyle.OkOnly
            Message.Msg(msg, Style)
            Pcode.Focus()
            Exit Sub
        End If
        Dim msg1 As String = "ايا انفصال اين پرسنل لغو شود؟"
        Dim Style1 As MsgBoxStyle = MsgBoxStyle.YesNo
        If Message.Msg(msg1, Style1) = MsgBoxResult.Yes Then
            cond = " Pcode = " & Pcode.Text
            ' A reversal resets the cause to NULL and the date, year and month to 0, the same
            ' values pcode_valid treats as empty.
            Sql = " UPDATE P_Personel SET idLeaveCause="
            Sql = Sql & "NULL"
            Sql = Sql & ", LeaveDate =0"
            Sql = Sql & ", LeaveYear =0"
            Sql = Sql & ", LeaveMonth =0"
            Sql = Sql & "WHERE Pcode=" & Pcode.Text


            lRet = ExecuteX(Sql, False, 200, False, True, 0, Nothing)
            ' A negative return from ExecuteX is reported, but the form still goes back to state
            ' 1.
            If lRet < 0 Then
                MsgBox("ERROR")
            End If
            Dim H_Exist2 As Short = 1
            Call Set_State(H_Exist2)

        End If
    End Sub
	
	Private Sub m_Cut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles m_Cut.Click
		Dim Sql As String
		Dim lRet As Long
		If UserAcR.IsWrite = False Then
			Message.eMsg(Message.enmMssg.CantWriteAcr, MsgBoxStyle.OkOnly)
			Exit Sub
		End If
        Dim msg As String
        Dim Style As MsgBoxStyle

        ' A negative result from DtoN is treated as an invalid date.
        If DtoN(LeaveDate.Text) < 0 Then
            msg = ".تاريخ صحيح نيست"
            Style = MsgBoxStyle.OkOnly
            Message.Msg(msg, Style)
			LeaveDate.Focus()
			Exit Sub
		End If
		If LeaveCause.Text = "" Then
			msg = ".علت انفصال مشخص نيست"
			Style = MsgBoxStyle.OkOnly
			Message.Msg(msg, Style)
			LeaveCause.Focus()
			Exit Sub
		End If
		If Len(Trim(Pcode.Text)) = 0 Then
			msg = "پرسنل را مشخص كنيد"
			Style = MsgBoxStyle.OkOnly
			Message.Msg(msg, Style)
			Pcode.Focus()
			Exit Sub
		End If
		If Len(Trim(txtYear.Text)) = 0 Then
			msg = "سال را مشخص كنيد"
			Style = MsgBoxStyle.OkOnly
			Message.Msg(msg, Style)
			txtYear.Focus()
			Exit Sub
		End If
		
		' The year must lie between 1380 and 1406 inclusive; for example, 1379 or 1407 is
		' rejected.
		If Val(txtYear.Text) < 1380 Or Val(txtYear.Text) > 1406 Then
			msg = "سال صحيح را مشخص كنيد"
			Style = MsgBoxStyle.OkOnly
			Message.Msg(msg, Style)
			txtYear.Focus()
			Exit Sub
		End If
		If Moonth.SelectedIndex < 0 Or Moonth.SelectedIndex > 11 Then
			msg = "ماه را مشخص كنيد"
			Style = MsgBoxStyle.OkOnly
			Message.Msg(msg, Style)
			Moonth.Focus()
			Exit Sub
		End If
		
		msg = "ايا اين پرسنل از خدمت منفصل شده است"
		Style = MsgBoxStyle.YesNo
		If Message.Msg(msg, Style) = MsgBoxResult.Yes Then
			
			Sql = " UPDATE P_Personel SET idLeaveCause="
			Sql = Sql & IIf(Len(Trim(LeaveCause.Text)) = 0, 1, LeaveCause.SelectedValue)
			Sql = Sql & ", LeaveDate =" & DtoN(LeaveDate.Text)
			Sql = Sql & ", LeaveYear =" & Val(txtYear.Text)
			' Index 0 is stored as month 1, the inverse of the mapping in pcode_valid.
			Sql = Sql & ", LeaveMonth =" & Moonth.SelectedIndex + 1
			Sql = Sql & "WHERE Pcode=" & Pcode.Text
			
			lRet = ExecuteX(Sql, False, 200, False, True, 0, Nothing)
			If lRet < 0 Then
				MsgBox("ERROR")
			End If

            Dim H_Exist2 As Short = 1
            Call Set_State(H_Exist2)

        End If
	End Sub
	
	Private Sub Pcode_KeyDown(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Pcode.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		' Enter triggers the lookup; every other key is passed to MoveHandleKey.
		If KeyCode = System.Windows.Forms.Keys.Enter Then
			pcode_valid()
		Else
			Dim KeyAscii As Short = KeyCode
			MoveHandleKey(KeyAscii)
		End If
	End Sub
	
End Class
