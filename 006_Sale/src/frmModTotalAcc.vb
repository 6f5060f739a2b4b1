' Inserts or updates one row of A_TotalAccIdent (code, description, subgroup and account nature)
' and then refreshes the form that opened this one. The caller must call outcall first: it stores
' the mode in st1 and the subgroup in ParGrp, then either clears the fields or loads an existing
' record through FillForm. Leaving the code box also runs FillForm, which can switch the mode to
' update or disable saving. cmdSave builds one SQL statement from st1 and runs it inside a
' transaction, rolling back and showing a message when it fails.
Imports system.ComponentModel

Friend Class frmModTotalAcc
    Inherits DevExpress.XtraEditors.XtraForm
    '-----------------------------------------------------------------------------
    Private st1 As JMPUB.Pub1.enmAccTreeComState
    ''' <summary>
    ''' Subgroup code from outcall. It is written into new rows and compared with the subGrpCode of
    ''' loaded rows.
    ''' </summary>
    Dim ParGrp As Integer
    Private Sub AccNature_KeyPress(ByVal eventSender As Object, ByVal eventArgs As KeyPressEventArgs) Handles AccNature.KeyPress
        Dim KeyAscii As Short = AscW(eventArgs.KeyChar)
        Dim Index As Short = AccNature.GetIndex(eventSender)
        ' PrgKeyPress may rewrite KeyAscii, and a result of zero means the key is rejected, so
        ' Handled stops it from reaching the control.
        Call JMPUB.Tools.PrgKeyPress(KeyAscii, 2)
        eventArgs.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    '------------------------------------------------------------
    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub
    Private Sub cmdSave_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles cmdSave.Click
        Dim nAccNature As Short
        On Error GoTo Err_Renamed

        Dim FNAME As Short = 1
        Dim NewTransaction As Boolean
        Dim strSQL As String
        Dim nTotalAccCode As Integer
        strSQL = ""
        ' Empty or non-numeric text makes CInt raise an error, which jumps to Err_Renamed before
        ' any transaction is opened.
        nTotalAccCode = CInt(Trim(txtTotalAccCode.Text))
        
        ' When no option is checked, nAccNature keeps its default of 0.
        If AccNature(0).Checked Then
            nAccNature = 0
        ElseIf AccNature(1).Checked Then 
            nAccNature = 1
        ElseIf AccNature(2).Checked Then
            nAccNature = 2
        End If
        '---------------------------
        If st1 = 0 Then
            strSQL = "Insert Into A_TotalAccIdent(TotalAccCode,TotalAccDesc,SubGrpCode,AccNature)"
            ' Quotes are doubled so the description stays inside the literal. For example, code
            ' 101, text A'B, group 5 and nature 1 give Values(101,'A''B',5,1).
            strSQL = strSQL & " Values(" & nTotalAccCode & ",'" & Replace(txtTotalAccDesc.Text, "'", "''") & "'," & ParGrp & "," & nAccNature & ")"

        ElseIf st1 = 1 Then
            ' An update never changes SubGrpCode, so a record keeps the subgroup it was created
            ' in.
            strSQL = "Update A_TotalAccIdent Set TotalAccDesc='" & Replace(txtTotalAccDesc.Text, "'", "''") & "',AccNature=" & nAccNature
            strSQL = strSQL & " Where TotalAccCode=" & nTotalAccCode
        End If

        Dim tr As SqlClient.SqlTransaction
        tr = JMPUB.Pub1.MyCn.BeginTransaction
        NewTransaction = True
        ' A negative result jumps straight to ShowErr, skipping the logging done under
        ' Err_Renamed.
        If JMPUB.SQLLib.ExecuteX(strSQL, , , , , (FNAME + 1), tr) < 0 Then GoTo ShowErr
        '--------------------------------------------
        tr.Commit()
        NewTransaction = False
        ' The caller named in strWhichOpenForm is refreshed. Any other value assumes frmAccTree is
        ' open.
        If JMPUB.Pub1.strWhichOpenForm = "FrmAccDefinition" Then
            With CType(System.Windows.Forms.Application.OpenForms("frmAccDefinition"), frmAccDefinition)
                .Refresh_fgAccTotal((.SubGroupIndex))
            End With
        Else
            With CType(System.Windows.Forms.Application.OpenForms("frmAccTree"), frmAccTree)
                .RefTree(.Accnod.Node)
            End With
        End If
        ' Cleared so the next opening of this form does not inherit this caller.
        JMPUB.Pub1.strWhichOpenForm = ""
        Me.Close()
        Exit Sub
