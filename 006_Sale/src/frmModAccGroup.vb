' Provides a dialog for adding or editing one account group row in A_AccGroup. outcall sets the
' mode and parent group first, then either clears the fields or loads an existing row through
' FillForm. cmdSave_Click builds an Insert or an Update from the fields, runs it in a transaction,
' and then refreshes whichever caller form strWhichOpenForm names. The key handlers pass each
' typed character through PrgKeyPress.
Imports JMPUB
Imports JMPUB.Pub1
Imports JMPUB.Tools

Friend Class frmModAccGroup
    Inherits DevExpress.XtraEditors.XtraForm
	''' <summary>
	''' Dialog mode, set by outcall and switched to edit when FillForm loads a row. It picks an Insert or an Update at save.
	''' </summary>
	Dim st1 As enmAccTreeComState
	''' <summary>
	''' Parent group code from outcall; saved as GrpType on insert and checked against a loaded
	''' row's GrpType in FillForm.
	''' </summary>
	Dim ParGrp As Integer
	Private Sub cmdCancel_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles cmdCancel.Click
		Me.Close()
	End Sub
    ''' <summary>
    ''' Validates the code, maps the controls to column values, and runs a single statement inside a
    ''' transaction that it commits or rolls back.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles cmdSave.Click
        Dim Sqstr As String
        Dim WasErr, InALoop As Boolean
        On Error GoTo PushError
        Dim ThisProc As Short = 1
        If txtGrpCode.Text = "" Then
            MsgBox("لطفا کد را وارد کنيد", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "هشدار")
            txtGrpCode.Focus()
            Exit Sub
        End If
        ' TarazId comes from the option buttons: Option1 gives 1, Option2 gives 2, and any other
        ' state gives 3.
        Dim IntFlag As Short
        If Option1.Checked = True Then
            IntFlag = 1
        Else
            If Option2.Checked = True Then
                IntFlag = 2
            Else
                IntFlag = 3
            End If
        End If
        ' Despite its name, this checkbox value (1 or 0) is written to the SumFlag column; the
        ' SumDesc column gets the txtSumDesc text.
        Dim SumDesc As Short
        SumDesc = IIf(Check1.CheckState = System.Windows.Forms.CheckState.Checked, 1, 0)
        If st1 = enmAccTreeComState.enmAdd Then
            ' Single quotes in the text fields are doubled so they stay inside the SQL string
            ' literals.
            Sqstr = "Insert Into A_AccGroup(GrpCode,GrpDesc,GrpType,TarazId,SumDesc,SumFlag) Values(" & Val(txtGrpCode.Text) & ",'" & Replace(TxtGrpDesc.Text, "'", "''") & "',"
            Sqstr = Sqstr & ParGrp & "," & IntFlag & ",'" & Replace(txtSumDesc.Text, "'", "''") & "'," & SumDesc & ")"
        ElseIf st1 = enmAccTreeComState.enmEdit Then
            ' GrpCode is the key of the Update, so it is never changed here, and GrpType keeps its
            ' stored value.
            Sqstr = "Update A_AccGroup Set GrpDesc='" & Replace(TxtGrpDesc.Text, "'", "''") & "',TarazId=" & IntFlag & ",SumDesc='" & Replace(txtSumDesc.Text, "'", "''") & "',"
            Sqstr = Sqstr & "SumFlag=" & IIf(Check1.CheckState = System.Windows.Forms.CheckState.Checked, 1, 0) & " Where GrpCode=" & Val(txtGrpCode.Text)
        End If
        Dim xTrans As System.Data.SqlClient.SqlTransaction = MyCn.BeginTransaction()
        ' InALoop marks the span between BeginTransaction and Commit, so UndoDbWork rolls back
        ' only a transaction that is still open.
        InALoop = True
        ' A negative result from ExecuteX jumps straight to the rollback and skips the error
        ' reporting under PushError.
        If SQLLib.ExecuteX(Sqstr, False, 200, False, True, ThisProc + 1, xTrans) < 0 Then GoTo UndoDbWork
        xTrans.Commit()
        InALoop = False
        ' The definition form takes an index one below the parent code, so ParGrp 3 refreshes
        ' entry 2. Otherwise the open tree form reloads its current node.
        If strWhichOpenForm = "FrmAccDefinition" Then
            DirectCast(Application.OpenForms("frmAccDefinition"), frmAccDefinition).Refresh_GrpType(ParGrp - 1)
        Else
            DirectCast(Application.OpenForms("frmAccTree"), frmAccTree).RefTree(DirectCast(Application.OpenForms("frmAccTree"), frmAccTree).Accnod.Node)
        End If
        strWhichOpenForm = ""
        Me.Close()
        Exit Sub
' This runtime error handler tries the ADO and VB error checks before it records a generic
' message, then falls through to the rollback.
PushError:
        WasErr = True
        If Not SQLLib.CheckAdoErr(Err(), ThisProc, False) Then
            If Not SQLLib.CheckVBErr(ThisProc) Then SQLLib.PushErr("CmdSave: Unknown Error! ", ThisProc)
        End If
