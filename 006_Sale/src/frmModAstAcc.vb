' Adds or edits one A_AstAccIdent row, an account code under a parent total account, with a
' description, a GovCoBudgetMap index, three detail checkboxes and an auto-document flag. A caller
' must first run outcall, which sets the insert or update mode and the parent code and then clears
' or loads the fields. Leaving the code box can load an existing row and switch insert mode to
' update. cmdSave_Click writes the row inside a transaction, refreshes whichever opener form
' strWhichOpenForm names, and closes the form.
#Region "Imports"
Imports JMPUB
Imports JMPUB.TOOLS
Imports JMPUB.Pub1
Imports JMPUB.SQLLib
Imports JMPUB.MDURS
#End Region
Friend Class frmModAstAcc
    Inherits DevExpress.XtraEditors.XtraForm
    ''' <summary>
    ''' Parent total account code from outcall; it is stored as TotalAccCode on insert and compared
    ''' with any loaded row's TotalAccCode.
    ''' </summary>
    Dim ParGrp As Integer
    ''' <summary>
    ''' Save mode: 0 issues an Insert and 1 an Update; outcall sets it, and txtAstAccCode_Validating
    ''' can raise it from 0 to 1.
    ''' </summary>
    Dim st1 As enmAccTreeComState
    Const clTotalAccCode As Short = 0

    Private Sub chkAutoDocFlag_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles chkAutoDocFlag.KeyPress
        Dim KeyAscii As Short = AscW(eventArgs.KeyChar)
        ' Whatever PrgKeyPress leaves in KeyAscii is written back to the event, and zero
        ' suppresses the key; the other KeyPress handlers follow the same pattern.
        PrgKeyPress(KeyAscii)
        eventArgs.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    Private Sub chkDetailCode_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles chkDetailCode.KeyPress
        Dim KeyAscii As Short = AscW(eventArgs.KeyChar)
        PrgKeyPress(KeyAscii)
        eventArgs.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub chkDetailCode2_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles chkDetailCode2.KeyPress
        Dim KeyAscii As Short = AscW(eventArgs.KeyChar)
        PrgKeyPress(KeyAscii)
        eventArgs.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub chkDetailCode3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDetailCode3.CheckedChanged
        ' Only warns and does not undo the tick, so the save can still store detail 3 without the
        ' main detail.
        If chkDetailCode3.CheckState = 1 And chkDetailCode.CheckState = 0 Then
            MsgBox("در صورت انتخاب تفصیل 3  حتما باید تفصیل اصلی انتخاب شود")
        End If
    End Sub

    Private Sub chkDetailCode3_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles chkDetailCode3.KeyPress
        Dim KeyAscii As Short = AscW(eventArgs.KeyChar)
        PrgKeyPress(KeyAscii)
        eventArgs.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub


    Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSave.Click
        '================================================================================================================================================
        On Error GoTo CmdSaveVBErr
        Dim ThisErr As Short = 1
        Dim Str As String = ""
        Dim StrBase As String = ""
        Dim StrComm As String = ""
        Dim tr As SqlClient.SqlTransaction

        '   Set ComTransaction
        tr = MyCn.BeginTransaction

        Dim inTrans As Boolean
        inTrans = True

        '   Real Body
        '----------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------
        If st1 = 0 Then
            Str = "Insert Into A_AstAccIdent(TotalAccCode,AstAccCode,GovCoBudgetMap,AstAccDesc,AccCondition,AutoDocFlag,AccCondition2,AccCondition3)"
            ' CInt on the code box raises a runtime error for non-numeric text, which reaches
            ' CmdSaveVBErr. The checkbox flags are inverted: a ticked detail box stores 0 and an
            ' unticked one stores 1.
            Str = Str + " Values(" & ParGrp & "," & CInt(Trim(Me.txtAstAccCode.Text)) & "," & Trim(Me.dcmTypeNo.SelectedIndex) & ",'" & Replace(Me.txtAstAccDesc.Text, "'", "''") & "'," & IIf(chkDetailCode.CheckState = CheckState.Checked, 0, 1) & ","
            ' AutoDocFlag is not inverted: ticked stores 1.
            Str = Str + CStr(IIf(Me.chkAutoDocFlag.CheckState = CheckState.Checked, 1, 0)) & "," & IIf(Me.chkDetailCode2.CheckState = CheckState.Checked, 0, 1) & "," & IIf(Me.chkDetailCode3.CheckState = CheckState.Checked, 0, 1) & ")"
            ' ExecuteX returning a negative value counts as failure; ThisErr + 1 tags the error
            ' raised for this statement.
            If (ExecuteX(Str, False, 200, False, True, ThisErr + 1, tr) < 0) Then GoTo CmdSaveErr
        ElseIf st1 = 1 Then
            ' Quotes are doubled so the description can contain apostrophes inside the SQL
            ' literal.
            Str = "Update A_AstAccIdent Set AstAccDesc='" & Replace(Me.txtAstAccDesc.Text, "'", "''") & "',AccCondition=" & IIf(chkDetailCode.CheckState = CheckState.Checked, 0, 1) & ","
            Str = Str + "AutoDocFlag=" & IIf(Me.chkAutoDocFlag.CheckState = CheckState.Checked, 1, 0) & ",GovCoBudgetMap=" & Me.dcmTypeNo.SelectedIndex & _
                        ",AccCondition2=" & IIf(Me.chkDetailCode2.CheckState = CheckState.Checked, 0, 1) & ","
            Str = Str + "AccCondition3=" & IIf(Me.chkDetailCode3.CheckState = CheckState.Checked, 0, 1)
            ' The row is matched by AstAccCode alone, and TotalAccCode is never changed on update.
            Str = Str + " Where AstAccCode=" & CInt(Trim(Me.txtAstAccCode.Text))
            If (ExecuteX(Str, False, 200, False, True, ThisErr + 1, tr) < 0) Then GoTo CmdSaveErr
        End If
        tr.Commit()
        ' Cleared right after the commit so the error path does not try to roll back a finished
        ' transaction.
        inTrans = False

        '   Set Form Level Data
        If strWhichOpenForm = "FrmAccDefinition" Then
            ' Refreshes the opener's detail grid for the total account code in column 0 of its
            ' current row; any other value of strWhichOpenForm refreshes the current node of
            ' frmAccTree instead.
            With CType(System.Windows.Forms.Application.OpenForms.Item("frmAccDefinition"), frmAccDefinition)
                .Refresh_fgAccDetail(CShort(.fgAccTotal.TextMatrix(.fgAccTotal.Row, 0)))
            End With
        Else
            With CType(System.Windows.Forms.Application.OpenForms.Item("frmAccTree"), frmAccTree)
                .RefTree(.Accnod.Node)
            End With
        End If
        ' Reset so the next opening of this form does not inherit this opener choice.
        strWhichOpenForm = ""
        Me.Close()
        Exit Sub
