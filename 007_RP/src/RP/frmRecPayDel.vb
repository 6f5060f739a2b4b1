' Removes the newest status entry of a receive/pay record and undoes what that status changed. On
' load, the grid is filled from R_vwRPStatus for the record, ordered by idStatus, so the last grid
' row is the newest status. The confirm button starts a transaction on the shared connection and
' calls f_save. f_save updates several tables, removes the grid row and copies the new last row
' back into the parent form PF. The transaction commits only if f_save returns True; otherwise it
' rolls back.
Imports VB = Microsoft.VisualBasic
Imports System.Data.SqlClient
Imports JMPUB
Namespace RP
Friend Class frmRecPayDel
	Inherits DevExpress.XtraEditors.XtraForm
	''' <summary>
	''' These are grid column indexes, and data rows start at 1. f_save uses the same numbers as
	''' literals (7 to 12), so changing a constant means changing those too.
	''' </summary>
	Const clStatusName As Short = 1
	Const clstrStatusDate As Short = 2
	Const clDetailAccDesc As Short = 3
	Const clSerialNo As Short = 4
	Const clDescription As Short = 5
	Const clDocNo As Short = 6
	Const clidStatus As Short = 7
	Const clDocYear As Short = 8
	Const cltempDocNo As Short = 9
	Const clidAutoDoc As Short = 10
	Const clStatusCode As Short = 11
	Const clDetailCode As Short = 12
	''' <summary>
	''' When positive, this chooses the record to list; when it is 0, loading uses PF.idRP instead.
	''' PF is always read when saving.
	''' </summary>
	Public idRp As Integer
	Public PF As frmRecPay_new
	Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
		Dim OwnTrans As SqlTransaction
		Dim TransStarted As Boolean
		Dim ttl As String
		ttl = "آيا مطمئن هستيد؟"
		If JMPUB.Message.Msg(ttl, MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub
		Dim ErrLevel As Short
		ErrLevel = 1
		' Runtime errors go to ErrHandler, which falls through into ExitProc, so the rollback and
		' the error report run in both cases.
		On Error GoTo ErrHandler
		OwnTrans = JMPUB.Pub1.MyCn.BeginTransaction
		TransStarted = True
		If f_save(ErrLevel + 1, OwnTrans) = False Then
			GoTo ExitProc
		End If
		OwnTrans.Commit()
		
		' The grid row is already removed at this point. Rows = 2 means only one status remains,
		' so the form closes and that first status stays.
		If fgList.Rows = 2 Then
			Me.Close()
		End If
		Exit Sub
		
ErrHandler: 
		If JMPUB.SQLLib.CheckAdoErr(Err, ErrLevel) = False Then
			If JMPUB.SQLLib.CheckVBErr(ErrLevel) = False Then
				ttl = "CmdSave: Unknown Error! " 'SetMsg
				SQLLib.PushErr(ttl, ErrLevel)
			End If
		End If
' Reached on an f_save failure or a runtime error. The rollback discards any statements already
' run, then the queued errors are shown.
ExitProc: 
		If TransStarted = True Then
			OwnTrans.Rollback()
			TransStarted = False
		End If
		ttl = "CmdSAve: Can't Complete The Operations!"
		SQLLib.PushErr(ttl, ErrLevel)
		DevTools.QueryErrors(False)
	End Sub
	Private Function f_save(ByRef ErrLevel As Short, ByVal OwnTrans As IDbTransaction) As Boolean
		' Starts as False, so every early Exit Function and the error path report failure and make
		' the caller roll back.
		f_save = False
		On Error GoTo ErrHandler
		'********************************
		Dim stm As String 'Statement
		Dim mDetailCode2 As String
		Dim Dt As DataTable
		
		mDetailCode2 = ""
		' Checks whether the status being deleted (last row, column 7) has a status-change row
		' with SUFlag = 1 and a linked item with a BaseType. Only then are RecPayItem's base
		' fields cleared for PF's year, device and receive number.
		stm = "SELECT RPI.ReceiveNo,idStatus FROM dbo.R_RPStatus RPS " & "INNER JOIN dbo.RecPayItem RPI ON RPS.idRP = RPI.idRP " & "INNER JOIN dbo.RecPayType RPT ON RPS.RPID = RPT.RPID AND RPS.RPCode = RPT.RPCode " & "INNER JOIN dbo.R_StatusChange RSC ON RPS.DevID = RSC.DevID AND TStatus= StatusCode " & "WHERE RPI.BaseType IS NOT NULL AND SUFlag = 1 AND idStatus =" & Me.fgList.get_TextMatrix(Me.fgList.Rows - 1, 7)
		Dt = SQLLib.SelectX(stm)
		If Dt.Rows.Count > 0 Then
			stm = "update dbo.RecPayItem set BaseType = NULL ,BaseTypeNo = NULL ,BaseYear = NULL ,BaseNo= NULL  "
			stm = stm & " where " & " FinancYear = @p0 AND " & "devID = " & PF.DeviceType.SelectedValue & " AND " & "ReceiveNo = @p1"
			If DevTools.ParamCommand(stm, OwnTrans, {PF.FinancYear.Text, CDbl(PF.ReceiveNo.Text)}).ExecuteNonQuery() < 0 Then
				Exit Function
			End If
		End If
		'********************************
		'delete R_RPStatus
		stm = "delete from R_RPStatus where idStatus = " & Me.fgList.get_TextMatrix(Me.fgList.Rows - 1, 7)
		If SQLLib.ExecuteX(stm, , , , , ErrLevel + 1, OwnTrans) < 0 Then
			Exit Function
		End If
		'********************************
		If Trim(Me.fgList.get_TextMatrix(Me.fgList.Rows - 1, 8)) <> "" And Trim(Me.fgList.get_TextMatrix(Me.fgList.Rows - 1, 9)) <> "" Then
			'delete from doco
			stm = "A_spDeleteDoc @FinancYear = " & Me.fgList.get_TextMatrix(Me.fgList.Rows - 1, 8) & " , @TempDocNo = " & Me.fgList.get_TextMatrix(Me.fgList.Rows - 1, 9)
			If Trim(Me.fgList.get_TextMatrix(Me.fgList.Rows - 1, 9)) <> "" Then
				stm = stm & " , @idAutoDoc  = " & Me.fgList.get_TextMatrix(Me.fgList.Rows - 1, 10)
			End If
			If SQLLib.ExecuteX(stm, , , , , , OwnTrans) < -1 Then
				Exit Function
			End If
		End If
		'********************************
		'For Update DetailCode2 & LastStatus in Recpay
		'*********************************
		Dim i As Integer
		' Keeps the last non-empty DetailCode above the deleted row. Example: codes 10, 20 and
		' empty in rows 1 to 3, with row 4 deleted, give 20. That value is used because row 3's
		' own code is empty.
		For i = 1 To Me.fgList.Rows - 2
			If Me.fgList.get_TextMatrix(i, 12) <> "" Then
				mDetailCode2 = Me.fgList.get_TextMatrix(i, 12)
			End If
		Next 
		' Row Rows - 2 becomes the current status. Its code and date go into lastStatus and
		' strStatusDate, and StatusDate gets the date converted by DateConvert.DtoN.
		stm = "update RecPay set lastStatus = " & Me.fgList.get_TextMatrix(Me.fgList.Rows - 2, 11) & " , strStatusDate = '" & Me.fgList.get_TextMatrix(Me.fgList.Rows - 2, 2) & "' , StatusDate = " & DateConvert.DtoN(Trim(Me.fgList.get_TextMatrix(Me.fgList.Rows - 2, 2)))
		If Trim(Me.fgList.get_TextMatrix(Me.fgList.Rows - 2, 12)) <> "" Then
			stm = stm & " , DetailCode2 = " & Me.fgList.get_TextMatrix(Me.fgList.Rows - 2, 12)
		Else
			stm = stm & " , DetailCode2 = " & mDetailCode2
		End If
		stm = stm & " where " & " FinancYear = @p0 AND " & "devID = " & PF.DeviceType.SelectedValue & " AND " & "ReceiveNo = @p1"
		If DevTools.ParamCommand(stm, OwnTrans, {PF.FinancYear.Text, CDbl(PF.ReceiveNo.Text)}).ExecuteNonQuery() < 0 Then
			Exit Function
		End If
		'********************************
		'حذف آخرين رکورد از ليست
		'********************************
		Me.fgList.RemoveItem(Me.fgList.Rows - 1)
		' Copies the now-current status, temp document number and auto-document id into PF. The
		' detail fields are copied only while PF shows them.
		PF.status.SelectedValue = Me.fgList.get_TextMatrix(Me.fgList.Rows - 1, 11)
		PF.TempDocNo.Text = Me.fgList.get_TextMatrix(Me.fgList.Rows - 1, 9)
		PF.idAutoDoc = Me.fgList.get_ValueMatrix(Me.fgList.Rows - 1, 10)
		If PF.DetailCode2.Visible = True Then
			PF.DetailCode2.Text = Me.fgList.get_TextMatrix(Me.fgList.Rows - 1, 12)
			PF.DetailDesc2.Text = Me.fgList.get_TextMatrix(Me.fgList.Rows - 1, 3)
		End If
		f_save = True
		Exit Function
		'********************************
ErrHandler: 
		' Records the error and returns the default False.
		If JMPUB.SQLLib.CheckAdoErr(Err, ErrLevel) = False Then
			If JMPUB.SQLLib.CheckVBErr(ErrLevel) = False Then
				stm = "CmdSave: Unknown Error! " 'SetMsg
				SQLLib.PushErr(stm, ErrLevel)
			End If
		End If
	End Function
	
	Private Sub Command2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command2.Click
		Me.Close()
	End Sub
	Private Sub frmRecPayDel_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		JMPUB.Tools.CFP(Me)
		' These internal id and code columns are hidden but still read by f_save.
		Me.fgList.set_ColHidden(clidStatus, True)
		Me.fgList.set_ColHidden(clDocYear, True)
		Me.fgList.set_ColHidden(cltempDocNo, True)
		Me.fgList.set_ColHidden(clidAutoDoc, True)
		Me.fgList.set_ColHidden(clStatusCode, True)
		Me.fgList.set_ColHidden(clDetailCode, True)
		If idRp > 0 Then
			JMPUB.Tools.ReportFGOLE("R_vwRPStatus", fgList, "idRP = " & idRp.ToString & " order by idStatus")
		End If
		If idRp = 0 Then
			JMPUB.Tools.ReportFGOLE("R_vwRPStatus", fgList, "idRP = " & PF.idRP & " order by idStatus")
		End If
		' Highlights the last row, which is the one the confirm button deletes.
		Me.fgList.Row = Me.fgList.Rows - 1
		Me.fgList.Select(Me.fgList.Rows - 1, 1, Me.fgList.Rows - 1, Me.fgList.Cols - 1)
		
	End Sub
End Class
End Namespace
