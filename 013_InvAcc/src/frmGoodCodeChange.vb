' Replaces one goods code with another by running the Z_ChangeGoodCode procedure inside a
' transaction on MyCn. Load reads the user's access rights, Activated closes the form when read
' access is missing, and the button click commits on a non-negative result or otherwise records
' the error, rolls back and shows the queued errors.
Imports JMPUB.Pub1
Imports JMPUB.SQLLib
Imports JMPUB.Message

Friend Class frmGoodCodeChange
	Inherits DevExpress.XtraEditors.XtraForm

	Private UserAcR As JMPUB.Pub1.typAccess
	
    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        Dim OldErr As Integer
        Dim ObjTransfer As System.Data.SqlClient.SqlTransaction
        Dim stSQL As String
        Dim ReturnValue As Integer


        Cursor = Cursors.WaitCursor
        Command1.Enabled = False
        ObjTransfer = MyCn.BeginTransaction()


        ' Doubling single quotes keeps each code inside its SQL literal, so O'1 is sent as 'O''1'.
        stSQL = "Z_ChangeGoodCode '" & Replace(Trim(OldGoodCode.Text), "'", "''") & "' , '" & Replace(Trim(txtNewGoodCode.Text), "'", "''") & "'"
        ReturnValue = ExecuteX(stSQL, False, 0, False, True, OldErr, ObjTransfer)

        ' Zero or any positive return counts as success.
        If ReturnValue >= 0 Then

            Command1.Enabled = True
            Cursor = Cursors.Default
            ObjTransfer.Commit()
            Call MsgBox("اتمام جايگزيني", MsgBoxStyle.Information, Nothing)

            Exit Sub
        End If
       
        ' When neither check recognises the failure, a generic error is pushed so QueryErrors
        ' still reports something.
        If Not (CheckAdoErr(Err(), OldErr, False) OrElse CheckVBErr(OldErr)) Then
            PushErr("CmdSave: Unknown Error! ", OldErr)
        End If

        If Not (ObjTransfer Is Nothing) Then
            ObjTransfer.Rollback()
        End If
        QueryErrors(False)
        Command1.Enabled = True
        Cursor = Cursors.Default


    End Sub

	Private Sub Command2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command2.Click
		Me.Close()
	End Sub
	
	Private Sub frmGoodCodeChange_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
		If Not UserAcR.IsRead Then
			Msg("شما اجازه تغيير كد نداريد", MsgBoxStyle.OkOnly)
			Me.Close()
		End If

	End Sub

	Private Sub frmGoodCodeChange_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Load
		UserAcR = JMPUB.UserAccess.AccessRight(CShort(MyUserCode), objConnect.SystemCode, 109)
	End Sub
	
End Class