CmdSaveVBErr:
        If (Not CheckAdoErr(Err, ThisErr, False)) Then
            If (Not CheckVBErr(ThisErr)) Then
                PushErr("CmdSave: Unknown Error! ", ThisErr)
            End If
        End If
CmdSaveErr:
        MsgBox("در ثبت کردن اشکال وجود دارد ", MsgBoxStyle.Critical, "هشدار")

        ' Rolls back only while the transaction is still open.
        If inTrans Then
            inTrans = False
            tr.Rollback()
        End If
        'Here Database Engine Raises Errors
        QueryErrors(False)
    End Sub

    Private Sub frmModAstAcc_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        CFP(Me)
    End Sub

    ''' <summary>
    ''' Mode 0 clears the text boxes; any other mode loads the row for AstAccCode. ParGrpCode must
    ''' match that row's TotalAccCode, or saving is disabled.
    ''' </summary>
    Public Sub outcall(ByRef st As enmAccTreeComState, Optional ByRef AstAccCode As Integer = 0, Optional ByRef ParGrpCode As Integer = 0)
        st1 = st
        ParGrp = ParGrpCode
        If st = 0 Then
            Call blank()
        Else
            Call FillForm(AstAccCode)
        End If
    End Sub

    ''' <summary>
    ''' Clears only the two text boxes; the checkboxes and the combo keep their previous state.
    ''' </summary>
    Public Sub blank()
        txtAstAccCode.Text = ""
        txtAstAccDesc.Text = ""
    End Sub

    Private Sub FillForm(ByRef AstAccCode As Integer)
        Dim RecSet As DataTable
        RecSet = UseX("A_AstAccIdent", "AstAccCode=" & AstAccCode)
        If RecSet.Rows.Count > 0 Then
            ' A code that belongs to another total account shows a mismatch warning and disables
            ' Save; the fields are still filled for viewing.
            If (ParGrp <> RecSet.Rows(0)("TotalAccCode")) Then
                MsgBox("مغايرت كد وارد شده با حساب كل انتخابي")
                Me.cmdSave.Enabled = False
            End If
            txtAstAccCode.Text = CStr(AstAccCode)
            txtAstAccDesc.Text = RecSet.Rows(0)("AstAccDesc")
            ' A null GovCoBudgetMap selects index 0 through the fallback passed to NullCheck.
            Me.dcmTypeNo.SelectedIndex = NullCheck(RecSet.Rows(0)("GovCoBudgetMap"), CInt(0))
            ' Reverses the save mapping: a stored 1 unticks the box and any other value ticks it.
            chkDetailCode.CheckState = IIf(RecSet.Rows(0)("AccCondition") = 1, 0, 1)
            chkDetailCode2.CheckState = IIf(RecSet.Rows(0)("AccCondition2") = 1, 0, 1)
            chkDetailCode3.CheckState = IIf(RecSet.Rows(0)("AccCondition3") = 1, 0, 1)
            chkAutoDocFlag.CheckState = IIf(RecSet.Rows(0)("AutoDocflag") = True, 1, 0)
            ' Locking the code box marks that an existing row was loaded; txtAstAccCode_Validating
            ' relies on this.
            txtAstAccCode.Enabled = False
        Else
            ' An unknown code leaves the box editable so a new code can be entered, and the mode
            ' is unchanged.
            txtAstAccCode.Enabled = True
        End If
    End Sub


    Private Sub txtAstAccCode_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtAstAccCode.KeyPress
        Dim KeyAscii As Short = AscW(eventArgs.KeyChar)
        PrgKeyPress(KeyAscii)
        eventArgs.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub txtAstAccCode_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles txtAstAccCode.Validating
        Dim Cancel As Boolean = eventArgs.Cancel
        If Trim(txtAstAccCode.Text) <> "" Then
            Call FillForm(CInt(Trim(txtAstAccCode.Text)))
            ' For example, typing an existing code 105 in insert mode loads its row and locks the
            ' box, so st1 becomes 1 and Save updates row 105 instead of inserting a duplicate.
            If st1 = 0 And Not txtAstAccCode.Enabled Then st1 = CType(1, enmAccTreeComState)
        End If
        eventArgs.Cancel = Cancel
    End Sub
    Private Sub txtAstAccDesc_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs)
        Dim KeyAscii As Short = AscW(eventArgs.KeyChar)
        PrgKeyPress(KeyAscii, 1)
        eventArgs.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

End Class
