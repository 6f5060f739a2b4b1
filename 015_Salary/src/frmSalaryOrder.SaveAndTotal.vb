' Saves one employee's salary order and keeps its displayed total current. m_Save_Click validates
' the form, looks up TableName by Pcode through UseX, then builds either an INSERT or an UPDATE
' statement and runs it through ExecuteX. CalcTot sums the twelve salary boxes into Tot; it runs
' when focus enters the save control and when Sal7 or Sal8 is left, and the save refuses a Tot of
' "0". The CostCode and JobCode key handlers fill their boxes by Enter validation or an F2 search
' form. The code shares class state: cond, Sal, TableName, DepIdTemp and jobIdTemp.
Imports JMPUB
Imports Salary.UserAcR
Imports Microsoft.VisualBasic.Compatibility

Partial Friend Class frmSalaryOrder
	Inherits DevExpress.XtraEditors.XtraForm
    ''' <summary>
    ''' Each check below stops at the first failure, focusing the offending control so the user can
    ''' correct it. Nothing is written until every check, including those after the SQL is built,
    ''' has passed.
    ''' </summary>
    Private Sub m_Save_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles m_Save.Click
        Dim SqlStr As String
        Dim Y As String
        Dim M As String
        Dim res As Long
        ' A user without write access is stopped before any validation or database lookup.
        If Not UserAcR.IsWrite Then
            eMsg(enmMssg.IsNotWrite, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' Pcode is tested untrimmed, unlike the codes that follow, so a Pcode of only spaces
        ' passes this check.
        If Len(Pcode.Text) = 0 Then
            Pcode.Focus()
            Exit Sub
        End If
        If Len(Trim(AstGroupCode.Text)) = 0 Then
            AstGroupCode.Focus()
            Exit Sub
        End If
        If Len(Trim(idOrderType.Text)) = 0 Then
            idOrderType.Focus()
            Exit Sub
        End If
        If Len(Trim(JobCode.Text)) = 0 Then
            JobCode.Focus()
            Exit Sub
        End If
        If Len(Trim(CostCode.Text)) = 0 Then
            CostCode.Focus()
            Exit Sub
        End If
        If Len(Trim(Depcode.Text)) = 0 Then
            Depcode.Focus()
            Exit Sub
        End If

        ' SelectedIndex -1 means nothing is chosen. The index itself is stored later as
        ' SalaryType, so it is zero-based.
        If salaryType.SelectedIndex = -1 Then
            salaryType.Focus()
            Exit Sub
        End If

        ' Disabled date boxes are not checked. DtoN returning a negative number is taken as an
        ' unparseable date.
        If OrderDate.Enabled Then
            If DateConvert.DtoN(OrderDate.Text) < 0 Then
                OrderDate.Focus()
                Exit Sub
            End If
        End If
        If ActDate.Enabled Then
            If DateConvert.DtoN(ActDate.Text) < 0 Then
                ActDate.Focus()
                Exit Sub
            End If
        End If

        If ExpireDateStr.Enabled Then
            ' The bare input mask means the expiry date was left blank, which is allowed. Such a
            ' blank is stored as 0 and as the mask text.
            If ExpireDateStr.Text <> "____/__/__" Then
                If DateConvert.DtoN(ExpireDateStr.Text) < 0 Then
                    ExpireDateStr.Focus()
                    Exit Sub
                End If
            End If
        End If

        ' Only an exact "0" blocks the save. That is what CalcTot writes when every amount is
        ' empty or zero.
        If Trim(Tot.Text) = "0" Then
            Sal1.Focus()
            Exit Sub
        End If

        ' CalcDate is read by position: characters 1–4 give the year and characters 6–7 the month,
        ' skipping the separator at position 5.
        Y = Mid$(CalcDate.Text, 1, 4)
        If Not IsNormal(Y) Then
            Msg("سال محاسبه را مشخص كنيد", MsgBoxStyle.OkOnly)
            CalcDate.Focus()
            Exit Sub
        End If
        M = Mid$(CalcDate.Text, 6, 2)
        If Not IsNormal(M) Then
            Msg("ماه محاسبه را مشخص كنيد", MsgBoxStyle.OkOnly)
            CalcDate.Focus()
            Exit Sub
        End If
        ' An empty box passes, and so does a numeric one without a comma. For example, "1,200" is
        ' rejected, which keeps the digit-group comma out of the SQL. The loop stops at the first
        ' failing box, which IsNumberField has already focused.
        For Each Box As System.Windows.Forms.Control In New System.Windows.Forms.Control() {Pcode, CostCode, txtEmpLevel, txtPost, Sal1, Sal2, Sal3, Sal4, Sal5, Sal6, Sal7, Sal8, Sal9, Sal10, Sal11, Sal12}
            If Not IsNumberField(Box) Then Exit Sub
        Next
        ' cond is kept in a field because the UPDATE branch reuses it as its WHERE clause. No rows
        ' for this Pcode means a new record.
        cond = " Pcode = " & Pcode.Text
        Sal = UseX(TableName, cond, Nothing, "", 0, 200, False, 3600)
        If Sal.Rows.Count = 0 Then
            ' The column list and the value lines below must stay in the same order, because
            ' values are matched to columns by position.
            SqlStr = " INSERT INTO " & TableName & " (Pcode,costcode,DepId,AstGroupCode,idOrderType,EmpLevel,idpost,idjobcode,Sal1,Sal9,Sal10,Sal11,Sal7,Sal4,Sal5,Sal6,Sal12,Sal2,Sal3,Sal8,SalaryType,[Group],Base,OrderDate,expireDate,ExpireDateStr,OrderDatestr,ActDate,ActDatestr,OrderDesc,OrderNo,AutoDelay,CalcYear,CalcMonth) VALUES ("
            SqlStr = SqlStr & IIf((Len(Trim(Pcode.Text)) = 0), "0", Pcode.Text)

            SqlStr = SqlStr & "," & IIf((Len(Trim(CostCode.Text)) = 0), "0", CostCode.Text)
            SqlStr = SqlStr & "," & DepIdTemp
            ' An empty group or order-type selection is written as 1, not 0.
            SqlStr = SqlStr & "," & IIf((Len(Trim(AstGroupCode.SelectedValue)) = 0), "1", AstGroupCode.SelectedValue)
            SqlStr = SqlStr & "," & IIf((Len(Trim(idOrderType.SelectedValue)) = 0), "1", idOrderType.SelectedValue)
            SqlStr = SqlStr & "," & IIf((Len(Trim(txtEmpLevel.Text)) = 0), "0", txtEmpLevel.Text)
            ' An empty post is stored as SQL NULL, while the other empty numeric boxes become 0.
            SqlStr = SqlStr & "," & IIf((Len(Trim(txtPost.Text)) = 0), "NULL", txtPost.Text)
            SqlStr = SqlStr & "," & jobIdTemp
            SqlStr = SqlStr & "," & IIf((Len(Trim(Sal1.Text)) = 0), "0", Sal1.Text)
            SqlStr = SqlStr & "," & IIf((Len(Trim(Sal9.Text)) = 0), "0", Sal9.Text)
            SqlStr = SqlStr & "," & IIf((Len(Trim(Sal10.Text)) = 0), "0", Sal10.Text)
            SqlStr = SqlStr & "," & IIf((Len(Trim(Sal11.Text)) = 0), "0", Sal11.Text)
            SqlStr = SqlStr & "," & IIf((Len(Trim(Sal7.Text)) = 0), "0", Sal7.Text)
            SqlStr = SqlStr & "," & IIf((Len(Trim(Sal4.Text)) = 0), "0", Sal4.Text)
            SqlStr = SqlStr & "," & IIf((Len(Trim(Sal5.Text)) = 0), "0", Sal5.Text)
            SqlStr = SqlStr & "," & IIf((Len(Trim(Sal6.Text)) = 0), "0", Sal6.Text)
            SqlStr = SqlStr & "," & IIf((Len(Trim(Sal12.Text)) = 0), "0", Sal12.Text)
            SqlStr = SqlStr & "," & IIf((Len(Trim(Sal2.Text)) = 0), "0", Sal2.Text)
            SqlStr = SqlStr & "," & IIf((Len(Trim(Sal3.Text)) = 0), "0", Sal3.Text)
            SqlStr = SqlStr & "," & IIf((Len(Trim(Sal8.Text)) = 0), "0", Sal8.Text)
            SqlStr = SqlStr & "," & salaryType.SelectedIndex
            SqlStr = SqlStr & "," & Val(Group.Text)
            SqlStr = SqlStr & "," & Val(Base.Text)
            ' A date still showing its mask becomes 0 in the numeric column. The matching string
            ' column still receives the mask text as typed.
            SqlStr = SqlStr & "," & IIf(OrderDate.Text <> "____/__/__", DateConvert.DtoN(OrderDate.Text), "0")
            SqlStr = SqlStr & "," & IIf(ExpireDateStr.Text <> "____/__/__", DateConvert.DtoN(ExpireDateStr.Text), "0")
            ' Text values are wrapped in single quotes, and each embedded quote is doubled so the
            ' literal stays well formed.
            SqlStr = SqlStr & ",'" & Replace(ExpireDateStr.Text, "'", "''") & "'"
            SqlStr = SqlStr & ",'" & Replace(OrderDate.Text, "'", "''") & "'"
            ' ActDate is converted without a mask check, unlike OrderDate and ExpireDate.
            SqlStr = SqlStr & "," & DateConvert.DtoN(ActDate.Text)
            SqlStr = SqlStr & ",'" & Replace(ActDate.Text, "'", "''") & "'"
            SqlStr = SqlStr & ",'" & Replace(OrderDesc.Text, "'", "''") & "'"
            SqlStr = SqlStr & ",'" & Replace(OrderNo.Text, "'", "''") & "'"
            SqlStr = SqlStr & "," & AutoDelay.CheckState
            SqlStr = SqlStr & "," & Y & ""
            SqlStr = SqlStr & "," & M & ")"
        Else
            ' Pcode is not in the SET list. The row's key stays unchanged and is matched only
            ' through cond.
            SqlStr = " UPDATE " & TableName & " SET "

            SqlStr = SqlStr & "costcode =" & IIf(Len(Trim(CostCode.Text)) = 0, "0", CostCode.Text)
            SqlStr = SqlStr & ", DepId =" & DepIdTemp
            SqlStr = SqlStr & ", AstGroupCode =" & IIf(Len(Trim(AstGroupCode.SelectedValue)) = 0, "1", AstGroupCode.SelectedValue)
            SqlStr = SqlStr & ", idOrderType =" & IIf(Len(Trim(idOrderType.SelectedValue)) = 0, "1", idOrderType.SelectedValue)
            SqlStr = SqlStr & ", EmpLevel =" & IIf(Len(Trim(txtEmpLevel.Text)) = 0, "0", txtEmpLevel.Text)
            SqlStr = SqlStr & ", idpost =" & IIf(Len(Trim(txtPost.Text)) = 0, "NULL", txtPost.Text)
            SqlStr = SqlStr & ", idjobcode =" & jobIdTemp
            SqlStr = SqlStr & ", Sal1 =" & IIf(Len(Trim(Sal1.Text)) = 0, "0", Sal1.Text)
            SqlStr = SqlStr & ", Sal9 =" & IIf(Len(Trim(Sal9.Text)) = 0, "0", Sal9.Text)
            SqlStr = SqlStr & ", Sal10 =" & IIf(Len(Trim(Sal10.Text)) = 0, "0", Sal10.Text)
            SqlStr = SqlStr & ", Sal11 =" & IIf(Len(Trim(Sal11.Text)) = 0, "0", Sal11.Text)
            SqlStr = SqlStr & ", Sal7 =" & IIf(Len(Trim(Sal7.Text)) = 0, "0", Sal7.Text)
            SqlStr = SqlStr & ", Sal4 =" & IIf(Len(Trim(Sal4.Text)) = 0, "0", Sal4.Text)
            SqlStr = SqlStr & ", Sal5 =" & IIf(Len(Trim(Sal5.Text)) = 0, "0", Sal5.Text)
            SqlStr = SqlStr & ", Sal6 =" & IIf(Len(Trim(Sal6.Text)) = 0, "0", Sal6.Text)
            SqlStr = SqlStr & ", Sal12 =" & IIf(Len(Trim(Sal12.Text)) = 0, "0", Sal12.Text)
            SqlStr = SqlStr & ", Sal2 =" & IIf(Len(Trim(Sal2.Text)) = 0, "0", Sal2.Text)
            SqlStr = SqlStr & ", Sal3 =" & IIf(Len(Trim(Sal3.Text)) = 0, "0", Sal3.Text)
            SqlStr = SqlStr & ", Sal8 =" & IIf(Len(Trim(Sal8.Text)) = 0, "0", Sal8.Text)
            SqlStr = SqlStr & ", SalaryType =" & salaryType.SelectedIndex
            SqlStr = SqlStr & ", [Group] =" & Val(Group.Text)
            SqlStr = SqlStr & ", Base =" & Val(Base.Text)
            SqlStr = SqlStr & ", OrderDate =" & IIf(OrderDate.Text <> "____/__/__", DateConvert.DtoN(OrderDate.Text), 0)
            SqlStr = SqlStr & ", expireDate =" & IIf(ExpireDateStr.Text <> "____/__/__", DateConvert.DtoN(ExpireDateStr.Text), 0)
            SqlStr = SqlStr & ", ExpireDateStr ='" & Replace(ExpireDateStr.Text, "'", "''") & "'"
            SqlStr = SqlStr & ", OrderDatestr ='" & Replace(OrderDate.Text, "'", "''") & "'"
            SqlStr = SqlStr & ", ActDate =" & DateConvert.DtoN(ActDate.Text)
            SqlStr = SqlStr & ", ActDatestr ='" & Replace(ActDate.Text, "'", "''") & "'"
            SqlStr = SqlStr & ", OrderDesc ='" & Replace(OrderDesc.Text, "'", "''") & "'"
            SqlStr = SqlStr & ", OrderNo ='" & Replace(OrderNo.Text, "'", "''") & "'"
            SqlStr = SqlStr & ", AutoDelay =" & AutoDelay.CheckState
            SqlStr = SqlStr & ", CalcYear =" & Y
            SqlStr = SqlStr & ", CalcMonth =" & M
            SqlStr = SqlStr & " WHERE  " & cond
        End If
        ' These checks run after the statement is built but before it is executed, so a failure
        ' here discards the built SQL and writes nothing.
        If Not IsNormal(DepIdTemp) Then
            Msg("واحد را مشخص كنيد", MsgBoxStyle.OkOnly)
            Depcode.Focus()
            Exit Sub
        End If
        If Not IsNormal(jobIdTemp) Then
            Msg("شغل را مشخص كنيد", MsgBoxStyle.OkOnly)
            JobCode.Focus()
            Exit Sub
        End If

        If Not IsNormal(Trim(CostCode.Text)) Then
            Msg("مركز هزينه را مشخص كنيد", MsgBoxStyle.OkOnly)
            CostCode.Focus()
            Exit Sub
        End If
        If Not IsNormal(Sal1.Text) Then
            Msg("حقوق را مشخص كنيد", MsgBoxStyle.OkOnly)
            Sal1.Focus()
            Exit Sub
        End If

        ' A negative res is treated as failure and only a generic message is shown. The form is
        ' reset below either way.
        res = ExecuteX(SqlStr, False, 200, False, True, 0, Nothing)
        If res < 0 Then
            MsgBox("ERROR")
        End If
        ' After the attempt, Pcode is enabled and focused again so the next employee can be
        ' entered.
        SetState(1)
        Pcode.Enabled = True
        Pcode.Focus()
    End Sub

    ''' <summary>
    ''' Enter validates the typed cost code. F2 opens the description search, and any other key goes
    ''' to MoveHandleKey.
    ''' </summary>
    Private Sub CostCode_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles CostCode.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If KeyCode = System.Windows.Forms.Keys.Enter Then
            CostCode_valid()
        Else

            If KeyCode = System.Windows.Forms.Keys.F2 Then
                ' The search form leaves its choice in Dsc_Srch. A code of 0 means nothing was
                ' picked, so the box is left unchanged.
                Call (New frmDescSearch).outcall(11, "")
                If Dsc_Srch.fvpCode = 0 Then Exit Sub
                CostCode.Text = Dsc_Srch.fvpCode
                CostDesc.Text = Dsc_Srch.fvpDesc
                CostCode_valid()
            Else
                MoveHandleKey(KeyCode)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Works like the CostCode handler but for jobs, using search mode 12 and filling JobCode and
    ''' JobDesc before jobcode_valid.
    ''' </summary>
    Private Sub JobCode_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles JobCode.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If KeyCode = System.Windows.Forms.Keys.Enter Then
            jobcode_valid()
        Else

            If KeyCode = System.Windows.Forms.Keys.F2 Then
                Call (New frmDescSearch).outcall(12, "")
                If Dsc_Srch.fvpCode = 0 Then Exit Sub
                JobCode.Text = Dsc_Srch.fvpCode
                JobDesc.Text = Dsc_Srch.fvpDesc
                jobcode_valid()
            Else
                MoveHandleKey(KeyCode)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Returns True for an empty box or a numeric value without a comma. On failure it focuses the
    ''' box itself, so callers only need to stop.
    ''' </summary>
    Private Function IsNumberField(ByVal Box As System.Windows.Forms.Control) As Boolean
        If Len(Trim(Box.Text)) = 0 OrElse (IsNumeric(Box.Text) AndAlso InStr(Box.Text, ",") = 0) Then Return True
        Box.Focus()
        Return False
    End Function
    ''' <summary>
    ''' Val reads each box's leading number, so empty boxes add 0. For example, Sal1 "1500000" and
    ''' Sal2 "250000" give Tot "1,750,000". The format always shows at least one digit, so an
    ''' all-zero sum is displayed as "0".
    ''' </summary>
    Sub CalcTot()
        Tot.Text = VB6.Format(Str(Val(Sal1.Text) + Val(Sal4.Text) + Val(Sal5.Text) + Val(Sal6.Text) + Val(Sal12.Text) + Val(Sal9.Text) + Val(Sal10.Text) + Val(Sal11.Text) + Val(Sal7.Text) + Val(Sal8.Text) + Val(Sal2.Text) + Val(Sal3.Text)), "#,###,##0")
    End Sub
    ''' <summary>
    ''' Refreshes Tot when focus moves onto the save control, so the zero check in m_Save_Click
    ''' reads an up-to-date sum.
    ''' </summary>
    Private Sub m_save_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles m_Save.Enter
        CalcTot()
    End Sub

    Private Sub Sal7_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Sal7.TextChanged
        Dim KeyCode As Short
        If KeyCode = System.Windows.Forms.Keys.Enter Then
            If Not IsNormal(Sal7.Text) Then
                Sal7.Text = ""
            End If
        End If
    End Sub

    ''' <summary>
    ''' Leaving Sal7 or Sal8 recomputes the total. The other salary boxes have no such handler here.
    ''' </summary>
    Private Sub Sal7_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Sal7.Leave
        CalcTot()
    End Sub

    Private Sub Sal8_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Sal8.Leave
        CalcTot()
    End Sub
End Class
