' Edits the CompanyPersonels rows of one company in a grid and keeps the table in step as cells
' change. Load fills the grid filtered by CompanyCode, then appends a trailing blank row
' pre-numbered with the next PersonID and Credit set to True. Finishing an edit in that trailing
' row inserts it through CmdWrite_Click. Edits to earlier rows only mark them dirty, and the
' UPDATE is issued when the cursor leaves the row or the grid. The handlers share the Str fields,
' IsChanged and PrsID.
Option Strict Off
Option Explicit On
Imports JMPUB
Friend Class frmCompanyPersonels
	Inherits DevExpress.XtraEditors.XtraForm
	''' <summary>
	''' Scratch strings reused by every handler: Str1 to Str4 hold grid columns 1 to 4, and Str5
	''' holds either SQL text or a grid filter.
	''' </summary>
	Dim Str1 As String, Str2 As String, Str3 As String, Str4 As String, Str5 As String
	Dim CreditFlag As String
	Dim IsChanged As Boolean
	''' <summary>
	''' PersonID captured when editing starts, so the UPDATE can still find the row after column 1
	''' itself has been edited.
	''' </summary>
	Dim PrsID As String
	''' <summary>
	''' Must be set before the form loads, because Load filters the grid with it.
	''' </summary>
	Public CompanyCode As Short
	
	
	Private Sub cmdDel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDel.Click
		
		' Deletes by the PersonID in column 1 of the current row, but only when that cell is
		' numeric, such as the blank trailing row being skipped.
		Str5 = "Delete from CompanyPersonels where PersonID = " & vsfCompanyPersonels.get_TextMatrix(vsfCompanyPersonels.Row, 1)
		If IsNumeric(vsfCompanyPersonels.get_TextMatrix(vsfCompanyPersonels.Row, 1)) Then Call ExecuteX(Str5, False, 200, False, True, 0, Nothing)
		Str5 = "CompanyCode = " & Str(CompanyCode)
		' Refills the grid the same way Load does, so the trailing new row has to be appended
		' again afterwards.
		Call Tools.ReportFGOLE("CompanyPersonels", vsfCompanyPersonels, Str5, False, True, False, -1, 1, Nothing, "")
		Dim Adp As DataView 
		Adp = New DataView(SelectX("Select IsNull(MAx(PersonID),0) as MAXPrsID From CompanyPersonels ", Nothing, "", True, 0, 200, False, False, 3600))
		vsfCompanyPersonels.Rows = vsfCompanyPersonels.Rows + 1
		vsfCompanyPersonels.set_TextMatrix(vsfCompanyPersonels.Rows - 1, 5, CStr(True))
		' Next free PersonID across the whole table, not just this company: a maximum of 41 gives
		' 42, and an empty table yields 0 through IsNull, giving 1.
		vsfCompanyPersonels.set_TextMatrix(vsfCompanyPersonels.Rows - 1, 1, Adp.Item(0).Item("MaxPrsID") + 1)
		
	End Sub
	
	Private Sub CmdWrite_Click()
		
		Str1 = vsfCompanyPersonels.get_TextMatrix(vsfCompanyPersonels.Rows - 1, 1)
		Str2 = vsfCompanyPersonels.get_TextMatrix(vsfCompanyPersonels.Rows - 1, 2)
		Str3 = vsfCompanyPersonels.get_TextMatrix(vsfCompanyPersonels.Rows - 1, 3)
		Str4 = vsfCompanyPersonels.get_TextMatrix(vsfCompanyPersonels.Rows - 1, 4)
		' Cell text "True" becomes "1 " and anything false becomes "0 ", written as a bare SQL
		' literal.
		CreditFlag = IIf(vsfCompanyPersonels.get_TextMatrix(vsfCompanyPersonels.Rows - 1, 5), "1 ", "0 ")
		
		
		' A non-numeric code wipes the trailing row and resets its credit box instead of inserting
		' anything.
		If Not IsNumeric(Str1) Then 
			MsgBox("كد شخص بايد يك مقدار عددي باشد")
			vsfCompanyPersonels.set_TextMatrix(vsfCompanyPersonels.Rows - 1, 1, "")
			vsfCompanyPersonels.set_TextMatrix(vsfCompanyPersonels.Rows - 1, 2, "")
			vsfCompanyPersonels.set_TextMatrix(vsfCompanyPersonels.Rows - 1, 3, "")
			vsfCompanyPersonels.set_TextMatrix(vsfCompanyPersonels.Rows - 1, 4, "")
			vsfCompanyPersonels.set_TextMatrix(vsfCompanyPersonels.Rows - 1, 5, CStr(False))
			IsChanged = False
			Exit Sub
		End If
		
		
		If Str1 <> "" Then 
			Str5 = "Insert Into CompanyPersonels (CompanyCode , PersonID , LName , Position , Date , Credit)" 
			Str5 = Str5 & "values("
			' The company value is taken from the text box rather than from CompanyCode.
			Str5 = Str5 & "'" & Replace(txtCompanyCode.Text, "'", "''") & "'"
			Str5 = Str5 & " , '" & Str1 & "' ,'" & Replace(Str2, "'", "''") & "' ,'" & Replace(Str3, "'", "''") & "' ,'" & Replace(Str4, "'", "''") & "' ," & CreditFlag & " )"
			Call ExecuteX(Str5, False, 200, False, True, 0, Nothing)
			Dim Adp As DataView 
			Adp = New DataView(SelectX("Select IsNull(MAx(PersonID) , 0) as MAXPrsID From CompanyPersonels ", Nothing, "", True, 0, 200, False, False, 3600))
			' After a successful insert, a fresh trailing row is added, so exactly one blank row
			' stays at the bottom.
			vsfCompanyPersonels.Rows = vsfCompanyPersonels.Rows + 1
			vsfCompanyPersonels.set_TextMatrix(vsfCompanyPersonels.Rows - 1, 5, CStr(True))
			vsfCompanyPersonels.set_TextMatrix(vsfCompanyPersonels.Rows - 1, 1, Adp.Item(0).Item("MaxPrsID") + 1)
			IsChanged = False
		End If
	End Sub
	
	Private Sub Command2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command2.Click
		Me.Close()
	End Sub
	
	Private Sub frmCompanyPersonels_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Dim Adp As DataView 

		IsChanged = False
		Str5 = "CompanyCode = " & Str(CompanyCode)
		Call Tools.ReportFGOLE("CompanyPersonels", vsfCompanyPersonels, Str5, False, True, False, -1, 1, Nothing, "")
		Str5 = "Select IsNull(MAx(PersonID),0) as MAXPrsID From CompanyPersonels "
		Adp = New DataView(SelectX(Str5, Nothing, "", True, 0, 200, False, False, 3600))
		vsfCompanyPersonels.Rows = vsfCompanyPersonels.Rows + 1
		vsfCompanyPersonels.set_TextMatrix(vsfCompanyPersonels.Rows - 1, 5, CStr(True))
		vsfCompanyPersonels.set_TextMatrix(vsfCompanyPersonels.Rows - 1, 1, Adp.Item(0).Item("MaxPrsID") + 1)
		Tools.CFP(Me)
	End Sub
	
	
	Private Sub vsfCompanyPersonels_AfterEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles vsfCompanyPersonels.AfterEdit
		' Only the last row is written immediately on edit, while other rows wait for
		' AfterRowColChange.
		If e.Row = vsfCompanyPersonels.Rows - 1 Then
			Call CmdWrite_Click()
		End If
	End Sub
	
	
	
	Private Sub vsfCompanyPersonels_AfterRowColChange(ByVal sender As Object, ByVal eventArgs As C1.Win.C1FlexGrid.RangeEventArgs) Handles vsfCompanyPersonels.AfterRowColChange
		Str1 = vsfCompanyPersonels.get_TextMatrix(eventArgs.OldRange.r1, 1)
		' Validation runs only when moving to a different row that is not the trailing new row.
		If Not IsNumeric(Str1) And eventArgs.NewRange.r1 <> eventArgs.OldRange.r1 And eventArgs.OldRange.r1 <> vsfCompanyPersonels.Rows - 1 Then 
			MsgBox("كد مجموعه بايد يك مقدار عددي باشد")
			vsfCompanyPersonels.set_TextMatrix(eventArgs.OldRange.r1, 1, "")
			vsfCompanyPersonels.set_TextMatrix(eventArgs.OldRange.r1, 2, "")
			vsfCompanyPersonels.set_TextMatrix(eventArgs.OldRange.r1, 3, "")
			vsfCompanyPersonels.set_TextMatrix(eventArgs.OldRange.r1, 4, "")
			
			IsChanged = False
			Exit Sub
		End If
		
		' Writes back only a dirty row with a non-empty code that the cursor has just left.
		If (IsChanged And eventArgs.NewRange.r1 <> eventArgs.OldRange.r1) And (Str1 <> "") And eventArgs.OldRange.r1 <> vsfCompanyPersonels.Rows - 1 Then 
			Str2 = vsfCompanyPersonels.get_TextMatrix(eventArgs.OldRange.r1, 2)
			Str3 = vsfCompanyPersonels.get_TextMatrix(eventArgs.OldRange.r1, 3)
			Str4 = vsfCompanyPersonels.get_TextMatrix(eventArgs.OldRange.r1, 4)
			CreditFlag = IIf(vsfCompanyPersonels.get_TextMatrix(eventArgs.OldRange.r1, 5), "1 ", "0 ")
			Str5 = "UpDate CompanyPersonels set PersonID = " & Str1
			Str5 = Str5 & ", LName = '" & Replace(Str2, "'", "''") & "'"
			Str5 = Str5 & " , Position = '" & Replace(Str3, "'", "''") & "'"
			Str5 = Str5 & " , Date = '" & Replace(Str4, "'", "''") & "'"
			Str5 = Str5 & " , Credit = " & CreditFlag
			' Matches on the PersonID saved at edit start: editing 5 into 9 sets PersonID = 9
			' where PersonId = '5'.
			Str5 = Str5 & " where PersonId = '" & Replace(PrsID, "'", "''") & "'"
			Call ExecuteX(Str5, False, 200, False, True, 0, Nothing)
			IsChanged = False
		End If
	End Sub
	
	Private Sub vsfCompanyPersonels_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles vsfCompanyPersonels.Leave
		' Simulates moving to cell (0,0), so unless the current row is 0 the old and new rows
		' differ and a pending edit is flushed.
		Call vsfCompanyPersonels_AfterRowColChange(vsfCompanyPersonels, New C1.Win.C1FlexGrid.RangeEventArgs(vsfCompanyPersonels.GetCellRange(vsfCompanyPersonels.Row, vsfCompanyPersonels.Col), vsfCompanyPersonels.GetCellRange(0, 0)))
	End Sub
	
	Private Sub vsfCompanyPersonels_SelChange(ByVal sender As Object, ByVal e As System.EventArgs) Handles vsfCompanyPersonels.SelChange
		' Selecting column 5 marks the row dirty and records its PersonID, so a credit change is
		' saved when the row is left.
		If vsfCompanyPersonels.Col = 5 Then
			PrsID = vsfCompanyPersonels.get_TextMatrix(vsfCompanyPersonels.Row, 1)
			IsChanged = True
			Exit Sub
		End If
	End Sub
	
	Private Sub vsfCompanyPersonels_StartEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles vsfCompanyPersonels.StartEdit
		' Captured before the edit changes column 1 and reused as the UPDATE key.
		PrsID = vsfCompanyPersonels.get_TextMatrix(e.Row, 1)
		IsChanged = True
	End Sub
End Class
