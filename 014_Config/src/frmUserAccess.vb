' Edits which operations each user type of a chosen system may read, write, modify, delete,
' read-all and write-all, and saves the choices to Z_UserAccess. Picking a system loads its user
' types. Load then fills the grid with one row per operation, holding each permission as "1"/"0"
' text in hidden columns next to flags that say which permissions apply to that row. The per-row
' check boxes mirror the current row's cells and write back into them. The "A" boxes apply a
' permission to every eligible row, and CheckForAll keeps them in step with the grid. Changing the
' system or user type clears and disables everything, so Load must run before any edit or post.
Imports System.Data
Imports Microsoft.Win32
Imports JMSQLMon

Friend Class frmUserAccess
	Inherits DevExpress.XtraEditors.XtraForm
	''' <summary>
	''' Set while Ctrl is held down in the grid, so the next letter key toggles a per-row box;
	''' cleared on Ctrl key-up and by ClearObjects.
	''' </summary>
	Private ControlPressed As Boolean
	Private OldCaption As String
	''' <summary>
	''' Column indexes into flxAccess, where row 0 is the header and data rows start at 1; FillFlx
	''' and cmdPost also use 0 and 1 directly for the op code and description.
	''' </summary>
	Const colId_ As Short = 0
	Const colDesc_ As Short = 1
	Const colSysCode_ As Short = 2
	Const colSerType_ As Short = 3
	Const colIsRead_ As Short = 4
	Const colIsWrite_ As Short = 5
	Const colIsMod_ As Short = 6
	Const colIsDel_ As Short = 7
	Const colIsReadAll_ As Short = 8
	Const colIsWriteAll_ As Short = 9
	Const colWriteFlag_ As Short = 10
	Const colOtherFlag_ As Short = 11
	Const colOldInsert_ As Short = 12
	Const colSel_ As Short = 13
	Sub backCall(ByVal query As String)
		Me.Show()
	End Sub
	''' <summary>
	''' A cleared all-box changes no rows, because the handler exits on 0. Checking it sets IsDel to
	''' "1" only on rows whose WriteFlag is "1". When CheckForAll checks it, every such row is
	''' already "1", so the loop changes nothing.
	''' </summary>
	Private Sub chkDelA_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkDelA.CheckStateChanged
        Dim i As Short
		If chkDelA.CheckState = 0 Then Exit Sub

		With flxAccess
			For i = 1 To .Rows - 1
				If Trim(.get_TextMatrix(i, colWriteFlag_)) = "1" Then .set_TextMatrix(i, colIsDel_, "1")
			Next 
		End With
		' Setting chkDel fires its own handler, which writes the value into the current row and
		' re-runs CheckForAll.
		If chkDel.Enabled Then chkDel.CheckState = chkDelA.CheckState
	End Sub
	
	Private Sub chkModA_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkModA.CheckStateChanged
        Dim i As Short
		If chkModA.CheckState = 0 Then Exit Sub

		With flxAccess
			For i = 1 To .Rows - 1
				If Trim(.get_TextMatrix(i, colWriteFlag_)) = "1" Then .set_TextMatrix(i, colIsMod_, "1")
			Next 
		End With
		If chkMod.Enabled Then chkMod.CheckState = chkModA.CheckState
	End Sub
	
	''' <summary>
	''' Unlike the other all-boxes, read applies to every row with no flag test. chkRead is set
	''' without an Enabled check because CheckBoxStatus enables it for every data row.
	''' </summary>
	Private Sub chkReadA_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkReadA.CheckStateChanged
        Dim i As Short
		If chkReadA.CheckState = 0 Then Exit Sub

		With flxAccess
			For i = 1 To .Rows - 1
				.set_TextMatrix(i, colIsRead_, "1")
			Next 
		End With
		chkRead.CheckState = chkReadA.CheckState
	End Sub
	
	''' <summary>
	''' Stores the box state in the current row's IsDel cell. The Enabled test keeps a box that
	''' CheckBoxStatus clears for a row without WriteFlag from unchecking the all-box. CheckForAll
	''' then sets the all-box from the grid either way.
	''' </summary>
	Private Sub chkDel_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkDel.CheckStateChanged
		flxAccess.set_TextMatrix(flxAccess.Row, colIsDel_, chkDel.CheckState)
		If chkDel.CheckState = 0 And chkDel.Enabled Then chkDelA.CheckState = System.Windows.Forms.CheckState.Unchecked
		CheckForAll(colIsDel_)
	End Sub
	Private Sub chkMod_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkMod.CheckStateChanged
		flxAccess.set_TextMatrix(flxAccess.Row, colIsMod_, chkMod.CheckState)
		If chkMod.CheckState = 0 And chkMod.Enabled Then
			chkModA.CheckState = System.Windows.Forms.CheckState.Unchecked
		End If
		CheckForAll(colIsMod_)
	End Sub
	Private Sub chkRead_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkRead.CheckStateChanged
		flxAccess.set_TextMatrix(flxAccess.Row, colIsRead_, chkRead.CheckState)
		If chkRead.CheckState = 0 Then chkReadA.CheckState = System.Windows.Forms.CheckState.Unchecked
		CheckForAll(colIsRead_)
	End Sub
	
	''' <summary>
	''' Same pattern as chkDel for IsReadAll; the matching all-box counts only rows whose OtherFlag
	''' is "1".
	''' </summary>
	Private Sub chkReadAll_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkReadAll.CheckStateChanged
		flxAccess.set_TextMatrix(flxAccess.Row, colIsReadAll_, chkReadAll.CheckState)
		If chkReadAll.CheckState = 0 And chkReadAll.Enabled Then
			chkReadAllA.CheckState = System.Windows.Forms.CheckState.Unchecked
		End If
		CheckForAll(colIsReadAll_)
	End Sub
	''' <summary>
	''' Marks IsReadAll only on rows whose OtherFlag is "1"; unchecking does nothing.
	''' </summary>
	Private Sub chkReadAllA_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkReadAllA.CheckStateChanged
        Dim i As Short
		If chkReadAllA.CheckState = 0 Then Exit Sub

		With flxAccess
			For i = 1 To .Rows - 1
				If Trim(.get_TextMatrix(i, colOtherFlag_)) = "1" Then .set_TextMatrix(i, colIsReadAll_, "1")
			Next 
		End With
		If chkReadAll.Enabled Then chkReadAll.CheckState = chkReadAllA.CheckState
	End Sub
	''' <summary>
	''' Same pattern as chkDel for IsWrite.
	''' </summary>
	Private Sub chkWrite_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkWrite.CheckStateChanged
		flxAccess.set_TextMatrix(flxAccess.Row, colIsWrite_, chkWrite.CheckState)
		If chkWrite.CheckState = 0 And chkWrite.Enabled Then chkWriteA.CheckState = System.Windows.Forms.CheckState.Unchecked
		CheckForAll(colIsWrite_)
	End Sub
	''' <summary>
	''' Marks IsWrite only on rows whose WriteFlag is "1"; unchecking does nothing.
	''' </summary>
	Private Sub chkWriteA_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkWriteA.CheckStateChanged
        Dim i As Short
		If chkWriteA.CheckState = 0 Then Exit Sub

		With flxAccess
			For i = 1 To .Rows - 1
				If Trim(.get_TextMatrix(i, colWriteFlag_)) = "1" Then .set_TextMatrix(i, colIsWrite_, "1")
			Next 
		End With
		If chkWrite.Enabled Then chkWrite.CheckState = chkWriteA.CheckState
	End Sub
	''' <summary>
	''' Same pattern as chkDel for IsWriteAll.
	''' </summary>
	Private Sub chkWriteAll_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkWriteAll.CheckStateChanged
		flxAccess.set_TextMatrix(flxAccess.Row, colIsWriteAll_, chkWriteAll.CheckState)
		If chkWriteAll.CheckState = 0 And chkWriteAll.Enabled Then chkWriteAllA.CheckState = System.Windows.Forms.CheckState.Unchecked
		CheckForAll(colIsWriteAll_)
	End Sub
	''' <summary>
	''' Marks IsWriteAll only on rows whose OtherFlag is "1"; unchecking does nothing.
	''' </summary>
	Private Sub chkWriteAllA_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkWriteAllA.CheckStateChanged
        Dim i As Short
		If chkWriteAllA.CheckState = 0 Then Exit Sub

		With flxAccess
			For i = 1 To .Rows - 1
				If Trim(.get_TextMatrix(i, colOtherFlag_)) = "1" Then .set_TextMatrix(i, colIsWriteAll_, "1")
			Next 
		End With
		If chkWriteAll.Enabled Then chkWriteAll.CheckState = chkWriteAllA.CheckState
	End Sub
	
	''' <summary>
	''' Needs both a system and a user type selected; otherwise it shows a message and returns.
	''' ClearObjects resets the boxes and shrinks the grid before FillFlx refills it. cmdPost also
	''' calls this after commit to reload.
	''' </summary>
	Private Sub cmdLoad_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdLoad.Click
		If dcmSystem.SelectedIndex = - 1 Then
			JMPUB.Message.Msg("سيستم را مشخص كنيد", MsgBoxStyle.OkOnly)
		Else
			If dcmUserType.SelectedIndex = - 1 Then
				JMPUB.Message.Msg(" نوع كاربر را مشخص كنيد", MsgBoxStyle.OkOnly)
			Else
				ClearObjects()
				FillFlx()
			End If
		End If
	End Sub
	
	''' <summary>
	''' Runs one UPDATE or INSERT per selected row, all inside a single transaction on the shared
	''' connection. A negative ExecuteX result, or any runtime error such as CLng on non-numeric
	''' cell text, jumps to L1. FirstChange stays True from the start of the transaction until
	''' commit, so L1 rolls back only work that has not been committed.
	''' </summary>
	Private Sub cmdPost_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPost.Click
		On Error GoTo L1
		Dim FirstChange As Boolean
		Dim i As Short
		Dim SqlLev As Short = 1
		Dim sqlQry As String
		Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
		Dim MyTrans As SqlClient.SqlTransaction
		' Every ExecuteX below receives MyTrans, so the rows are committed or rolled back
		' together.
		MyTrans = JMPUB.Pub1.MyCn.BeginTransaction
		FirstChange = True

		'  *** Prepare Sql Statements
		With flxAccess
			For i = 1 To .Rows - 1
				' FillFlx sets this cell True for every loaded row, so every loaded row is
				' written.
				If flxAccess(i, colSel_) = True Then
					' OldInsert "1" means the row came back with a UserTypeCode, so a record
					' exists. For example, with OpCode 12 and OldInsert "1" the statement is
					' UPDATE … WHERE UserTypeCode = selected type AND SysCode = selected system
					' AND OpCode = 12. With OldInsert "0" it is an INSERT whose first value is 12.
					If Trim(.get_TextMatrix(i, colOldInsert_)) = "1" Then
						sqlQry = "Update Z_UserAccess " & _
								"set IsRead=" & CLng(Trim(.get_TextMatrix(i, colIsRead_))) & _
								", IsWrite=" & CLng(Trim(.get_TextMatrix(i, colIsWrite_)))
						sqlQry = sqlQry & ", IsMod=" & CLng(Trim(.get_TextMatrix(i, colIsMod_))) & _
								", IsDel=" & CLng(Trim(.get_TextMatrix(i, colIsDel_)))
						sqlQry = sqlQry & ", IsReadAll=" & CLng(Trim(.get_TextMatrix(i, colIsReadAll_))) & _
								", IsWriteAll =" & CLng(Trim(.get_TextMatrix(i, colIsWriteAll_)))
						sqlQry = sqlQry & " WHERE   UserTypeCode = " & CLng(dcmUserType.SelectedValue) & " AND SysCode =" & CLng(dcmSystem.SelectedValue) & "  AND OpCode = " & CLng(Trim(.get_TextMatrix(i, 0)))
					Else
						sqlQry = "Insert into Z_UserAccess (OpCode ,SysCode,UserTypeCode ,IsRead, IsWrite, IsMod, IsDel, IsReadAll, IsWriteAll) "
						sqlQry = sqlQry & " Values (" & CLng(Trim(.get_TextMatrix(i, 0))) & "," & CLng(dcmSystem.SelectedValue) & "," & CLng(dcmUserType.SelectedValue)
						sqlQry = sqlQry & "," & CLng(Trim(.get_TextMatrix(i, colIsRead_))) & "," & CLng(Trim(.get_TextMatrix(i, colIsWrite_))) & "," & CLng(Trim(.get_TextMatrix(i, colIsMod_)))
						sqlQry = sqlQry & "," & CLng(Trim(.get_TextMatrix(i, colIsDel_))) & "," & CLng(Trim(.get_TextMatrix(i, colIsReadAll_)))
						sqlQry = sqlQry & "," & CLng(Trim(.get_TextMatrix(i, colIsWriteAll_))) & ")"
					End If
					' A result below zero is treated as failure and sends control to the rollback
					' path.
					If JMPUB.SQLLib.ExecuteX(sqlQry, False, 200, False, True, SqlLev, MyTrans) < 0 Then GoTo L1
				End If
			Next 
		End With
		'  *** Update The DataBase
		MyTrans.Commit()
		' Cleared after commit, so an error raised during the reload below does not try to roll
		' back the committed transaction.
		FirstChange = False
		' Reloading re-reads the rows, so newly inserted rows now carry OldInsert "1" and the next
		' post updates them instead of inserting them again.
		cmdLoad_Click(cmdLoad, New System.EventArgs())
        MsgBox("تغييرات ثبت شد.")
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Exit Sub
' Error path. CheckAdoErr and then CheckVBErr try to classify the error, and a generic message is
' pushed if neither does. The transaction is rolled back if it has not been committed, a final
' message is pushed, and the collected errors are shown. The cursor is restored here as well as on
' the success path.
L1: 
		If Not JMPUB.SQLLib.CheckAdoErr(Err, SqlLev, False) Then
			If Not JMPUB.SQLLib.CheckVBErr(SqlLev) Then JMPUB.SQLLib.PushErr("CmdSave: Unknown Error! ", SqlLev)
		End If
		'  *** Any Error Occured? UnDo changes and Quit
		If FirstChange Then
			MyTrans.Rollback()
			FirstChange = False
		End If
		JMPUB.SQLLib.PushErr("CmdSave: Can't Complete The Operations!", SqlLev)
		Dim NoShow As Boolean
		NoShow = False
		DevTools.QueryErrors(NoShow)
		Me.Cursor = System.Windows.Forms.Cursors.Default
	End Sub
	''' <summary>
	''' Reloads the user-type list for the chosen system. ClearObjects runs even when nothing is
	''' selected, so any text change invalidates the loaded grid.
	''' </summary>
	Private Sub dcmSystem_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dcmSystem.TextChanged
		If dcmSystem.SelectedIndex <> - 1 Then
			dcmUserType.DataSource = JMPUB.SQLLib.SelectX("select UserTypeCode , UserTypeDesc from Z_UserType where SysCode = " & CLng(dcmSystem.SelectedValue), Nothing, "", True, 0, 200, False, False, 3600)
		End If
		ClearObjects()
	End Sub
	Private Sub dcmUserType_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dcmUserType.TextChanged
		ClearObjects()
	End Sub
	Private Sub flxAccess_BeforeEdit(ByVal sender As Object, ByVal eventArgs As C1.Win.C1FlexGrid.RowColEventArgs) Handles flxAccess.BeforeEdit
	End Sub
	
	''' <summary>
	''' With Ctrl held: O toggles read, K write, P delete, H modify, N read-all and A write-all.
	''' Each key except O acts only when its box is enabled. Each toggle goes through that box's
	''' handler, which updates the current row.
	''' </summary>
	Private Sub flxAccess_KeyDown(ByVal sender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles flxAccess.KeyDown
        Dim KeyCode = eventArgs.KeyCode
		If KeyCode = System.Windows.Forms.Keys.ControlKey Then
			ControlPressed = True
		Else
			Select Case ControlPressed
				Case True
					If KeyCode = System.Windows.Forms.Keys.O Then chkRead.CheckState = IIf(chkRead.CheckState = System.Windows.Forms.CheckState.Checked, System.Windows.Forms.CheckState.Unchecked, System.Windows.Forms.CheckState.Checked)
					If KeyCode = System.Windows.Forms.Keys.K And chkWrite.Enabled Then chkWrite.CheckState = IIf(chkWrite.CheckState = System.Windows.Forms.CheckState.Checked, System.Windows.Forms.CheckState.Unchecked, System.Windows.Forms.CheckState.Checked)
					If KeyCode = System.Windows.Forms.Keys.P And chkDel.Enabled Then chkDel.CheckState = IIf(chkDel.CheckState = System.Windows.Forms.CheckState.Checked, System.Windows.Forms.CheckState.Unchecked, System.Windows.Forms.CheckState.Checked)
					If KeyCode = System.Windows.Forms.Keys.H And chkMod.Enabled Then chkMod.CheckState = IIf(chkMod.CheckState = System.Windows.Forms.CheckState.Checked, System.Windows.Forms.CheckState.Unchecked, System.Windows.Forms.CheckState.Checked)
					If KeyCode = System.Windows.Forms.Keys.N And chkReadAll.Enabled Then chkReadAll.CheckState = IIf(chkReadAll.CheckState = System.Windows.Forms.CheckState.Checked, System.Windows.Forms.CheckState.Unchecked, System.Windows.Forms.CheckState.Checked)
					If KeyCode = System.Windows.Forms.Keys.A And chkWriteAll.Enabled Then chkWriteAll.CheckState = IIf(chkWriteAll.CheckState = System.Windows.Forms.CheckState.Checked, System.Windows.Forms.CheckState.Unchecked, System.Windows.Forms.CheckState.Checked)
			End Select
		End If
	End Sub
	''' <summary>
	''' Releasing Ctrl ends the shortcut; ClearObjects also resets the flag.
	''' </summary>
	Private Sub flxAccess_KeyUp(ByVal sender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles flxAccess.KeyUp
		Dim KeyCode As Short = eventArgs.KeyCode
		If KeyCode = System.Windows.Forms.Keys.ControlKey Then ControlPressed = False
	End Sub
	
	''' <summary>
	''' Row 0 is the header; moving onto a data row reloads the per-row boxes from that row's cells.
	''' </summary>
	Private Sub flxAccess_RowColChange(ByVal sender As Object, ByVal e As System.EventArgs) Handles flxAccess.RowColChange
		If flxAccess.Row > 0 Then CheckBoxStatus(flxAccess.Row)
	End Sub
	
	''' <summary>
	''' Hides the flag, code and permission columns, so only the op code, description and selection
	''' cells remain visible and permissions are edited only through the check boxes. The form
	''' starts cleared, shows the shortcut hint in the status area and loads the system list; user
	''' types follow when a system is chosen.
	''' </summary>
	Private Sub frmUserAccess_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		flxAccess.set_ColHidden(colSysCode_, True)
		flxAccess.set_ColHidden(colSerType_, True)
		flxAccess.set_ColHidden(colWriteFlag_, True)
		flxAccess.set_ColHidden(colOtherFlag_, True)
		flxAccess.set_ColHidden(colIsRead_, True)
		flxAccess.set_ColHidden(colIsWrite_, True)
		flxAccess.set_ColHidden(colIsDel_, True)
		flxAccess.set_ColHidden(colIsMod_, True)
		flxAccess.set_ColHidden(colIsReadAll_, True)
		flxAccess.set_ColHidden(colIsWriteAll_, True)
		flxAccess.set_ColHidden(colOldInsert_, True)
		ClearObjects()
		DevTools.RearangeStatusRibbon(" انتخاب = " & " Control+{O,K,P,H,N,A} ")

		dcmSystem.DataSource = JMPUB.SQLLib.SelectX("select syscode,sysdesc from z_systems order by syscode", Nothing, "", True, 0, 200, False, False, 3600)
	End Sub
	''' <summary>
	''' Reads the Z_UserAcessTable function for the selected system and user type. If it returns no
	''' rows, the grid keeps the single header row and everything stays disabled as ClearObjects
	''' left it. Null permission values default to "False" and are stored as "0".
	''' </summary>
	Sub FillFlx()
		Dim Adors As DataTable
		Dim Count_ As Short
		Adors = JMPUB.SQLLib.SelectX("Select * from dbo.Z_UserAcessTable( " & CLng(dcmSystem.SelectedValue) & "," & CLng(dcmUserType.SelectedValue) & ")", Nothing, "", True, 0, 200, False, False, 3600)
		If Adors.Rows.Count > 0 Then
			cmdPost.Enabled = True
			flxAccess.Enabled = True
			chkRead.Enabled = True
			chkWrite.Enabled = True
			chkDel.Enabled = True
			chkMod.Enabled = True
			chkReadAll.Enabled = True
			chkWriteAll.Enabled = True
			With flxAccess
				Count_ = 0
				' One extra row for the header; for example, 5 records give 6 rows, with data in
				' rows 1 to 5.
				.Rows = Adors.Rows.Count + 1
				For Each Adatarow As DataRow In Adors.Rows
					Count_ = Count_ + 1
					.set_TextMatrix(Count_, 0, JMPUB.Tools.NullCheck(Adatarow.Item("OpCode"), "0"))
					.set_TextMatrix(Count_, 1, JMPUB.Tools.NullCheck(Adatarow.Item("OpDesc"), "0"))
					.set_TextMatrix(Count_, colSysCode_, JMPUB.Tools.NullCheck(Adatarow.Item("syscode"), "0"))
					.set_TextMatrix(Count_, colSerType_, JMPUB.Tools.NullCheck(Adatarow.Item("UserTypeCode"), ""))
					.set_TextMatrix(Count_, colIsRead_, IIf(JMPUB.Tools.NullCheck(Adatarow.Item("IsRead"), "False"), "1", "0"))
					.set_TextMatrix(Count_, colIsWrite_, IIf(JMPUB.Tools.NullCheck(Adatarow.Item("IsWrite"), "False"), "1", "0"))
					.set_TextMatrix(Count_, colIsReadAll_, IIf(JMPUB.Tools.NullCheck(Adatarow.Item("IsReadAll"), "False"), "1", "0"))
					.set_TextMatrix(Count_, colIsWriteAll_, IIf(JMPUB.Tools.NullCheck(Adatarow.Item("IsWriteAll"), "False"), "1", "0"))
					.set_TextMatrix(Count_, colIsMod_, IIf(JMPUB.Tools.NullCheck(Adatarow.Item("IsMod"), "False"), "1", "0"))
					.set_TextMatrix(Count_, colIsDel_, IIf(JMPUB.Tools.NullCheck(Adatarow.Item("IsDel"), "False"), "1", "0"))
					.set_TextMatrix(Count_, colWriteFlag_, IIf(JMPUB.Tools.NullCheck(Adatarow.Item("WriteFlag"), "False"), "1", "0"))
					.set_TextMatrix(Count_, colOtherFlag_, IIf(JMPUB.Tools.NullCheck(Adatarow.Item("OtherFlag"), "False"), "1", "0"))
					' A null UserTypeCode means no access record exists yet, so cmdPost will
					' insert this row; otherwise it updates it.
					.set_TextMatrix(Count_, colOldInsert_, IIf(IsDBNull(Adatarow.Item("UserTypeCode")), "0", "1"))
					flxAccess(Count_, colSel_) = True
					' Rows with an op code above 9000000 are tinted pink across every column.
					If JMPUB.Tools.NullCheck(Adatarow.Item("OpCode"), "0") > 9000000 Then
						.set_Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpBackColor, Count_, 0, Count_, .Cols - 1, System.Drawing.Color.Pink)
					End If
				Next 
				' Selects the first data row and loads its boxes. The six CheckForAll calls then
				' set each all-box from the loaded data.
				.Row = 1
				CheckBoxStatus(.Row)
				CheckForAll(colIsRead_)
				CheckForAll(colIsWrite_)
				CheckForAll(colIsMod_)
				CheckForAll(colIsDel_)
				CheckForAll(colIsReadAll_)
				CheckForAll(colIsWriteAll_)
			End With
		End If
		Adors.Dispose()
	End Sub
	
	''' <summary>
	''' Leaves the form with no data rows and every box cleared and disabled; cmdPost stays disabled
	''' until FillFlx finds rows.
	''' </summary>
	Sub ClearObjects()
		ControlPressed = False
		cmdPost.Enabled = False
		chkRead.CheckState = System.Windows.Forms.CheckState.Unchecked
		chkWrite.CheckState = System.Windows.Forms.CheckState.Unchecked
		chkDel.CheckState = System.Windows.Forms.CheckState.Unchecked
		chkMod.CheckState = System.Windows.Forms.CheckState.Unchecked
		chkReadAll.CheckState = System.Windows.Forms.CheckState.Unchecked
		chkWriteAll.CheckState = System.Windows.Forms.CheckState.Unchecked
		' Only the header row is kept; after the boxes above, whose handlers write into the current row.
		flxAccess.Rows = 1
		flxAccess.Enabled = False
		chkRead.Enabled = False
		chkWrite.Enabled = False
		chkDel.Enabled = False
		chkMod.Enabled = False
		chkReadAll.Enabled = False
		chkWriteAll.Enabled = False
	End Sub
	
	''' <summary>
	''' OtherFlag enables read-all and write-all; WriteFlag enables write, modify and delete; read
	''' is enabled for any row. Disabled boxes are cleared. Each state change fires that box's
	''' handler, which writes into the current row (callers pass flxAccess.Row) and re-runs
	''' CheckForAll. For a row without a flag, clearing its boxes writes "0" into those cells.
	''' </summary>
	Sub CheckBoxStatus(ByRef Row_ As Short)
		' Check the statues of the buttons based on row infor
		' Row_:> row number on check
		If Row_ <> 0 Then
			With flxAccess
				If Trim(.get_TextMatrix(Row_, colOtherFlag_)) = "1" Then
					chkReadAll.Enabled = True
					chkWriteAll.Enabled = True
					chkReadAll.CheckState = .get_TextMatrix(Row_, colIsReadAll_)
					chkWriteAll.CheckState = .get_TextMatrix(Row_, colIsWriteAll_)
				Else
					chkReadAll.Enabled = False
					chkWriteAll.Enabled = False
					chkReadAll.CheckState = System.Windows.Forms.CheckState.Unchecked
					chkWriteAll.CheckState = System.Windows.Forms.CheckState.Unchecked
				End If
				If Trim(.get_TextMatrix(Row_, colWriteFlag_)) = "1" Then
					chkRead.Enabled = True
					chkWrite.Enabled = True
					chkDel.Enabled = True
					chkMod.Enabled = True
					chkRead.CheckState = flxAccess(Row_, colIsRead_)
					chkWrite.CheckState = flxAccess(Row_, colIsWrite_)
					chkMod.CheckState = flxAccess(Row_, colIsMod_)
					chkDel.CheckState = flxAccess(Row_, colIsDel_)
				Else
					chkRead.Enabled = True
					chkRead.CheckState = flxAccess(Row_, colIsRead_)
					chkWrite.Enabled = False
					chkDel.Enabled = False
					chkMod.Enabled = False
					chkWrite.CheckState = System.Windows.Forms.CheckState.Unchecked
					chkMod.CheckState = System.Windows.Forms.CheckState.Unchecked
					chkDel.CheckState = System.Windows.Forms.CheckState.Unchecked
				End If
			End With
		End If
	End Sub
	
	''' <summary>
	''' AlMarked starts True and becomes False at the first eligible row whose cell is "0". Read
	''' counts every row, write, modify and delete count rows whose WriteFlag is "1", and read-all
	''' and write-all count rows whose OtherFlag is "1". For example, with WriteFlag 1,0,1 and
	''' IsWrite 1,0,1, row 2 is skipped and chkWriteA is checked. With only the header row, the loop
	''' does not run and the all-box is checked.
	''' </summary>
	Sub CheckForAll(ByRef Col_ As Short)
		' Check the status of the FOR ALL check boxes
		Dim AlMarked As Boolean
		Dim CheckFlag As Boolean
		Dim R_ As Integer
		AlMarked = True
		With flxAccess
			For R_ = 1 To .Rows - 1
				CheckFlag = False
				Select Case Col_
					Case colIsRead_
						CheckFlag = True
					Case colIsWrite_, colIsMod_, colIsDel_
						If Trim(.get_TextMatrix(R_, colWriteFlag_)) = "1" Then CheckFlag = True
					Case colIsReadAll_, colIsWriteAll_
						If Trim(.get_TextMatrix(R_, colOtherFlag_)) = "1" Then CheckFlag = True
				End Select
				If Trim(.get_TextMatrix(R_, Col_)) = "0" And CheckFlag Then
					AlMarked = False
					Exit For
				End If
			Next R_
			' Setting an all-box fires its handler: 0 exits at once, and 1 re-marks rows that are
			' already "1", so grid data does not change.
			Select Case Col_
				Case colIsRead_
					chkReadA.CheckState = IIf(AlMarked = True, 1, 0)
				Case colIsWrite_
					chkWriteA.CheckState = IIf(AlMarked = True, 1, 0)
				Case colIsDel_
					chkDelA.CheckState = IIf(AlMarked = True, 1, 0)
				Case colIsMod_
					chkModA.CheckState = IIf(AlMarked = True, 1, 0)
				Case colIsReadAll_
					chkReadAllA.CheckState = IIf(AlMarked = True, 1, 0)
				Case colIsWriteAll_
					chkWriteAllA.CheckState = IIf(AlMarked = True, 1, 0)
			End Select
		End With
	End Sub
	
	Private Sub frmUserAccess_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
    End Sub
	
    Private Sub tmrAlarm_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tmrAlarm.Tick

    End Sub
End Class
