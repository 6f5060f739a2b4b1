' Edits the single row kept in P_IncOrder and then runs a stored procedure that generates orders
' from it. Loading stops and closes the form if P_PreSalaryOrder has any rows; otherwise it fills
' the fields from P_Constant and the saved P_IncOrder row. The order-type list is re-queried on
' every activation. Saving checks write access and the inputs, replaces the P_IncOrder row with
' the form's values, then calls the procedure named through Z_Config. The numeric boxes filter
' each keystroke through Tools.PrgKeyPress.
Option Strict Off
Option Explicit On
Imports JMPUB



Friend Class frmIncOrder
    Inherits DevExpress.XtraEditors.XtraForm
    ''' <summary>
    ''' Read once in Load; Save refuses to run unless its IsWrite flag is set.
    ''' </summary>
    Dim UserAcR As Pub1.typAccess
    Private FLoad As Boolean
    Dim PSal As DataTable
    Dim cnn As DataTable
    Dim inco As DataTable
    Dim RSOrderType As DataTable
    Dim Q2 As DataTable
    Private Sub frmIncOrder_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        With Me
            ' Runs on every activation, not only the first, so the list is re-queried and the
            ' selection goes back to the first row whenever the form regains focus, dropping any
            ' earlier choice.
            RSOrderType = SQLLib.SelectX(" Select  idBase AS BaseCode, BaseDesc  FROM  P_Base WHERE (BaseType = 2)", Nothing, "", True, 0, 200, False, False, 3600)
            If RSOrderType.Rows.Count > 0 Then
                OrderType.DataSource = RSOrderType
                OrderType.SelectedValue = RSOrderType.Rows(0).Item("BaseCode")
            End If
        End With
    End Sub

    Private Sub frmIncOrder_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Any failing statement is skipped and the next one runs, so an empty P_Constant or a null
        ' P_IncOrder column leaves that field unset instead of aborting the load.
        On Error Resume Next
        UserAcR = UserAccess.AccessRight(MyUserCode, objConnect.SystemCode, 826)

        Call Tools.CntFrm(Me)
        FLoad = True

        If FLoad = True Then
            PSal = SQLLib.UseX("P_PreSalaryOrder", "", Nothing, "", 0, 200, False, 3600)
            ' A single row is enough to block; the form closes before any field is filled.
            If PSal.Rows.Count <> 0 Then
                Message.Msg("به علت وجود احكام پيش نويس امكان توليد احكام سنواتي وجود ندارد.", MsgBoxStyle.OkOnly)
                Me.Close()
                Exit Sub
            End If
            FLoad = False
        End If
        cnn = SQLLib.UseX("P_Constant", "", Nothing, "", 0, 200, False, 3600)
        Yeeaar.Text = cnn.Rows(0).Item("CYear")
        inco = SQLLib.UseX("P_IncOrder", "", Nothing, "", 0, 200, False, 3600)
        ' Only the first row is read; an empty table leaves the fields at their designer defaults.
        If inco.Rows.Count <> 0 Then
            With inco
                OrderNo.Text = .Rows(0).Item("OrderNo")
                ' The month is padded to two digits, giving the YYYY/MM layout that Save later
                ' parses by character position.
                CalcDate.Text = .Rows(0).Item("calcyear") & "/" & Format(.Rows(0).Item("CalcMonth"), "00")
                ActDate.Text = DateConvert.NtoD(.Rows(0).Item("ActDate"))
                ExpireDateStr.Text = .Rows(0).Item("ExpireDateStr")
                OrderDate.Text = DateConvert.NtoD(.Rows(0).Item("OrderDate"))
                If .Rows(0).Item("AutoDelay") = 1 Then
                    AutoDelay.CheckState = System.Windows.Forms.CheckState.Checked
                Else
                    AutoDelay.CheckState = System.Windows.Forms.CheckState.Unchecked
                End If
                ' The rate is stored as a multiplier and shown as a percentage: a stored 1.15
                ' becomes 115 - 100 = 15. Save applies the reverse.
                IncRate.Text = Val(.Rows(0).Item("IncRate") * 100) - 100
                IncAmount.Text = .Rows(0).Item("IncAmount")
                MinDaySalary.Text = .Rows(0).Item("MinDaySalary")
                txtOrderDesc.Text = .Rows(0).Item("OrderDesc")
            End With
        End If
    End Sub

    Private Sub frmIncOrder_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        RSOrderType = Nothing
    End Sub
    Private Sub IncAmount_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles IncAmount.KeyPress
        ' When the key is rejected it comes back as 0 and is marked handled, so it never reaches
        ' the text box. The other numeric boxes use the same pattern.
        Dim KeyAscii As Short = AscW(eventArgs.KeyChar)
        Call Tools.PrgKeyPress(KeyAscii, mduRS.KeyMode.AllowNumberSpacePoint)
        eventArgs.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    Private Sub IncRate_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles IncRate.KeyPress
        Dim KeyAscii As Short = AscW(eventArgs.KeyChar)
        Call Tools.PrgKeyPress(KeyAscii, mduRS.KeyMode.AllowNumberSpacePoint)
        eventArgs.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    Private Sub m_exit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles m_exit.Click
        Me.Close()
    End Sub
    Private Sub m_Save_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles m_Save.Click
        On Error GoTo L0
        Dim errnumber As Short = 1
        Dim ErrCat As Boolean
        Dim SqlStr As String
        Dim cfg As DataTable
        Dim ExecStr As String

        ' Checks run in order and stop at the first failure, moving focus to the field at fault;
        ' only the order-type check shows a message.
        If Me.UserAcR.IsWrite = False Then
            Message.eMsg(Message.enmMssg.AccessDenied, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If Len(Trim(IncRate.Text)) = 0 Then
            IncRate.Focus()
            Exit Sub
        End If
        If Trim(IncRate.Text) = "" Then
            IncRate.Focus()
            Exit Sub
        End If
        If Len(Trim(MinDaySalary.Text)) = 0 Then
            MinDaySalary.Focus()
            Exit Sub
        End If
        ' MinDaySalary must pass Tools.IsNormal and also be nonzero as read by Val.
        If Not Tools.IsNormal(MinDaySalary.Text) Then
            MinDaySalary.Focus()
            Exit Sub
        End If
        If Val(MinDaySalary.Text) = 0 Then
            MinDaySalary.Focus()
            Exit Sub
        End If
        If Trim(OrderType.Text) = "" Then
            MsgBox("نوع حكم را مشخص نماييد")
            OrderType.Focus()
            Exit Sub
        End If
        ' CalcDate must hold digits at characters 1-4 (year) and 6-7 (month); the character in
        ' position 5 is not checked.
        If Not IsNumeric(Mid(CalcDate.Text, 1, 4)) Then
            CalcDate.Focus()
            Exit Sub
        End If

        If Not IsNumeric(Mid(CalcDate.Text, 6, 2)) Then
            CalcDate.Focus()
            Exit Sub
        End If

        ' The rate goes back to a multiplier: 15 becomes 1 + 15/100 = 1.15. Both the act date and
        ' the order date are the first day of the year in Yeeaar, written as text and as DtoN's
        ' converted form. Single quotes in the description and order number are doubled so the SQL
        ' literal stays intact.
        SqlStr = " Insert into P_incorder(IncRate,IncAmount,MinDaySalary,ActDateStr,ActDate, OrderDate,OrderDateStr,OrderDesc,OrderNo,calcyear,CalcMonth,ExpireDateStr,AutoDelay,OrderType" & _
                 " ) values ( " & CStr(1 + Val(IncRate.Text) / 100) & "," & IIf(IsDBNull(IncAmount.Text), 0, Val(IncAmount.Text)) & "," & Val(MinDaySalary.Text) & "," & _
                                  "'" & Trim(Yeeaar.Text) & "/01/01'" & "," & "'" & DateConvert.DtoN(Trim(Yeeaar.Text) & "/01/01") & "'" & "," & "'" & DateConvert.DtoN(Trim(Yeeaar.Text) & "/01/01") & "'" & "," & _
                                  "'" & Trim(Yeeaar.Text) & "/01/01" & "'" & "," & "'" & Replace(txtOrderDesc.Text, "'", "''") & "'" & "," & "'" & Replace(OrderNo.Text, "'", "''") & "'" & "," & _
                                  IIf(IsNumeric(CShort(Mid(CalcDate.Text, 1, 4))), CShort(Mid(CalcDate.Text, 1, 4)), 0) & "," & IIf(IsNumeric(CShort(Mid(CalcDate.Text, 6, 2))), CShort(Mid(CalcDate.Text, 6, 2)), 0) & "," & "'" & ExpireDateStr.Text & "'" & "," & _
                                  IIf(AutoDelay.CheckState <> 0, 1, 0) & "," & OrderType.SelectedValue & ")"
        ' Deleting before inserting keeps exactly one row in the table. If the insert then fails,
        ' control goes to L0 and the table is left empty.
        SQLLib.ExecuteX(" Delete from P_IncOrder", False, 200, False, True, 0, Nothing)
        SQLLib.ExecuteX(SqlStr, False, 200, False, True, 0, Nothing)
        cfg = SQLLib.UseX(" Z_Config", "", Nothing, "", 0, 200, False, 3600)

        ' Exactly one config row is required; zero or several rows stop the save after the new
        ' P_IncOrder row is already written.
        If cfg.Rows.Count <> 1 Then
            MsgBox("Err: Z_Config file is Empty")
            Exit Sub
        Else
            ' If, not IIf, so that a null name is not trimmed. When CompanyShortName is not null, it prefixes the procedure name with an
            ' underscore. For example, "X" gives "X_P_spIncOrder".
            ExecStr = If(IsDBNull(cfg.Rows(0)("CompanyShortName")), "", Trim(cfg.Rows(0)("CompanyShortName")) & "_") + "P_spIncOrder "
            Q2 = SQLLib.SelectX(ExecStr, Nothing, "", True, 0, 200, False, False, 3600)
            ' Both outcomes disable Save, so orders can be generated only once per opening of the
            ' form.
            If SQLLib.SqlError < 0 Then
                Message.Msg("به علت خطااحكام سنوات توليد نشد.", MsgBoxStyle.OkOnly)
                m_Save.Enabled = False
            Else
                Message.Msg("احكام سنوات توليد شد.", MsgBoxStyle.OkOnly)
                m_Save.Enabled = False
            End If
        End If

        m_exit.Focus()

        Exit Sub
L0:
        ' Each checker gets a chance to recognise the error; if neither does, a generic entry is
        ' pushed. A final failure entry is always pushed before DevTools.QueryErrors shows the
        ' queue.
        Dim adoerr As ErrObject = Err()
        If Not SQLLib.CheckAdoErr(adoerr, errnumber, False) Then
            If Not SQLLib.CheckVBErr(errnumber) Then
                Call SQLLib.PushErr("CmdSave: Unknown Error! ", errnumber)
            End If
        End If

        If ErrCat = True Then
            Call SQLLib.PushErr("There are other records with this category.", errnumber)
        End If
        Call SQLLib.PushErr("CmdSave: Can't Complete The Operations!", errnumber)
        Call DevTools.QueryErrors(False)

        Cursor = Cursors.Default
        Return
    End Sub

    Private Sub MinDaySalary_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles MinDaySalary.KeyPress
        Dim KeyAscii As Short = AscW(eventArgs.KeyChar)
        Call Tools.PrgKeyPress(KeyAscii, mduRS.KeyMode.AllowNumberSpacePoint)
        eventArgs.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub OrderType_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles OrderType.KeyPress
        Dim keyascii As Integer = AscW(e.KeyChar)
        ' Uses CheckBetweenTwentyFour rather than the number mode used by the numeric boxes; a
        ' rejected key is suppressed the same way.
        Tools.PrgKeyPress(keyascii, mduRS.KeyMode.CheckBetweenTwentyFour)
        e.KeyChar = ChrW(keyascii)
        If keyascii = 0 Then e.Handled = True
    End Sub
End Class
