''' <summary>
''' Lists detail account classes from A_Detailclass in a grid and lets the user insert, modify or
''' delete a class, or open the accounts of a class. Insert, modify and delete are gated by access
''' rights read at load. A caller fills the grid through outcall or outcall2, and the form is shown
''' only when rows come back. outcall keeps its filter in cond, so insert and modify can reload the
''' grid with the same filter afterwards. RecCount is set on first activation and kept in step by
''' delete, and the navigator caption reads it on each position change.
''' </summary>
Friend Class frmDetailClassIdent
	Inherits DevExpress.XtraEditors.XtraForm
	Dim UserAcR As JMPUB.Pub1.typAccess 'UserAccess Right
	Private FirstFloaded As Boolean
	Public num1 As Short
	Public RecCount As Short
	Private cond As String

	Private Sub frmDetailClassIdent_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		' Rights are fetched once per load, and the insert, delete and modify handlers check this
		' copy.
		UserAcR = JMPUB.UserAccess.AccessRight(CInt(JMPUB.Pub1.MyUserCode), JMPUB.Pub1.objConnect.SystemCode, 107)
		JMPUB.Tools.CFP(Me)
		FirstFloaded = True
	End Sub
	Private Sub frmDetailClassIdent_Activated(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Me.Activated
		' The flag makes this block run only on the first activation after load, not each time the
		' form regains focus.
		If FirstFloaded Then
			If AdcDGSource.Count > 0 Then
				' RecCount holds one less than the row count, so 5 rows give 4; delete and the
				' navigator caption rely on this value.
				RecCount = CShort(AdcDGSource.Count - 1)
			Else
				cmdDel.Enabled = False
				cmdMod.Enabled = False
				cmdDetail.Enabled = False
			End If
			FirstFloaded = False
		End If
	End Sub
	Private Sub DataGrid1_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DataGrid1.MouseDoubleClick
		cmdMod_Click(cmdMod, New System.EventArgs())
	End Sub
	Private Sub DataGrid1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGrid1.KeyDown
		' Insert, Delete, Enter and Space route to the insert, delete, modify and detail handlers,
		' so the same permission checks apply from the keyboard.
		Select Case e.KeyCode
			Case Keys.Insert
				cmdIns_Click(cmdIns, New System.EventArgs())
			Case Keys.Delete
				cmdDel_Click(cmdDel, New System.EventArgs())
			Case Keys.Return
				cmdMod_Click(cmdMod, New System.EventArgs())
			Case Keys.Space
				cmdDetail_Click(cmdDetail, New System.EventArgs())
		End Select
	End Sub
	Private Sub cmdIns_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdIns.Click
		Dim Msg As String
		If UserAcR.IsWrite = False Then
			Msg = "اجازه درج نداريد"
			JMPUB.Message.Msg(Msg, MsgBoxStyle.OkOnly)
		Else
			Dim objectn As New frmDetailClass
			' With no current row the dialog gets no defaults; otherwise the current row's code,
			' description and type are passed along with 2, where modify passes 3.
			If AdcDGSource.Current Is Nothing Then
				objectn.OutCall(2, Nothing, Nothing, Nothing)
			Else
				objectn.OutCall(2, AdcDGSource.Current("ClassCode"), AdcDGSource.Current("ClassDesc"), AdcDGSource.Current("ClassType"))
			End If
			objectn.Dispose()
			' Reloading with the filter saved by outcall brings in the new row, and since rows
			' exist again the buttons are re-enabled.
			AdcDGSource.DataSource = JMPUB.SQLLib.UseX("A_Detailclass", cond, Nothing, "", 0, 200, False, 3600)
			cmdDel.Enabled = True
			cmdMod.Enabled = True
			cmdDetail.Enabled = True
		End If
	End Sub

	Private Sub cmdDel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDel.Click
		Dim Msg As String
		On Error GoTo CancelTransaction
		If UserAcR.IsDel = False Then
			Msg = "اجازه حذف نداريد"
			JMPUB.Message.Msg(Msg, MsgBoxStyle.OkOnly)
			Exit Sub
		End If
		' Classes 0 and 1 cannot be deleted; any other code needs a yes to the confirmation before
		' the transaction starts.
		Select Case AdcDGSource.Current("ClassCode")
			Case 0, 1
				Msg = " اين طبقه قابل حذف نيست"
				JMPUB.Message.Msg(Msg, MsgBoxStyle.Information)
				Exit Sub
			Case Else
				Msg = 3
				If JMPUB.Message.Msg(Msg, MsgBoxStyle.Question + MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub
		End Select

		' The delete runs inside this transaction and is committed only when at least one row was
		' affected.
		Dim MyTransaction As System.Data.SqlClient.SqlTransaction = JMPUB.Pub1.MyCn.BeginTransaction
		Dim sql As String
		Dim rowAffected As Integer

		sql = "Delete From A_DetailClass Where ClassCode = " & CInt(AdcDGSource.Current("ClassCode"))

		rowAffected = JMPUB.SQLLib.ExecuteX(sql, False, 200, False, True, 1, MyTransaction)

		If rowAffected > 0 Then
			MyTransaction.Commit()

			' After commit the row leaves the binding source and RecCount drops by one; the delete
			' and modify buttons are disabled when no rows remain.
			AdcDGSource.RemoveCurrent()
			RecCount = CShort(RecCount - 1)
			AdcDGSource.MoveNext()
			If AdcDGSource.Count = 0 And RecCount > 0 Then
				AdcDGSource.Position = RecCount
			ElseIf AdcDGSource.Count = 0 Then
				cmdDel.Enabled = False
				cmdMod.Enabled = False
			End If
			Exit Sub
		End If
' Reached both by a runtime error and by falling through when no row was deleted; the transaction
' is rolled back and the grid edit cancelled.
CancelTransaction:
		If MyTransaction IsNot Nothing Then MyTransaction.Rollback()
		AdcDGSource.CancelEdit()

		' A result of -547 gets a message that the class still has detail accounts; anything else
		' shows the error description.
		Select Case rowAffected
			Case -547
				Msg = "براي اين طبقه حساب تفصيل تعريف شده است"
				JMPUB.Message.Msg(Msg, MsgBoxStyle.OkOnly)
			Case Else
				MsgBox("ERROR " & Err.Description & " Occurred.")
		End Select
	End Sub

	Private Sub cmdMod_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdMod.Click
		Dim Msg As String
		If UserAcR.IsMod = False Then
			Msg = "اجازه اصلاح نداريد"
			JMPUB.Message.Msg(Msg, MsgBoxStyle.OkOnly)
		Else
			' An empty grid has nothing to modify; after the dialog closes the grid is reloaded
			' with the saved filter.
			If AdcDGSource.Count = 0 Then Exit Sub
			Dim objectn As New frmDetailClass
			objectn.OutCall(3, AdcDGSource.Current("ClassCode"), AdcDGSource.Current("ClassDesc"), AdcDGSource.Current("ClassType"))
			objectn.Dispose()
			AdcDGSource.DataSource = JMPUB.SQLLib.UseX("A_Detailclass", cond, Nothing, "", 0, 200, False, 3600)
		End If
	End Sub

	Private Sub cmdDetail_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDetail.Click
		If AdcDGSource.Count = 0 Then Exit Sub
		' The chosen code is kept in num1 before branching: code 100 does nothing, 200 opens the
		' company form, and any other code opens the account form for that class under a wait
		' cursor.
		num1 = AdcDGSource.Current("ClassCode")
		Select Case AdcDGSource.Current("ClassCode")
			Case 100
			Case 200
				Dim frmcom As New frmCompany
				frmcom.Show()
			Case Else
				Me.Cursor = Cursors.WaitCursor
				Dim fdet As New frmDetailAccIdent
				fdet.OutCall(AdcDGSource.Current("ClassCode"), AdcDGSource.Current("ClassDesc"))
				Me.Cursor = Cursors.Default
		End Select
	End Sub

	Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click
		Me.Close()
	End Sub
	Public Sub outcall(Optional ByRef pClassCode As Short = 0, Optional ByRef pClassCode1 As Short = 0, Optional ByRef strCond As String = "") 'cond
		cond = ""
		' Both zero give no filter; pClassCode 0 with pClassCode1 5 gives classType =5; 2 and 5
		' give classType =2 or classType =5. The result stays in cond for later reloads.
		cond = IIf(pClassCode = 0, IIf(pClassCode1 = 0, "", "classType =" & pClassCode1), "classType =" & pClassCode & IIf(pClassCode1 = 0, "", " or classType =" & pClassCode1))
		AdcDGSource.DataSource = JMPUB.SQLLib.UseX("A_Detailclass", cond, Nothing, "", 0, 200, False, 3600)
		' An empty result reports the requested type and closes the form instead of showing it.
		If AdcDGSource.Count = 0 Then
			Dim Msg As String = "هيچ گروه تفصيلي از جنس " & IIf(pClassCode = 0, pClassCode1, pClassCode) & " تعريف نشده است"
			JMPUB.Message.Msg(Msg, MsgBoxStyle.OkOnly)
			Me.Close()
		Else
			Me.Show()
		End If
	End Sub
	Public Sub outcall2(Optional ByRef strCond As String = "") 'conds
		' Works like outcall but takes a filter built by the caller, which is not saved in cond.
		AdcDGSource.DataSource = JMPUB.SQLLib.UseX("A_Detailclass", strCond, Nothing, "", 0, 200, False, 3600)
		If AdcDGSource.Count = 0 Then
			Dim Msg As String = "هيچ گروه تفصيلي از جنس مورد نظر تعريف نشده است "
			JMPUB.Message.Msg(Msg, MsgBoxStyle.OkOnly)
			Me.Close()
		Else
			Me.Show()
		End If
	End Sub
	Private Sub AdcDGSource_CurrentChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles AdcDGSource.CurrentChanged
		' With RecCount above zero, the last position shows the adding caption; any other position
		' shows its one-based number against Count - 1, so position 1 of 5 rows shows 2 and 4.
		If RecCount > 0 Then
			If AdcDGSource.Position = AdcDGSource.Count - 1 Then
				BindingNavigatorPositionItem.Text = Space(20) & "در حال اضافه كردن طبقه حساب"
			Else
				BindingNavigatorPositionItem.Text = Space(40) & Str(AdcDGSource.Position + 1) & "ý از ý" & Str(AdcDGSource.Count - 1)
			End If
		Else
			BindingNavigatorPositionItem.Text = ""
		End If
	End Sub
End Class
