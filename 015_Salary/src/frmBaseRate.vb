' Maintains the P_BaseRate table through an editable grid. Loaded rows carry a 'NOEDIT' value in a
' hidden flag column, and grid and button events change that value to ADD, EDIT or DELETE. Saving
' turns each flagged row into one DELETE, UPDATE or INSERT statement, all run under a single
' transaction. After a successful commit the grid is cleared and reloaded, so every row starts
' again as NOEDIT. Group acts as the row key: once it holds a value it can no longer be edited,
' and only digits can be typed into it.
Imports JMPUB.mduRS
Imports System.Data.SqlClient
Imports JMPUB.SQLLib
Imports JMPUB.Pub1
Imports JMPUB.Tools
Friend Class frmBaseRate
	Inherits DevExpress.XtraEditors.XtraForm
	Private UserAcR As JMPUB.Pub1.typAccess
	''' <summary>
	''' Grid column positions used by the save loop and the edit handlers. The column at index 4
	''' holds each row's state flag.
	''' </summary>
	Private Const ClrtbPrice As Short = 0
	Private Const ClBasePrc As Short = 1
	Private Const ClDaySalary As Short = 2
	Private Const ClGroup As Short = 3
	Private Const ClFlag As Short = 4
	
	Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
		' Command1 is a control array, and the index of the clicked button selects the action.
		Dim Index As Short = Command1.GetIndex(eventSender)
		Select Case Index
			Case 0 'CmdExit
				Me.Close()
			Case 1 'CmdSave
				Call Save_Form()
			Case 2 'CmdReturn
				Call Recovery_Form()
			Case 3 'CmdAdd
				' The new row is appended at the bottom, made current and flagged ADD so Save_Form
				' inserts it.
				fgList.Rows = fgList.Rows + 1
				fgList.Row = fgList.Rows - 1
				fgList.TextMatrix(fgList.Row, 4) = "ADD"
				fgList.Refresh()
			Case 4 'CmdDelete
				' The row is hidden rather than removed, so Save_Form still visits it and can
				' issue the DELETE.
				fgList.RowHidden(fgList.Row) = True
				fgList.TextMatrix(fgList.Row, 4) = "DELETE"
		End Select
	End Sub
	
	''' <summary>
	''' Blank strings pass through unchanged, and any other non-numeric text raises error 5. For
	''' example, "12.5" is returned as is, while "12a" raises. Inside Save_Form the raised error
	''' jumps to its handler, which rolls the transaction back.
	''' </summary>
	Private Function SqlNumber(ByVal Value As String) As String
		If Value <> "" AndAlso Not IsNumeric(Value) Then
			Err.Raise(5, , "Invalid number: " & Value)
		End If
		Return Value
	End Function
	
	Private Sub Save_Form()
		On Error GoTo Save_Form_Err
		
		Dim sSQL As String
		Dim ErrLevel As Short
		
		' MsgFlag stays True until the commit, telling the error handler whether the transaction
		' still needs a rollback.
		Dim MsgFlag As Boolean = True
		
		Dim iRow As Integer
		Dim Tr As System.Data.SqlClient.SqlTransaction
		
		Tr = MyCn.BeginTransaction
		
		' Row 0 is the header, so only data rows are examined.
		For iRow = 1 To fgList.Rows - 1
			
			If fgList.TextMatrix(iRow, ClFlag) = "NOEDIT" Then
				GoTo Next_iRow
			End If
			
			' A row deleted before it ever got a Group value has nothing in the table to remove,
			' so it is skipped.
			If fgList.TextMatrix(iRow, ClFlag) = "DELETE" And fgList.TextMatrix(iRow, ClGroup) = "" Then
				GoTo Next_iRow
			End If
			
			'DELETE
			If fgList.TextMatrix(iRow, ClFlag) = "DELETE" And fgList.TextMatrix(iRow, ClGroup) <> "" Then
				sSQL = "DELETE From P_BaseRate Where [Group]=" & SqlNumber(fgList.TextMatrix(iRow, ClGroup))
				ExecuteX(sSQL, False, 200, False, True, 0, Tr)
				GoTo Next_iRow
			End If
			
			'_____________________________________
			'UPDATE
			If fgList.TextMatrix(iRow, ClFlag) = "EDIT" And fgList.TextMatrix(iRow, ClGroup) <> "" Then
				' Group itself is never part of the SET clause, because BeforeEdit blocks editing
				' it once it holds a value.
				sSQL = "UPDATE P_BaseRate SET " & " rtbPrice=" & SqlNumber(fgList.TextMatrix(iRow, ClrtbPrice)) & " ,BasePrc=" & SqlNumber(fgList.TextMatrix(iRow, ClBasePrc)) & " ,DaySalary=" & SqlNumber(fgList.TextMatrix(iRow, ClDaySalary)) & " WHERE [Group]=" & SqlNumber(fgList.TextMatrix(iRow, ClGroup))
				ExecuteX(sSQL, False, 200, False, True, 0, Tr)
				GoTo Next_iRow
			End If
			'_____________________________________
			'ADD
			If fgList.TextMatrix(iRow, ClFlag) = "EDIT" Or fgList.TextMatrix(iRow, ClFlag) = "ADD" Then
				' rtbPrice, BasePrc and DaySalary turn into NULL when blank. Group is
				' inserted as typed.
				sSQL = "INSERT P_BaseRate(" & " rtbPrice" & ",BasePrc" & ",DaySalary" & ",[Group]" & ") Values(" & IIf(fgList.TextMatrix(iRow, ClrtbPrice) = "", "NULL", SqlNumber(fgList.TextMatrix(iRow, ClrtbPrice))) & ", " & IIf(fgList.TextMatrix(iRow, ClBasePrc) = "", "NULL", SqlNumber(fgList.TextMatrix(iRow, ClBasePrc))) & " ," & IIf(fgList.TextMatrix(iRow, ClDaySalary) = "", "NULL", SqlNumber(fgList.TextMatrix(iRow, ClDaySalary))) & " ," & SqlNumber(fgList.TextMatrix(iRow, ClGroup)) & ")"
				' This point is reached by ADD rows and by EDIT rows whose Group is blank.
				ExecuteX(sSQL, False, 200, False, True, 0, Tr)
				GoTo Next_iRow
			End If
Next_iRow: 
		Next 
		
		
		' The commit happens only after every row's statement has run, so a failure on any row
		' leaves none of them applied.
		Tr.Commit()
		MsgFlag = False
		MsgBox(".اطلاعات ثبت گرديد", MsgBoxStyle.MsgBoxRight)
		' Reloading resets every flag to NOEDIT, so saving again does not resend the same
		' statements.
		Call Recovery_Form()
		
		Exit Sub
Save_Form_Err: 
		If Not CheckAdoErr(Err, ErrLevel, False) Then
			If Not CheckVBErr(ErrLevel) Then
				PushErr("CmdSave: Unknown Error! ", ErrLevel)
			End If
		End If
		
		' After the commit MsgFlag is False, so an error from the message box or the reload does
		' not attempt a rollback.
		If MsgFlag Then
			Tr.Rollback()
			MsgFlag = False
		End If
		PushErr("CmdSave: Can't Complete The Operations!", ErrLevel)
		Call DevTools.QueryErrors(False)
		Cursor = System.Windows.Forms.Cursors.Default
		
	End Sub
	
	Private Sub Recovery_Form()
		' Setting Rows to 1 keeps only the header, so the non-appending reload starts from an
		' empty grid.
		fgList.Rows = 1
		Call ReportFG_ThisForm("Select *,'NOEDIT' as Flag From P_BaseRate ORDER BY [Group]", fgList, "", False, False, False, -1, 1)
	End Sub
	
	Private Sub fgList_AfterEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles fgList.AfterEdit
		' ADD rows keep their flag so they are inserted, not updated.
		If fgList(e.Row, 4) <> "ADD" Then
			fgList.TextMatrix(e.Row, 4) = "EDIT"
		End If
	End Sub
	
	Private Sub fgList_BeforeEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles fgList.BeforeEdit
		' Edits to a Group cell that already has a value are cancelled, so only the empty Group
		' cell of a new row can be typed into.
		If e.Col = ClGroup Then
			If fgList.TextMatrix(e.Row, ClGroup) <> "" Then
				e.Cancel = True
			End If
		End If
	End Sub
	
	Private Sub fgList_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles fgList.KeyDown
		If e.KeyCode = System.Windows.Forms.Keys.Insert Then
			fgList.Rows = fgList.Rows + 1
			' Works like the Add button but also scrolls the new row into view.
			fgList.TopRow = fgList.Rows - 1
			fgList.Row = fgList.Rows - 1
			fgList.TextMatrix(fgList.Row, ClFlag) = "ADD"
		End If
	End Sub
	
	Private Sub fgList_KeyPressEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.KeyPressEditEventArgs) Handles fgList.KeyPressEdit
		If e.Col = ClGroup Then
			Dim KeyAscii As Integer = AscW(e.KeyChar)
			PrgKeyPress(KeyAscii, KeyMode.DigitKey)
			' A KeyAscii left at zero by PrgKeyPress means the key is rejected, so it is
			' swallowed.
			If KeyAscii = 0 Then e.Handled = True
		End If
	End Sub
	
	Private Sub frmBases_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
		CntFrm(Me)
		
		Call ReportFG_ThisForm("Select *,'NOEDIT' as Flag From P_BaseRate ORDER BY [Group]", fgList, "", False, False, False, -1, 1)
		' The Flag value is loaded with each row but kept out of sight.
		fgList.ColHidden(ClFlag) = True
	End Sub
    ''' <summary>
    ''' Fills the grid from a query by matching each named grid column to the result field with the
    ''' same trimmed name. It returns True only when every row has been copied.
    ''' </summary>
    Private Function ReportFG_ThisForm(ByRef viewName As String, ByRef VSList As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic, Optional ByRef Cluase As String = "", Optional ByRef Append As Boolean = False, Optional ByRef TableNameFlag As Boolean = True, Optional ByRef UseSecondCnn As Boolean = False, Optional ByVal pTimeOut As Short = -1, Optional ByRef ErrLevel As Short = 1) As Boolean
		
		Dim WhereCluase As String
		
        Dim Tbl As System.Data.DataTable
		Dim j As Integer, Y As Integer
		
		Dim msg As String
		
		Dim FromX As Short
		
		On Error GoTo VCCarton_Report_Err
		
		ReportFG_ThisForm = False
		
		' FromX counts the data rows kept. For example, appending 3 records to a grid with 5 rows
		' gives FromX = 4 and Rows = 3 + 4 + 1 = 8, with the new records written to rows 5 to 7.
		If Append = False Then
			FromX = 0
		Else
			FromX = VSList.Rows - 1
		End If
		
		If TableNameFlag = True Then
			WhereCluase = viewName & IIf(Cluase = "", "", " Where " & Cluase)
		Else
			WhereCluase = viewName & IIf(Cluase = "", "", " Where " & Cluase)
		End If
		
		If UseSecondCnn Then
			Tbl = SelectX(WhereCluase, Nothing, "", True, 0, 200, True, False, 3600)
		Else
			Tbl = SelectX(WhereCluase, Nothing, "", True, 0, 200, False, False, 3600)
		End If
		
		
		VSList.Rows = Tbl.Rows.Count + FromX + 1
		
		Y = 1 + FromX
		For Each DbRow As System.Data.DataRow In Tbl.Rows
			'-------------------------------------------------------
			For j = 0 To VSList.Cols - 1
				' Columns with a blank name are left untouched. A column named RowId receives the
				' grid row number, and a database NULL becomes an empty cell.
				If Trim(VSList.ColumnCollection(j).Name) <> "" Then
					If Trim(VSList.ColumnCollection(j).Name) = "RowId" Then
						VSList(Y, j) = Y
					Else
						If Not IsDBNull(DbRow.Item(Trim(VSList.ColumnCollection(j).Name))) Then
							msg = Trim(DbRow.Item(Trim(VSList.ColumnCollection(j).Name)))
							VSList.Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpText, Y, j, Y, j) = msg
						Else
							VSList.Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpText, Y, j, Y, j) = ""
						End If
					End If
				End If
			Next 
			Y = Y + 1
			'--------------------------------------------------------
		Next 
		
		Tbl.Dispose()
		
		' Y ends one past the last filled row. For example, 3 records without appending give Y =
		' 4, which leaves 3 data rows.
		VSList.Rows = Y
		ReportFG_ThisForm = True
		
		Exit Function
VCCarton_Report_Err: 
		
		' With ErrLevel 0 only a message box is shown. Otherwise the errors are pushed, including
		' the key of column j, whose field lookup is the usual cause of failure.
		If ErrLevel > 0 Then
			If Not CheckAdoErr(Err, ErrLevel, False) Then
				If Not CheckVBErr(ErrLevel) Then
					PushErr("CmdSave: Unknown Error! ", ErrLevel)
				End If
			End If
			PushErr("Field ( " & Trim(VSList.ColKey(j)) & " ) not Found ", ErrLevel)
			
		Else
			MsgBox(Err.Description)
		End If
		
	End Function
End Class