UndoDbWork:
        If InALoop Then
            InALoop = False
            xTrans.Rollback()
        End If
        WasErr = False
        QueryErrors(WasErr)
	End Sub
	Private Sub frmModAccGroup_Load(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles MyBase.Load
        CFP(Me)
	End Sub
	''' <summary>
	''' Must be called before the form is used, since st1 and ParGrp decide the save statement and
	''' the FillForm check.
	''' </summary>
	Public Sub outcall(ByRef st As enmAccTreeComState, Optional ByRef GrpCode As Integer = 0, Optional ByRef ParGrpCode As Integer = 0)
		st1 = st
		ParGrp = ParGrpCode
		If st = enmAccTreeComState.enmAdd Then
			blank()
		Else
			FillForm(GrpCode)
		End If
	End Sub
	Public Sub blank()
		txtGrpCode.Text = ""
		TxtGrpDesc.Text = ""
		txtSumDesc.Text = ""
    End Sub
	''' <summary>
	''' Loads the row for GrpCode. If it exists, the dialog switches to edit mode and the code box
	''' is locked. If the row's GrpType is not ParGrp, the user is warned and Save is disabled.
	''' </summary>
	Private Sub FillForm(ByRef GrpCode As Integer)
        Dim rs As DataTable
        rs = SQLLib.UseX("A_AccGroup", "GrpCode=" & GrpCode, Nothing, "", 0, 200, False, 3600)
        If rs.Rows.Count > 0 Then
            If ParGrp <> Val(rs.Rows(0).Item("GrpType")) Then
                MsgBox("مغايرت كد وارد شده با طبقه انتخابي")
                cmdSave.Enabled = False
            End If
            txtGrpCode.Text = GrpCode
            TxtGrpDesc.Text = rs.Rows(0).Item("GrpDesc")
            txtSumDesc.Text = rs.Rows(0).Item("SumDesc")
            ' A stored SumFlag of True ticks the checkbox (state 1); any other value clears it.
            Check1.CheckState = IIf(rs.Rows(0).Item("SumFlag") = True, 1, 0)
            If rs.Rows(0).Item("TarazId") = 1 Then
                Option1.Checked = True
            ElseIf rs.Rows(0).Item("TarazId") = 2 Then
                Option2.Checked = True
            ElseIf rs.Rows(0).Item("TarazId") = 3 Then
                Option3.Checked = True
            End If
            txtGrpCode.Enabled = False
            st1 = enmAccTreeComState.enmEdit
        Else
            ' If no row is found, st1 is left as it was, so an add dialog stays in add mode.
            txtGrpCode.Enabled = True
        End If
    End Sub
	Private Sub Option1_KeyPress(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Option1.KeyPress
        Dim KeyAscii As Short = AscW(eventArgs.KeyChar)
        ' PrgKeyPress may rewrite KeyAscii; when it returns 0 the keystroke is marked handled and
        ' dropped.
        PrgKeyPress(KeyAscii, 2)
        eventArgs.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub
    Private Sub Option2_KeyPress(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Option2.KeyPress
        Dim KeyAscii As Short = AscW(eventArgs.KeyChar)
        PrgKeyPress(KeyAscii, 2)
        eventArgs.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub
	Private Sub Option3_KeyPress(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Option3.KeyPress
        Dim KeyAscii As Short = AscW(eventArgs.KeyChar)
        PrgKeyPress(KeyAscii, 2)
        eventArgs.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub
	Private Sub txtGrpCode_KeyPress(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtGrpCode.KeyPress
        Dim KeyAscii As Short = AscW(eventArgs.KeyChar)
        PrgKeyPress(KeyAscii, 2)
        eventArgs.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub
	''' <summary>
	''' Leaving the code box with a non-blank code runs FillForm, so typing an existing code in add
	''' mode loads that row and turns the save into an Update.
	''' </summary>
	Private Sub txtGrpCode_Validating(ByVal eventSender As Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles txtGrpCode.Validating
        Dim Cancel As Boolean = eventArgs.Cancel
        If Trim(txtGrpCode.Text) <> "" Then
            FillForm(Trim(txtGrpCode.Text))
        End If
        eventArgs.Cancel = Cancel
	End Sub
	Private Sub TxtGrpDesc_KeyPress(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs)
        Dim KeyAscii As Short = AscW(eventArgs.KeyChar)
        ' Passes mode 1 to PrgKeyPress, whereas the code box and the option buttons pass mode 2.
        PrgKeyPress(KeyAscii, 1)
        eventArgs.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub
	Private Sub txtSumDesc_KeyPress(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs)
        Dim KeyAscii As Short = AscW(eventArgs.KeyChar)
        PrgKeyPress(KeyAscii, 1)
        eventArgs.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub
End Class
