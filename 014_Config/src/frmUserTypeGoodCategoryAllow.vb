' Lets the user edit an allow flag for each user type and goods category, stored in
' I_UserTypeGoodCategoryAllow. On load the form fills flxList through backCall, which keeps the
' query in QRY so that cmdSave can reload the grid with it after committing. The two bulk buttons
' set the allow column on every data row, and chkMerge only changes how repeated key cells are
' merged. cmdSave writes every row in one transaction, choosing UPDATE or INSERT for each row by
' whether column 0 is blank.
Option Strict Off
Option Explicit On

Imports JMPUB.Pub1
Imports JMPUB
Imports System.Data.SqlClient
Imports JMPUB.Tools

Friend Class frmUserTypeGoodCategoryAllow
	Inherits DevExpress.XtraEditors.XtraForm

	''' <summary>
	''' These are grid column indexes. Column 0 marks rows that already exist in the table, and the
	''' allow column holds a VB Boolean value, 0 or -1.
	''' </summary>
	Private Const clُOldExists As Short = 0
	Private Const clُSysCode As Short = 1
	Private Const clGroupCode As Short = 2
	Private Const clGroupDesc As Short = 3
	Private Const clCatCode As Short = 4
	Private Const clCatName As Short = 5
	Private Const clAllow As Short = 6
	Private QRY As String

	Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
		Me.Close()
	End Sub

	Private Sub chkMerge_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkMerge.CheckStateChanged
		With flxList
			If chkMerge.CheckState = 0 Then
				.MergeCells = C1.Win.C1FlexGrid.Classic.MergeSettings.flexMergeNever
				.MergeCol(-1) = True
			Else
				.MergeCells = C1.Win.C1FlexGrid.Classic.MergeSettings.flexMergeRestrictColumns
				.MergeCol(clُSysCode) = True
				.MergeCol(clGroupCode) = True
				.MergeCol(clGroupDesc) = True
				.MergeCol(clCatCode) = True
				.MergeCol(clCatName) = True
				' The allow column is never merged, so each row keeps its own flag cell.
				.MergeCol(clAllow) = False
			End If
			.Refresh()
		End With
	End Sub

	Public Sub backCall(ByVal query As String)
		Me.Show()
		QRY = query
		' The query is wrapped as a derived table aliased document before the grid is filled from
		' it.
		Call Tools.ReportFGOLE(" ( " & query & " ) " & "document ", flxList, "", False, True, False, -1, 1, Nothing, "")
	End Sub

	Private Sub Command2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command2.Click
		Dim y As Short
		With flxList
			' The loop starts at 1 to skip the header row 0.
			For y = 1 To .Rows - 1
				.TextMatrix(y, clAllow) = 0
			Next
		End With
	End Sub

	Private Sub Command3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command3.Click
		Dim y As Short
		With flxList
			For y = 1 To .Rows - 1
				' -1 is True in VB, which the save later turns into AllowFlag 1.
				.TextMatrix(y, clAllow) = -1
			Next
		End With
	End Sub

	Private Sub frmUserTypeGoodCategoryAllow_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Dim fm As frmReportGenerator
		fm = New frmReportGenerator
		If Not (IsNothing(fm)) Then
			backCall(Dsc_Srch.BackCallQuery)
		End If

		With flxList
			.MergeCells = C1.Win.C1FlexGrid.Classic.MergeSettings.flexMergeRestrictRows
			' clُSysCode - 1 is column 0, so the existing-row marker is hidden from the user.
			.ColHidden(clُSysCode - 1) = 1
			.MergeCol(clُSysCode) = True
			.MergeCol(clGroupCode) = True
			.MergeCol(clGroupDesc) = True
			.MergeCol(clCatCode) = True
			.MergeCol(clCatName) = True
		End With
	End Sub

	Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSave.Click
		On Error GoTo ErrorHandler
		Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
		Dim rowCounter As Short
		Dim strsql As String
		Dim Corrupted As Boolean
		Dim MyErr As Short
		Dim MyTrans As SqlTransaction
		Dim myInt As Integer
		Const SqlErr As Boolean = False

		MyErr = 1
		With flxList
			' The transaction is opened before Corrupted is set, so a failure while opening it
			' never reaches Rollback.
			MyTrans = MyCn.BeginTransaction
			Corrupted = True
			For rowCounter = 1 To .Rows - 1
				' A blank marker means the row has no stored record yet, so it is inserted rather
				' than updated.
				If Trim(.TextMatrix(rowCounter, clُOldExists)) <> "" Then
					strsql = "Update I_UserTypeGoodCategoryAllow set AllowFlag=" & Trim(CStr(IIf(.TextMatrix(rowCounter, clAllow), "1", "0")))
					' Codes pass through Val, Str and Trim. "12abc" gives 12, text with no leading
					' digits gives 0, and Trim removes the leading space that Str adds for
					' positive numbers.
					strsql = strsql & " where SysCode=" & Trim(Str(Val(.TextMatrix(rowCounter, clُSysCode)))) & " and  UserTypeCode="
					strsql = strsql & Trim(Str(Val(.TextMatrix(rowCounter, clGroupCode)))) & " and CatCode=" & Trim(Str(Val(.TextMatrix(rowCounter, clCatCode))))
				Else
					strsql = " Insert Into I_UserTypeGoodCategoryAllow ( SysCode, UserTypeCode, CatCode, AllowFlag ) "
					strsql = strsql & " Values ( " & Trim(Str(Val(.TextMatrix(rowCounter, clُSysCode)))) & "," & Trim(Str(Val(.TextMatrix(rowCounter, clGroupCode)))) & ","
					strsql = strsql & Trim(Str(Val(.TextMatrix(rowCounter, clCatCode)))) & "," & Trim(CStr(IIf(.TextMatrix(rowCounter, clAllow), "1", "0"))) & " )"
				End If
				myInt = SQLLib.ExecuteX(strsql, False, 200, False, True, MyErr, MyTrans)
				' Any negative result abandons the loop and rolls back every row written so far.
				If myInt < 0 Then GoTo CancelSave
			Next

			Me.Cursor = System.Windows.Forms.Cursors.Default
			MyTrans.Commit()
			Corrupted = False
			' Reloading from QRY refreshes the grid so it shows the committed state.
			Call Tools.ReportFGOLE(" ( " & QRY & " ) " & "document ", flxList, "", False, True, False, -1, 1, Nothing, "")
			MsgBox("ثبت با موفقيت انجام شد")
		End With
		Exit Sub
ErrorHandler: 
		MsgBox(Err.Description)
		If Not SQLLib.CheckAdoErr(Err, MyErr, SqlErr) Then
			If Not SQLLib.CheckVBErr(MyErr) Then Call SQLLib.PushErr("CmdSave: Unknown Error! ", MyErr)
		End If
' The error handler falls through to this label, so both failure paths roll back, log the failure,
' report queued errors and restore the cursor.
CancelSave:
		If Corrupted Then
			MyTrans.Rollback()
			Corrupted = False
		End If
		Call SQLLib.PushErr("CmdSave: Can't Complete The Operations!", MyErr)
		Call DevTools.QueryErrors(SqlErr)
		Me.Cursor = System.Windows.Forms.Cursors.Default
	End Sub

	Private Sub frmUserTypeGoodCategoryAllow_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
	End Sub
End Class
