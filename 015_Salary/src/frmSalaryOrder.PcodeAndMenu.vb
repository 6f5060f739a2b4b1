' Loads the salary order for an entered personnel code into the form, deletes an order after
' archiving it, and handles the exit, new and Sal4-leave events. pcode_valid checks the code and
' confirms an employee with no leave cause in P_Personel. It then reads the order from TableName,
' or, when none exists and OrderCallType is 2, takes a draft from P_SalaryOrderLast. It turns the
' stored department, job, post and cost ids into codes and descriptions. The shared fields cond,
' DepIdTemp and jobIdTemp set here are also read by m_Save_Click, and the delete and new paths
' both return the form to SetState(1).
Imports JMPUB
Imports JMPUB.Pub1
Imports JMPUB.Tools
Imports JMPUB.DateConvert
Imports JMPUB.SQLLib
Partial Friend Class frmSalaryOrder
    Inherits DevExpress.XtraEditors.XtraForm

    Public WithEvents l1 As System.Windows.Forms.GroupBox

    ''----------------------------
    Private Sub pcode_valid()
        Dim msg As String
        Dim msgStyle As MsgBoxStyle
        If Len(Trim(Pcode.Text)) = 0 Then
            msg = "كد پرسنلي را وارد كنيد"
            msgStyle = MsgBoxStyle.OkOnly
            Message.Msg(msg, msgStyle)
            Pcode.Focus()
            Exit Sub
        End If

        ' IsNormal must accept the text before it is placed unquoted into cond, and rejected text
        ' is cleared.
        If Not IsNormal(Pcode.Text) Then
            msg = "!كد پرسنل بايستي مقدار صحيح بزرگتر از صفر باشد"
            msgStyle = MsgBoxStyle.OkOnly
            Message.Msg(msg, msgStyle)
            Pcode.Text = ""
            Pcode.Focus()
            Exit Sub
        End If


        ' The shared cond is replaced further down by the department, job and cost conditions, so
        ' after this method it holds the cost-center condition.
        cond = " PCode = " & Pcode.Text

        ' Only rows with a null idLeaveCause match, so an employee with a leave cause is reported
        ' as an invalid code.
        PIDP = [UseX]("P_Personel", " idLeaveCause is Null  and " & cond, Nothing, "", 0)

        If PIDP.Rows.Count > 0 Then
            Family.Text = Trim(PIDP.Rows(0).Item("Lname")) & " " & Trim(PIDP.Rows(0).Item("Fname"))
        Else
            msg = "كد پرسنلي معتبر وارد كنيد"
            msgStyle = MsgBoxStyle.OkOnly
            Message.Msg(msg, msgStyle)
            Call BlankFields()
            Pcode.Focus()
            Exit Sub
        End If

        ' An empty result means no order is stored for this code, which switches to the draft path
        ' below.
        Sal = [UseX](TableName, cond, Nothing, "", 0)


        Dim dt As DataTable
        If Sal.Rows.Count = 0 Then
            Dim dtBuff As DataTable
            dtBuff = [UseX]("P_SalaryOrderLast ", "PCode = " & Pcode.Text, Nothing, "", 0)
            ' The form is blanked unless a last-order row exists and OrderCallType is exactly 2.
            ' For example, OrderCallType 1 with a stored last order still blanks the form and
            ' leaves it in state 2.
            If dtBuff.Rows.Count = 0 Or OrderCallType <> 2 Then
                CostCode.Text = ""
                CostDesc.Text = ""
                Depcode.Text = ""
                DepDesc.Text = ""
                AstGroupCode.SelectedIndex = -1
                idOrderType.SelectedIndex = -1
                JobCode.Text = ""
                jobIdTemp = 0
                JobDesc.Text = ""
                ' After the index is cleared, these select the item whose value is "1" as the
                ' default.
                AstGroupCode.SelectedValue = "1"
                idOrderType.SelectedValue = "1"
                Sal1.Text = ""
                Sal4.Text = ""
                Sal5.Text = ""
                salaryType.SelectedIndex = -1
                Sal6.Text = ""
                Sal12.Text = ""
                Sal8.Text = ""
                Sal9.Text = ""
                Sal10.Text = ""
                Sal11.Text = ""
                Group.Text = ""
                Sal7.Text = ""
                Base.Text = ""
                OrderDate.Text = "____/__/__"
                ActDate.Text = "____/__/__"
                OrderDesc.Text = ""
                OrderNo.Text = ""
                SetState(2)
                Exit Sub
            End If

            ' The draft is read from the first row of P_SalaryOrderLast, and the message tells the
            ' user a new draft was loaded.
            dt = [UseX]("P_SalaryOrderLast ", "PCode = " & Pcode.Text, Nothing, "", 0)
            MsgBox("حكم پيش نويس جديد")

        Else
            dt = [UseX](TableName, cond, Nothing, "", 0)

        End If

        ' A stored 0 shows as empty text. These four columns are compared to 0 directly, while the
        ' columns from Sal9 onward are tested for DBNull instead.
        CostCode.Text = IIf(dt.Rows(0).Item("costcode") = 0, "", dt.Rows(0).Item("costcode"))

        ' DepIdTemp and jobIdTemp hold ids, not codes. The lookups at the end of this method turn
        ' them into codes and descriptions, and the save writes them back.
        DepIdTemp = IIf(dt.Rows(0).Item("depid") = 0, 0, dt.Rows(0).Item("depid"))

        idOrderType.SelectedValue = IIf(dt.Rows(0).Item("idordertype") = 0, "", dt.Rows(0).Item("idordertype"))

        jobIdTemp = IIf(dt.Rows(0).Item("idjobcode") = 0, 0, dt.Rows(0).Item("idjobcode"))

        AstGroupCode.SelectedValue = dt.Rows(0).Item("AstGroupCode")
        idOrderType.SelectedValue = dt.Rows(0).Item("idOrderType")

        txtEmpLevel.Text = IIf(IsDBNull(dt.Rows(0).Item("emplevel")), 0, dt.Rows(0).Item("emplevel"))

        ' SalaryType is stored as the list index, so it selects by position.
        salaryType.SelectedIndex = dt.Rows(0).Item("SalaryType")
        '''''''-------------
        Sal1.Text = IIf(dt.Rows(0).Item("Sal1") = 0, "", dt.Rows(0).Item("Sal1"))
        Sal4.Text = IIf(dt.Rows(0).Item("Sal4") = 0, "", dt.Rows(0).Item("Sal4"))
        Sal5.Text = IIf(dt.Rows(0).Item("Sal5") = 0, "", dt.Rows(0).Item("Sal5"))
        Sal6.Text = IIf(dt.Rows(0).Item("Sal6") = 0, "", dt.Rows(0).Item("Sal6"))
        Sal12.Text = IIf(dt.Rows(0).Item("Sal12") = 0, "", dt.Rows(0).Item("Sal12"))
        Sal2.Text = IIf(dt.Rows(0).Item("Sal2") = 0, "", dt.Rows(0).Item("Sal2"))
        Sal3.Text = IIf(dt.Rows(0).Item("Sal3") = 0, "", dt.Rows(0).Item("Sal3"))
        Sal8.Text = IIf(dt.Rows(0).Item("Sal8") = 0, "", dt.Rows(0).Item("Sal8"))
        Sal9.Text = IIf(IsDBNull(dt.Rows(0).Item("Sal9")), "", dt.Rows(0).Item("Sal9"))
        Sal10.Text = IIf(IsDBNull(dt.Rows(0).Item("Sal10")), "", dt.Rows(0).Item("Sal10"))
        Sal11.Text = IIf(IsDBNull(dt.Rows(0).Item("Sal11")), "", dt.Rows(0).Item("Sal11"))
        Sal7.Text = IIf(IsDBNull(dt.Rows(0).Item("Sal7")), "", dt.Rows(0).Item("Sal7"))
        Group.Text = IIf(IsDBNull(dt.Rows(0).Item("Group")), "", dt.Rows(0).Item("Group"))
        Base.Text = IIf(IsDBNull(dt.Rows(0).Item("Base")), "", dt.Rows(0).Item("Base"))
        '''''''-------------
        OrderDate.Text = IIf(Val(dt.Rows(0).Item("orderdate")) = 0, "____/__/__", NtoD(CInt(dt.Rows(0).Item("orderdate"))))

        ExpireDateStr.Text = IIf(IsDBNull(dt.Rows(0).Item("ExpiredateStr")), "____/__/__", dt.Rows(0).Item("ExpiredateStr"))

        ' A DBNull ActDate, or one whose NtoD text does not convert back through DtoN to a
        ' positive number, shows the empty mask.
        ActDate.Text = If(IsDBNull(dt.Rows(0).Item("ActDate")) OrElse DtoN(NtoD(CInt(dt.Rows(0).Item("ActDate")))) <= 0, "____/__/__", NtoD(CInt(dt.Rows(0).Item("ActDate"))))

        ' The year is padded to 4 digits and the month to 2, giving the "YYYY/MM" text that the
        ' save reads by position. For example, CalcYear 1402 and CalcMonth 3 give "1402/03".
        CalcDate.Text = Microsoft.VisualBasic.Right(("0000" & dt.Rows(0).Item("CalcYear")), 4) & "/" & Microsoft.VisualBasic.Right(("00" & dt.Rows(0).Item("CalcMonth")), 2)

        OrderDesc.Text = IIf(IsDBNull(dt.Rows(0).Item("OrderDesc")), "", dt.Rows(0).Item("OrderDesc"))
        OrderNo.Text = IIf(IsDBNull(dt.Rows(0).Item("OrderNo")), "", dt.Rows(0).Item("OrderNo"))
        ' The stored integer becomes the check state, and DBNull becomes unchecked.
        AutoDelay.CheckState = IIf(IsDBNull(dt.Rows(0).Item("AutoDelay")), 0, dt.Rows(0).Item("AutoDelay"))
        ''''''''''---Base---------
        strSQLBase = "select idBase,basedesc from P_base where idbase=" & IIf(IsDBNull(dt.Rows(0).Item("idpost")), 0, dt.Rows(0).Item("idpost"))
        idBaseTemp = SelectX(strSQLBase, Nothing, "", True, 0)
        If idBaseTemp.Rows.Count <> 0 Then
            txtPost.Text = idBaseTemp.Rows(0).Item("idBase")
            txtPoststr.Text = idBaseTemp.Rows(0).Item("BaseDesc")
        Else
            txtPost.Text = ""
            txtPoststr.Text = ""
        End If

        '-------------------------

        cond = "  DepId = " & DepIdTemp
        ' When no department matches DepIdTemp, both department fields are cleared.
        Deps = [UseX]("P_Chart", cond, Nothing, "", 0)

        If Deps.Rows.Count > 0 Then
            DepDesc.Text = Deps.Rows(0).Item("Depdesc")
            Depcode.Text = Deps.Rows(0).Item("DepCode")

        Else
            Depcode.Text = ""
            DepDesc.Text = ""

        End If

        ''''''''------------- ----------------------------
        cond = "  idJob = " & jobIdTemp
        PIdJ = [UseX]("P_vwJobs", cond, Nothing, "", 0)

        If PIdJ.Rows.Count > 0 Then
            JobDesc.Text = PIdJ.Rows(0).Item("Jobdesc")
            JobCode.Text = PIdJ.Rows(0).Item("JobCode")
        Else
            JobCode.Text = ""
            JobDesc.Text = ""
        End If
        ''''''---------------------------

        ''''-----------------------
        cond = "  CostCode = " & IIf(CostCode.Text = "", 0, CostCode.Text)
        PIdC = [UseX]("P_vwCostCenter", cond, Nothing, "", 0)
        If PIdC.Rows.Count > 0 Then
            CostDesc.Text = PIdC.Rows(0).Item("CostDesc")
        Else
            CostCode.Text = ""
            CostDesc.Text = ""
        End If
        SetState(2)

    End Sub

    ''' <summary>
    ''' Runs the same Pcode checks as pcode_valid, then asks for confirmation, archives the rows and
    ''' deletes them.
    ''' </summary>
    Private Sub m_del_Click()
        Dim RetVal As Long
        Dim msg As String
        Dim msgStyle As MsgBoxStyle

        If Len(Trim(Pcode.Text)) = 0 Then
            msg = "كد پرسنلي را وارد كنيد"
            msgStyle = MsgBoxStyle.OkOnly
            Message.Msg(msg, msgStyle)
            Pcode.Focus()
            Exit Sub
        End If

        If Not IsNormal(Pcode.Text) Then
            msg = "!كد پرسنل بايستي مقدار صحيح بزرگتر از صفر باشد"
            msgStyle = MsgBoxStyle.OkOnly
            Message.Msg(msg, msgStyle)
            Pcode.Text = ""
            Pcode.Focus()
            Exit Sub
        End If

        cond = " PCode = " & Pcode.Text


        Sal = [UseX](TableName, cond, Nothing, "", 0)

        If Sal.Rows.Count = 0 Then
            msg = "حكم حقوقي وجود ندارد"
            msgStyle = MsgBoxStyle.OkOnly
            Message.Msg(msg, msgStyle)

            Exit Sub
        End If

        msg = "آيا مي خواهيد حذف شود؟"
        msgStyle = MsgBoxStyle.YesNo
        '-----------------------------
        If Message.Msg(msg, msgStyle) <> vbYes Then Exit Sub
        '-----------------------------
        msg = " INSERT INTO SalaryOrderArchive SELECT * FROM SalaryOrder WHERE pcode = " & Pcode.Text

        RetVal = [ExecuteX](msg, False, 200, False, True)

        ' A negative result stops here, so the delete runs only after the archive insert reports
        ' success.
        If RetVal < 0 Then
            MsgBox("ERROR insert into SalaryOrderArchive")
            Exit Sub

        End If

        msg = " DELETE FROM " & TableName & " WHERE " & cond

        RetVal = [ExecuteX](msg, True, 200, False, True)

        ' A failed delete only shows a message, and the form is still reset below.
        If RetVal < 0 Then
            MsgBox("ERROR DELETE FROM " & TableName & " WHERE " & cond)

        End If

        SetState(1)

        Pcode.Focus()

    End Sub
    ''-------------------------------------------------------
    Private Sub Sal4_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Sal4.Leave

        ' Recomputes Tot so the save's zero-total check sees the new Sal4 value.
        Call CalcTot()

    End Sub
    Private Sub m_exit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles m_exit.Click


        Me.Close()

    End Sub
    Private Sub m_new_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles m_new.Click

        ' Clears the fields and returns to state 1, then re-enables Pcode and the l1 and l3 groups
        ' so a new code can be entered.
        Call BlankFields()
        SetState(1)

        Pcode.Enabled = True
        l1.Enabled = True
        l3.Enabled = True
        Pcode.Focus()


    End Sub

End Class
