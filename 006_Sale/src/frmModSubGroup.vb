' Adds or edits one row of A_AccSubGroup. A caller first calls outcall to set the mode, subgroup
' code and parent group, which either clears the fields or loads the row through FillForm. Leaving
' the code box also calls FillForm, and it switches the form to update mode when the typed code
' already exists. Save builds an insert or update for the current mode and runs it in a
' transaction on Pub1.MyCn. It then refreshes the form named by Pub1.strWhichOpenForm and closes.
Option Strict Off
Option Explicit On

Imports JMPUB

Friend Class frmModSubGroup
    Inherits DevExpress.XtraEditors.XtraForm
	
    Private G As Integer '--- اين متغير در هنگام ترس فيل كد
    '  يه زير گروه رو حاصا مي كنه
    Dim st1 As JMPUB.Pub1.enmAccTreeComState
    ''' <summary>
    ''' Written into every insert and compared with the loaded row's GrpCode, so it must be set by
    ''' outcall before either happens.
    ''' </summary>
    Private ParGrp As Short '--- اين متغير در هنگام ثبت كد گروه  والده جديد را نگه ميدارد

    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSave.Click
        On Error GoTo ErrorHand
        Dim ErrCode As Short
        ErrCode = 1


        Dim myErr As Boolean
        Dim strSql As String = ""

        ' The mode can differ from what outcall set, because FillForm switches it to update
        ' whenever it finds an existing row.
        If (st1 = JMPUB.Pub1.enmAccTreeComState.ComStateNew) Then
            ' Integer.Parse throws on an empty or non-numeric code, which jumps to ErrorHand
            ' before the transaction starts, so myErr is still False and no rollback is tried.
            strSql = "Insert Into A_AccSubGroup(GrpCode,SubGrpCode,SubGrpDesc) Values(" & ParGrp & "," & Integer.Parse(Trim(txtSubGroupCode.Text)) & ","
            ' Doubling quotes keeps the text inside the SQL literal, for example O'Neil becomes
            ' 'O''Neil'.
            strSql = strSql & "'" & Replace(txtSubgroupDesc.Text, "'", "''") & "')"

        ElseIf (st1 = JMPUB.Pub1.enmAccTreeComState.ComStateUpdate) Then
            strSql = "Update A_AccSubGroup Set SubGrpDesc='" & Replace(txtSubgroupDesc.Text, "'", "''") & "'"
            ' The update matches on SubGrpCode alone and does not filter on GrpCode.
            strSql = strSql & " Where SubGrpCode=" & Integer.Parse(Trim(txtSubGroupCode.Text))
        End If

        Dim MyTransaction As SqlClient.SqlTransaction
        MyTransaction = Pub1.MyCn.BeginTransaction
        ' Set only once a transaction is open, so the error path rolls back only an open,
        ' uncommitted transaction.
        myErr = True


        ' A negative result skips error classification and goes straight to the rollback.
        If SQLLib.ExecuteX(strSql, False, 200, False, True, ErrCode + 1, MyTransaction) < 0 Then GoTo RollBackHand
        MyTransaction.Commit()
        ' Cleared after the commit so that an error while refreshing the caller does not try to
        ' roll back committed work.
        myErr = False
        If Pub1.strWhichOpenForm = "FrmAccDefinition" Then
            Dim ObjAccDef As frmAccDefinition = Application.OpenForms("frmAccDefinition")
            ObjAccDef.Refresh_SubGroup(ObjAccDef.GrpTypeIndex)
        Else
            Dim ObjAccTree As frmAccTree = Application.OpenForms("frmAccTree")
            ObjAccTree.RefTree(ObjAccTree.Accnod.Node)
        End If

        ' Reset so the next caller must set it again before opening this form.
        Pub1.strWhichOpenForm = ""
        Me.Close()
        Exit Sub

' Tries the ADO check first, then the VB check, and otherwise records a generic message; execution
' then falls through to RollBackHand.
ErrorHand:
        If SQLLib.CheckAdoErr(Err, ErrCode, False) = False Then
            If SQLLib.CheckVBErr(ErrCode) = False Then
                SQLLib.PushErr("CmdSave: Unknown Error! ", ErrCode)
            End If
        End If
RollBackHand:
        If myErr Then
            myErr = False
            MyTransaction.Rollback()
        End If
        DevTools.QueryErrors(False)
    End Sub

    Private Sub frmModSubGroup_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
    End Sub

    Private Sub txtSubGroupCode_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtSubGroupCode.KeyPress
        Dim KeyAscii As Short = AscW(eventArgs.KeyChar)
        ' PrgKeyPress sets KeyAscii to zero to reject a key, and a zero then marks the event
        ' handled so the key is dropped.
        Tools.PrgKeyPress(KeyAscii, mduRS.KeyMode.NUMERIC_ONLY)
        eventArgs.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Public Sub outcall(ByRef st As JMPUB.Pub1.enmAccTreeComState, Optional ByRef subGrpCode As Integer = 0, Optional ByRef ParGrpCode As Integer = 0)
        st1 = st
        G = subGrpCode
        ParGrp = ParGrpCode

        If st = JMPUB.Pub1.enmAccTreeComState.ComStateNew Then
            Call blank()
        Else
            Call FillForm(subGrpCode)
        End If
    End Sub
    Sub blank()
        txtSubGroupCode.Text = ""
        txtSubgroupDesc.Text = ""
    End Sub

    Private Sub FillForm(ByRef subGrpCode As Integer)
        Dim dt As DataTable
        Dim Where As String = "SubGrpCode=" & subGrpCode
        dt = SQLLib.UseX("A_AccSubGroup", Where, Nothing, "", 0, 200, False, 3600)
        If dt.Rows.Count > 0 Then
            ' On a parent mismatch the row is still shown, but saving is disabled.
            If ParGrp <> dt.Rows(0)("GrpCode") Then
                MsgBox("مغايرت كد وارد شده با گروه انتخابي")
                cmdSave.Enabled = False
            End If
            txtSubGroupCode.Text = subGrpCode
            txtSubgroupDesc.Text = dt.Rows(0)("subGrpDesc")
            ' The code is locked once an existing row is loaded, so an update cannot change the
            ' key, and saving updates that row, also when its code was typed in add mode.
            txtSubGroupCode.Enabled = False
            st1 = JMPUB.Pub1.enmAccTreeComState.ComStateUpdate
        Else
            ' If no row is found, the mode is left unchanged and the code stays editable for a new
            ' entry.
            txtSubGroupCode.Enabled = True
        End If
    End Sub

    Private Sub txtSubGroupCode_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles txtSubGroupCode.Validating
        Dim Cancel As Boolean = eventArgs.Cancel
        If Trim(txtSubGroupCode.Text) <> "" Then
            Dim SubGrpCode As Integer
            ' Option Strict Off lets the trimmed text convert implicitly to Integer here.
            SubGrpCode = Trim(txtSubGroupCode.Text)
            FillForm(SubGrpCode)
        End If
        ' Cancel is passed back unchanged, so focus always leaves the box.
        eventArgs.Cancel = Cancel
    End Sub

    Private Sub txtSubgroupDesc_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs)
        Dim KeyAscii As Short = AscW(eventArgs.KeyChar)
        Tools.PrgKeyPress(KeyAscii, mduRS.KeyMode.GENERALKEY)
        eventArgs.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
End Class
