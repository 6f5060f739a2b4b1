' Runs the salary order form: it loads the setup tables, checks user input and prints the order.
' Load reads the fixed-salary flags, the salary item captions and the delay setting. It hides the
' salary slots that are not configured and binds the lookup lists before the form starts in state
' 1. SetState then enables or disables fields as the form moves between state 1 and state 2.
' OrderCallType decides the access rights, the table name and the report query. The code, job,
' cost and group checks fill the description boxes and the shared fields Deps, PIdJ, PIdC and
' cond, along with DepIdTemp and jobIdTemp.
Imports JMPUB

Partial Friend Class frmSalaryOrder
    Inherits DevExpress.XtraEditors.XtraForm
    ''' <summary>
    ''' Control array indexed by number; Load hides element 9 together with AutoDelay when
    ''' ActiveDelay is zero.
    ''' </summary>
    Public WithEvents Label1 As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    ''' <summary>
    ''' Caption labels for salary slots 1 to 12, indexed from 1; Load sets their colour and text,
    ''' and hides slots 9 to 12 when their description is blank.
    ''' </summary>
    Public WithEvents saldesc As Microsoft.VisualBasic.Compatibility.VB6.LabelArray

    Private Sub ActDate_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ActDate.TextChanged

    End Sub

    Private Sub ActDate_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ActDate.Leave

    End Sub

    Private Sub Base_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles Base.Validating
        ' Cancel is copied and written back unchanged, so running Find_Pay never stops focus from
        ' leaving Base.
        Dim Cancel As Boolean = eventArgs.Cancel
        Find_Pay()
        eventArgs.Cancel = Cancel
    End Sub

    ''' <summary>
    ''' Enter validates the unit code. F2 opens a search and validates whatever code the box then
    ''' holds. Any other key goes to MoveHandleKey for navigation.
    ''' </summary>
    Private Sub Depcode_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Depcode.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        Select Case KeyCode
            Case Keys.Return
                Call DepCode_Valid()
            Case Keys.F2
                Call (New frmDescSearch).outcall(13, "")
                ' A zero fvpCode means nothing was picked, so the typed code stays and is still
                ' validated below.
                If Dsc_Srch.fvpCode <> 0 Then
                    Depcode.Text = Dsc_Srch.fvpCode
                    DepDesc.Text = Dsc_Srch.fvpDesc
                End If
                Call DepCode_Valid()
            Case Else
                Call MoveHandleKey(KeyCode)
        End Select
    End Sub

    Private Sub Group_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles Group.Validating
        ' Same pattern as Base: Find_Pay runs on every exit from Group and the cancel flag is
        ' passed through as it was.
        Dim Cancel As Boolean = eventArgs.Cancel
        Find_Pay()
        eventArgs.Cancel = Cancel
    End Sub

    Private Sub Sal3_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Sal3.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        ' On Enter, text that fails IsNormal is cleared so CalcTot does not total a bad amount
        ' when focus leaves.
        If KeyCode = 13 Then
            If Not IsNormal(Sal3.Text) Then
                Sal3.Text = ""
            End If
        End If

    End Sub

    Private Sub Sal3_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Sal3.Leave
        ' Each salary box recalculates the total when it loses focus, so totals follow every edit
        ' without a separate button.
        CalcTot()
    End Sub

    Private Sub Sal10_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Sal10.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If KeyCode = 13 Then
            If Not IsNormal(Sal10.Text) Then
                Sal10.Text = ""
            End If
        End If
    End Sub

    Private Sub Sal10_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Sal10.Leave
        CalcTot()
    End Sub

    Private Sub Sal6_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Sal6.Leave
        CalcTot()
    End Sub
    Private Sub DBCombo1_Click(ByRef Area As Short)


    End Sub

    Private Sub frmSalaryOrder_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        ' Runs each time the form is activated. Types 1 and 3 use the final order table and one
        ' access code, and every other type uses the draft table and another. UserAcR and
        ' TableName are therefore reset whenever the window regains focus.
        If OrderCallType = 1 Or OrderCallType = 3 Then
            UserAcR = AccessRight(MyUserCode, objConnect.SystemCode, 806)
            Me.Text = "احكام حقوقي"
            TableName = "P_SalaryOrderLast"
        Else
            UserAcR = AccessRight(MyUserCode, objConnect.SystemCode, 820)
            Me.Text = "پيش نويس احكام"
            TableName = "P_PreSalaryOrder"

        End If
    End Sub

    Private Sub M_isu_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles M_isu.Click
        Dim UserAcA As Pub1.typAccess
        ' The print permission is chosen with the same type split as Activated, but through
        ' separate access codes, and only IsRead is checked.
        If OrderCallType = 1 Or OrderCallType = 3 Then
            UserAcA = AccessRight(MyUserCode, objConnect.SystemCode, 828)
        Else
            UserAcA = AccessRight(MyUserCode, objConnect.SystemCode, 827)
        End If
        If Not (UserAcA.IsRead) Then
            Call Message.Msg("شما اجازه صدور نداريد", MsgBoxStyle.OkOnly)

        Else
            ' Any error raised from this point on jumps to Canerr.
            On Error GoTo Canerr
            Me.Cursor = Cursors.WaitCursor
            ' The report file path is relative to the application folder, one level up, in the
            ' Indiv folder.
            Report1.ReportFileName = My.Application.Info.DirectoryPath & "\..\Indiv\SalaryChap.rpt"
            Report1.set_Formulas(5, "OrderCallType= " & OrderCallType)
            Report1.set_Formulas(10, "UserName ='" & MyUserName & "'")
            If OrderCallType = 1 Or OrderCallType = 3 Then
                Report1.set_Formulas(0, "PreFlag = False")
                ' Val turns non-numeric personnel code text into 0, so the query still runs and
                ' matches code 0.
                Report1.SQLQuery = "SELECT * From QR9_003 Where QR9_003.Pcode = " & Val(Pcode.Text)
            Else
                Report1.set_Formulas(0, "PreFlag = True")
                ' The draft view is aliased as QR9_003 so that the WHERE clause and the report,
                ' which expect that name, work for both order types.
                Report1.SQLQuery = "SELECT * From QR90_03 QR9_003 WHERE QR9_003.Pcode = " & Val(Pcode.Text)
            End If
            Report1.Connect = objConnect.RepCon
            ' Setting Action to 1 runs the report with the formulas, query and connection set
            ' above; an error here goes to Canerr.
            Report1.Action = 1
            Me.Cursor = Cursors.Default
        End If
        Exit Sub
