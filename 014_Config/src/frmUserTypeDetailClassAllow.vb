' Shows system, user-type and class rows with an allow flag in a grid, and saves the flags to
' I_UserTypeDetailClassAllow. On load, backCall wraps the incoming query as a derived table and
' fills the grid. It keeps the query in QRY so cmdSave can reload the same rows after committing.
' The two bulk buttons rewrite every allow cell, and the merge checkbox only changes how repeated
' key columns are displayed. Saving sends one UPDATE or INSERT per row inside a single
' transaction, so any failing row undoes them all.
Imports DevExpress.XtraEditors
Imports C1.Win.C1FlexGrid.Classic
Friend Class frmUserTypeDetailClassAllow
	Inherits DevExpress.XtraEditors.XtraForm
	
	' Col Constants
	Const clOldExists As Short = 0
	''' <summary>
	''' Grid column indexes shared by every handler. Column 0 (clOldExists) is hidden on load; a
	''' non-blank value there makes cmdSave UPDATE the row instead of INSERTing it.
	''' </summary>
	Const clSysCode As Short = 1
	Const clGroupCode As Short = 2
	Const clGroupDesc As Short = 3
	Const clCatCode As Short = 4
	Const clCatName As Short = 5
	Const clAllow As Short = 6
	
	''' <summary>
	''' Last query passed to backCall, reused to refresh the grid after a successful save.
	''' </summary>
	Dim QRY As String
	
	Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
		Me.Close()
	End Sub
	
	Private Sub chkMerge_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkMerge.CheckStateChanged
		
		With flxList
			
			If chkMerge.CheckState = System.Windows.Forms.CheckState.Unchecked Then
				.MergeCells = MergeSettings.flexMergeNever
				.MergeCol(-1) = True 'Merge No Col
			Else
				.MergeCells = MergeSettings.flexMergeRestrictColumns
				.MergeCol(clSysCode) = True
				.MergeCol(clGroupCode) = True
				.MergeCol(clGroupDesc) = True
				.MergeCol(clCatCode) = True
				.MergeCol(clCatName) = True
				' The allow column stays unmerged so each row's flag is shown and edited
				' separately.
				.MergeCol(clAllow) = False
			End If
			
			.Refresh()
		End With
	End Sub
	
	Public Sub backCall(ByVal query As String)
		
		Me.Show()
		QRY = query
		
		Dim qry1 As String
		' For example, "select ..." becomes " ( select ... ) document ", aliasing the query as the
		' derived table document.
		qry1 = " ( " & query & " ) document "
		
		JMPUB.Tools.ReportFGOLE(qry1, flxList, "", False, True, False, -1, 1, Nothing, "")
		
	End Sub
	
	Private Sub Command2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command2.Click
		Dim i As Short
		With flxList
			' Row 0 is the header, so data rows start at 1. A value of "0" is saved as AllowFlag
			' 0.
			For i = 1 To .Rows - 1
				.TextMatrix(i, clAllow) = "0"
			Next 
		End With
	End Sub
	
	Private Sub Command3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command3.Click
		Dim i As Short
		With flxList
			For i = 1 To .Rows - 1
				' CBool("-1") is True, so cmdSave writes AllowFlag 1 for these rows.
				.TextMatrix(i, clAllow) = "-1"
			Next 
		End With
	End Sub
	
	Private Sub frmUserTypeGoodCategoryAllow_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
		Dim tempForm As New frmReportGenerator
		If Not IsNothing(tempForm) Then backCall(Dsc_Srch.BackCallQuery)
		
		With flxList

			.MergeCells = MergeSettings.flexMergeRestrictRows

			.ColHidden(clOldExists) = True

			.MergeCol(clSysCode) = True
			.MergeCol(clGroupCode) = True
			.MergeCol(clGroupDesc) = True
			.MergeCol(clCatCode) = True
			.MergeCol(clCatName) = True
		End With
	End Sub
	
	Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSave.Click
		On Error GoTo Err_Handler
		
		Dim tr As SqlClient.SqlTransaction
		Dim inTrans As Boolean
		Dim i As Short
		Dim SQLStr As String
		Dim SQLErr As Short
		
		Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
		
		SQLErr = 1
		
		With flxList
			
			tr = JMPUB.Pub1.MyCn.BeginTransaction()
			inTrans = True
			
			For i = 1 To .Rows - 1
				' Key cells are concatenated into the SQL unquoted. Any non-numeric key stops the
				' save and rolls back every row already written.
				If Not (IsNumeric(.TextMatrix(i, clSysCode)) And IsNumeric(.TextMatrix(i, clGroupCode)) And IsNumeric(.TextMatrix(i, clCatCode))) Then GoTo Exit_Handler
				If Trim(.TextMatrix(i, clOldExists)) <> "" Then
					' CBool maps "0" to 0 and any nonzero number, such as "-1", to 1.
					SQLStr = "Update I_UserTypeDetailClassAllow set AllowFlag=" & Trim(IIf(CBool(.TextMatrix(i, clAllow)), "1", "0"))
					SQLStr = SQLStr & " where SysCode=" & Trim(.TextMatrix(i, clSysCode)) & " and  UserTypeCode="
					SQLStr = SQLStr & Trim(.TextMatrix(i, clGroupCode)) & " and ClassCode=" & Trim(.TextMatrix(i, clCatCode))
				Else
					SQLStr = " Insert Into I_UserTypeDetailClassAllow ( SysCode, UserTypeCode, ClassCode, AllowFlag ) "
					SQLStr = SQLStr & " Values ( " & Trim(.TextMatrix(i, clSysCode)) & "," & Trim(.TextMatrix(i, clGroupCode)) & ","
					SQLStr = SQLStr & Trim(.TextMatrix(i, clCatCode)) & "," & Trim(IIf(CBool(.TextMatrix(i, clAllow)), "1", "0")) & " )"
				End If
				
				If JMPUB.SQLLib.ExecuteX(SQLStr, False, 200, False, True, SQLErr, tr) < 0 Then GoTo Exit_Handler
			Next 
		End With
		
		Me.Cursor = System.Windows.Forms.Cursors.Default
		' The commit is reached only after every row has executed without error.
		tr.Commit()
		inTrans = False
		
		Dim qry1 As String
		qry1 = " ( " & QRY & " ) document "
		
		' The grid is reloaded from the stored query so it shows what was committed.
		JMPUB.Tools.ReportFGOLE(qry1, flxList, "", False, True, False, -1, 1, Nothing, "")
		
		MsgBox("ثبت با موفقيت انجام شد")
		
		Exit Sub
		
' Runtime errors fall through into Exit_Handler, so the rollback and error report run in both
' failure paths.
Err_Handler: 
		MsgBox(Err.Description)
		If Not JMPUB.SQLLib.CheckAdoErr(Err, SQLErr, False) Then
			If Not JMPUB.SQLLib.CheckVBErr(SQLErr) Then
				JMPUB.SQLLib.PushErr("CmdSave: Unknown Error! ", SQLErr)
			End If
		End If
Exit_Handler: 
		' The inTrans flag ensures Rollback is only called while the transaction is still open.
		If inTrans Then
			tr.Rollback()
			inTrans = False
		End If
		JMPUB.SQLLib.PushErr("CmdSave: Can't Complete The Operations!", SQLErr)
		DevTools.QueryErrors(False)
		
		Me.Cursor = System.Windows.Forms.Cursors.Default
		
	End Sub
	
	Private Sub frmUserTypeGoodCategoryAllow_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
		
	End Sub
End Class