Err_Renamed:
        ' After logging, control falls through into ShowErr.
        If Not JMPUB.SQLLib.CheckAdoErr(Err, FNAME, False) Then
            If Not JMPUB.SQLLib.CheckVBErr(FNAME) Then
                JMPUB.SQLLib.PushErr("CmdSave: Unknown Error! ", FNAME)
            End If
        End If
ShowErr:
        MsgBox("در ثبت کردن اشکال وجود دارد ", MsgBoxStyle.Critical, "هشدار")
        ' The rollback happens only while the transaction is still open. An error after Commit,
        ' such as during the refresh, shows the message without rolling back.
        If NewTransaction Then
            NewTransaction = False
            tr.Rollback()
        End If
        DevTools.QueryErrors(False)
    End Sub
    Private Sub frmModTotalAcc_Load(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles MyBase.Load
        JMPUB.Tools.CFP(Me)
    End Sub
    '-----------------------------------------------------------------------------
    Public Sub outcall(ByRef st As JMPUB.Pub1.enmAccTreeComState, Optional ByRef TotalAccCode As Integer = 0, Optional ByRef ParGrpCode As Integer = 0)
        st1 = st
        ParGrp = ParGrpCode
        If st = JMPUB.Pub1.enmAccTreeComState.cs_Insert Then
            blank()
        Else

            FillForm((TotalAccCode))
        End If
    End Sub
    '-----------------------------------------------------------------------------    
    Public Sub blank()
        txtTotalAccCode.Text = ""
        txtTotalAccDesc.Text = ""
    End Sub

    '-----------------------------------------------------------------------------    
    Private Sub FillForm(ByRef TotalAccCode As Integer)
        Dim dt As DataTable

        ' Reads the rows whose TotalAccCode matches. Normally at most one row is expected, and
        ' only the first row is used.
        dt = JMPUB.SQLLib.UseX("A_TotalAccIdent", "TotalAccCode=" & TotalAccCode)
        With dt
            If .Rows.Count > 0 Then 
                ' A code from another subgroup disables Save, but its data is still shown below.
                If ParGrp <> .Rows(0).Item("subGrpCode") Then
                    MsgBox("مغايرت كد وارد شده با زير گروه انتخابي")
                    cmdSave.Enabled = False
                Else
                    ' The record exists in this subgroup, so saving updates it.
                    st1 = CType(1, JMPUB.Pub1.enmAccTreeComState)
                End If
                txtTotalAccCode.Text = (CStr(TotalAccCode))
                txtTotalAccDesc.Text = .Rows(0).Item("TotalAccDesc")
                ' The stored AccNature value is used directly as the option index, so it must be
                ' 0, 1 or 2.
                AccNature(CShort(dt.Rows(0).Item("AccNature"))).Checked = True
                txtTotalAccCode.Enabled = False
            Else
                ' When no record exists, the code stays editable and st1 keeps its current mode.
                txtTotalAccCode.Enabled = True
            End If

        End With

    End Sub
    '----------------------------------------------------
    Private Sub txtTotalAccCode_KeyPress(ByVal eventSender As Object, ByVal eventArgs As KeyPressEventArgs) Handles txtTotalAccCode.KeyPress
        Dim KeyAscii As Short = AscW(eventArgs.KeyChar)
        Call JMPUB.Tools.PrgKeyPress(KeyAscii, 2)
        eventArgs.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    '----------------------------------------------------
    Private Sub txtTotalAccCode_Validating(ByVal eventSender As Object, ByVal eventArgs As CancelEventArgs) Handles txtTotalAccCode.Validating
        Dim Cancel As Boolean = eventArgs.Cancel
        If Trim(txtTotalAccCode.Text) <> "" Then
            ' Every exit from a non-empty code box reloads the record. Cancel is never set, so
            ' focus always leaves.
            FillForm((CInt(Trim(txtTotalAccCode.Text))))
        End If
        eventArgs.Cancel = Cancel
    End Sub
    Private Sub txtTotalAccDesc_KeyPress(ByVal eventSender As Object, ByVal eventArgs As KeyPressEventArgs)
        Dim KeyAscii As Short = AscW(eventArgs.KeyChar)
        ' Mode 1 is passed here, unlike the 2 used for the code box and the options.
        Call JMPUB.Tools.PrgKeyPress(KeyAscii, 1)
        eventArgs.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
End Class