Canerr:
        ' Restores the cursor that was set to wait before the error, then shows the error text.
        Me.Cursor = Cursors.Default
        MsgBox(Err.Description)
    End Sub
    Private Sub idOrderType_KeyDown(sender As Object, e As KeyEventArgs) Handles idOrderType.KeyDown
        ' Enter on the order type moves focus to the order description.
        If e.KeyCode = Keys.Enter Then
            OrderDesc.Focus()
        End If
    End Sub
    Private Sub Sal12_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Sal12.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If KeyCode = 13 Then
            If Not IsNormal(Sal12.Text) Then
                Sal12.Text = ""
            End If
        End If
    End Sub

    Private Sub Sal12_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Sal12.Leave
        CalcTot()
    End Sub

    Private Sub Sal2_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Sal2.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If KeyCode = 13 Then
            If Not IsNormal(Sal2.Text) Then
                Sal2.Text = ""
            End If
        End If

    End Sub

    Private Sub Sal2_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Sal2.Leave
        CalcTot()
    End Sub

    Private Sub Sal5_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Sal5.Leave
        CalcTot()
    End Sub

    Private Sub frmSalaryOrder_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        ' Every key pressed on the form is passed to MoveHandle, with no key filtering here.
        Call MoveHandle(KeyCode)
    End Sub

    Private Sub frmSalaryOrder_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim i As Byte
        Dim SalFix, salDescTable, constant As DataTable
        Dim activeDelay As Short
        Dim sDesc As String
        Call CntFrm(Me)
        i = 1
        ' Cstate is set to 1 before anything else runs, so the later SetState(1) call returns at
        ' once and the form opens in state 1.
        Cstate = 1
        SalFix = UseX("P_SalFix")
        '***********
        Do While i <= 12
            sDesc = "Sal" & i
            'Salary Fix
            If SalFix.Rows(0).Item(sDesc) = 1 Then
                Me.saldesc(i).ForeColor = ColorTranslator.FromOle(&H8000)
            Else
                Me.saldesc(i).ForeColor = ColorTranslator.FromOle(&H80000012)
            End If
            i = i + 1
        Loop
        '***********
        salDescTable = UseX("P_SalDesc")
        ' Slots 1 to 8 always get a caption when a row exists. Slots 9 to 12 get one only when
        ' their description is not blank; otherwise the label and its Sal input are both hidden.
        If salDescTable.Rows.Count > 0 Then
            Me.saldesc(1).Text = " : " + salDescTable.Rows(0).Item("saldesc1")
            Me.saldesc(2).Text = " : " + salDescTable.Rows(0).Item("saldesc2")
            Me.saldesc(3).Text = " : " + salDescTable.Rows(0).Item("saldesc3")
            Me.saldesc(4).Text = " : " + salDescTable.Rows(0).Item("saldesc4")
            Me.saldesc(5).Text = " : " + salDescTable.Rows(0).Item("saldesc5")
            Me.saldesc(6).Text = " : " + salDescTable.Rows(0).Item("saldesc6")
            Me.saldesc(7).Text = " : " + salDescTable.Rows(0).Item("saldesc7")
            Me.saldesc(8).Text = " : " + salDescTable.Rows(0).Item("saldesc8")
            If Trim(salDescTable.Rows(0).Item("saldesc9").ToString) <> "" Then
                Me.saldesc(9).Text = " : " + salDescTable.Rows(0).Item("saldesc9")
            Else
                Me.saldesc(9).Visible = False
                Me.Sal9.Visible = False
            End If
            If Trim(salDescTable.Rows(0).Item("saldesc10").ToString) <> "" Then
                Me.saldesc(10).Text = " : " + salDescTable.Rows(0).Item("saldesc10")
            Else
                Me.saldesc(10).Visible = False
                Me.Sal10.Visible = False
            End If
            If Trim(salDescTable.Rows(0).Item("saldesc11").ToString) <> "" Then
                Me.saldesc(11).Text = " : " + salDescTable.Rows(0).Item("saldesc11")
            Else
                Me.saldesc(11).Visible = False
                Me.Sal11.Visible = False
            End If
            If Trim(salDescTable.Rows(0).Item("saldesc12").ToString) <> "" Then
                Me.saldesc(12).Text = " : " + salDescTable.Rows(0).Item("saldesc12")
            Else
                Me.saldesc(12).Visible = False
                Me.Sal12.Visible = False
            End If
        End If

        '*************
        constant = UseX("P_Constant")
        ' activeDelay stays 0 when P_Constant is empty, which hides the auto-delay field and its
        ' label just as a stored 0 would.
        activeDelay = 0
        If constant.Rows.Count <> 0 Then
            activeDelay = constant.Rows(0).Item("ActiveDelay")
        End If
        If activeDelay = 0 Then
            Me.AutoDelay.Visible = False
            Me.Label1(9).Visible = False
        End If
        Me.idOrderType.DataSource = UseX("P_Base", " BaseType = 2 ")
        Call SetState(1)

        ' PIdJ is loaded from P_Base here, but jobcode_valid replaces it with rows from P_vwJobs.
        PIDP = UseX("P_Personel")
        PIdJ = UseX("P_Base", " BaseType = " & Str(4))
        salaryType.Items.Add("ماهيانه")
        salaryType.Items.Add("ساعتي")
        Dim tableAstGroup As DataTable
        tableAstGroup = SelectX(" select AstGroupCode , AstGroupDesc from P_CostAstGroup")
        ' With no cost-group rows a message is shown, AstGroupCode is left unbound and neither
        ' selection index is cleared.
        If tableAstGroup.Rows.Count = 0 Then
            MsgBox("معين حقوق خطا")
        Else
            AstGroupCode.DataSource = tableAstGroup
            idOrderType.SelectedIndex = -1
            AstGroupCode.SelectedIndex = -1
        End If
    End Sub

    ''' <summary>
    ''' Encodes the change as old state times 10 plus new state. For example, 1 to 2 gives 12, which
    ''' enables editing, and 2 to 1 gives 21, which returns to code entry. Asking for the current
    ''' state returns at once.
    ''' </summary>
    Public Sub SetState(ByRef NState As Short)
        If Cstate = NState Then Exit Sub
        Select Case Cstate * 10 + NState
            Case 12
                Call DEFrm(Me, True)
                Pcode.Enabled = False
                ' Type 3 keeps the order header fields locked while DEFrm enables the rest. m_Save
                ' is enabled only in the other branch, so for type 3 it keeps its earlier state.
                If OrderCallType = 3 Then
                    l2.Enabled = False
                    OrderDate.Enabled = False
                    ActDate.Enabled = False
                    CalcDate.Enabled = False
                    AutoDelay.Enabled = False
                    ExpireDateStr.Enabled = False
                    Base.Enabled = False
                    Group.Enabled = False
                    salaryType.Enabled = False
                    idOrderType.Enabled = False
                    OrderDesc.Enabled = False
                    OrderNo.Enabled = False
                    txtEmpLevel.Enabled = False
                    txtPost.Enabled = False

                Else
                    l2.Enabled = True
                    OrderDate.Enabled = True
                    ActDate.Enabled = True
                    CalcDate.Enabled = True
                    AutoDelay.Enabled = True
                    ExpireDateStr.Enabled = True
                    Base.Enabled = True
                    Group.Enabled = True
                    salaryType.Enabled = True
                    idOrderType.Enabled = True
                    OrderDesc.Enabled = True
                    OrderNo.Enabled = True
                    m_Save.Enabled = True
                    txtEmpLevel.Enabled = True
                    txtPost.Enabled = True
                End If
                m_new.Enabled = True
            Case 21
                ' Back in state 1 the form is disabled again except for Pcode, which is reopened
                ' so a new person code can be entered.
                Call DEFrm(Me, False)

                Pcode.Enabled = True

                l2.Enabled = False

                m_Save.Enabled = False

                m_exit.Enabled = True
            Case Else
                ' Any other pair, such as 1 to 3, shows the current state and leaves Cstate
                ' unchanged.
                MsgBox(" Error In SetState: CState =  " & Str(Cstate))
                Exit Sub
        End Select
        Cstate = NState
    End Sub
    Private Sub CostCode_valid()
        Dim s As String
        ' There are three outcomes: empty text, text that fails IsNormal, and a code that is not
        ' found. Each one clears the description. Only the first two put focus back on CostCode.
        If Len(Trim(CostCode.Text)) = 0 Then
            s = "كد مركز هزينه را مشخص كنيد"
            Call Message.Msg(s, MsgBoxStyle.OkOnly)
            CostDesc.Text = ""
            CostCode.Focus()
        ElseIf Not (IsNormal(CostCode.Text)) Then
            s = "كد مركز هزينه صحيح نيست"
            Call Message.Msg(s, MsgBoxStyle.OkOnly)
            CostCode.Text = ""
            CostDesc.Text = ""
            CostCode.Focus()
        Else
            ' The filter is built from the box text, which by now has passed IsNormal. It
            ' overwrites the shared cond field.
            cond = " CostCode = " & CostCode.Text
            PIdC = UseX("P_vwCostCenter", cond)
            If PIdC.Rows.Count = 0 Then
                s = "كد مركز هزينه معتبر نيست"
                Call Message.Msg(s, MsgBoxStyle.OkOnly)
                CostCode.Text = ""
                CostDesc.Text = ""
            Else
                ' On a match, PIdC keeps the cost centre rows for later use and the first row's
                ' description is shown.
                CostDesc.Text = PIdC.Rows(0).Item("CostDesc")
            End If
        End If
    End Sub
    Private Sub jobcode_valid()
        Dim s As String
        If Len(Trim(JobCode.Text)) = 0 Then
            ' ChrW(&H200E) appends a left-to-right mark to the message. The empty-text branch
            ' leaves jobIdTemp as it was.
            s = "كد شغلي را وارد كنيد" & ChrW(&H200E)
            Call Message.Msg(s, MsgBoxStyle.OkOnly)
            JobCode.Focus()

            JobDesc.Text = ""
        ElseIf Not (IsNormal(JobCode.Text)) Then
            s = "كد شغلي بايد عدد صحيح بزرگتر از صفر باشد"
            Call Message.Msg(s, MsgBoxStyle.OkOnly)
            JobCode.Text = ""
            JobDesc.Text = ""
            ' jobIdTemp is reset to 0 whenever the code is malformed or not found, so no stale job
            ' id remains.
            jobIdTemp = 0
            JobCode.Focus()
        Else
            cond = " jobCode = " & JobCode.Text
            PIdJ = UseX("P_vwJobs", cond)
            If PIdJ.Rows.Count = 0 Then
                s = "كد شغلي معتبر را وارد كنيد"
                Call Message.Msg(s, MsgBoxStyle.OkOnly)
                JobCode.Text = ""
                JobDesc.Text = ""
                jobIdTemp = 0
            Else
                JobDesc.Text = PIdJ.Rows(0).Item("jobDesc")
                jobIdTemp = PIdJ.Rows(0).Item("idJob")
                ' For personnel where Is_Personel_Rasmi holds, the group comes from the job, and a
                ' null groupcode becomes "0". The Group check is called directly so Find_Pay runs
                ' without waiting for focus to leave Group.
                If Is_Personel_Rasmi() Then
                    Group.Text = IIf(IsDBNull(PIdJ.Rows(0).Item("groupcode")), "0", PIdJ.Rows(0).Item("groupcode"))
                    Call Group_Validating(Group, New System.ComponentModel.CancelEventArgs(False))
                End If
            End If
        End If
    End Sub
    Private Sub DepCode_Valid()
        Dim s As String
        'Get Dep Properties

        If Len(Trim(Depcode.Text)) = 0 Then
            s = "كد واحد را وارد كنيد" & ChrW(&H200E)
            Call Message.Msg(s, MsgBoxStyle.OkOnly)
            Depcode.Focus()
            DepDesc.Text = ""
        ElseIf Not (IsNormal(Depcode.Text)) Then
            s = "كد واحد بايد عدد صحيح بزرگتر از صفر باشد"
            Call Message.Msg(s, MsgBoxStyle.OkOnly)
            Depcode.Text = ""
            DepDesc.Text = ""
            DepIdTemp = 0
            Depcode.Focus()
        Else
            ' Same flow as the job check, against P_Chart. Deps keeps the matched unit rows, and
            ' DepIdTemp is 0 when the code is malformed or not found.
            cond = " DepCode = " & Depcode.Text
            Deps = UseX("P_Chart", cond)
            If Deps.Rows.Count = 0 Then
                s = "كد واحد معتبر را وارد كنيد"
                Call Message.Msg(s, MsgBoxStyle.OkOnly)
                Depcode.Text = ""
                DepDesc.Text = ""
                DepIdTemp = 0
            Else
                DepDesc.Text = Deps.Rows(0).Item("DepDesc")
                ' DepIdTemp takes DepId from the first matching row, the same way jobIdTemp takes
                ' idJob.
                DepIdTemp = Deps.Rows(0).Item("DepId")
            End If
        End If
    End Sub
End Class
