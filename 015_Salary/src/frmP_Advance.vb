' Lets the user load, edit and save one advance amount per employee for a chosen year and month,
' with an optional pair of credit account codes that cover the whole period. Load fills the month
' list and reads P_Constant to decide whether the account frame is shown. Retrieve reads the
' period from P_vwAdvance_v1 and locks editing if the period already has a document number. Grid
' edits go through the Insert and Delete keys and AfterEdit validation, and Save deletes, updates
' or inserts P_Advance rows. Deleted rows are only hidden, and hidden column 6 marks a row as
' already stored.
Option Strict Off
Option Explicit On
Imports JMPUB.Message
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Friend Class frmP_Advance
	Inherits DevExpress.XtraEditors.XtraForm
	
	''' <summary>
	''' Pcode and Advance hold the current row's values while cmdSave_Click builds its SQL.
	''' </summary>
	Dim Pcode As String
	Dim Advance As String
	''' <summary>
	''' Set once at load from the IsAdvandeMakeDoc flag. It decides whether Save writes the account
	''' codes or NULLs.
	''' </summary>
	Dim HasDetailAcc As Boolean
	''' <summary>
	''' Row count right after retrieval, header included, so 1 means the period had no data.
	''' </summary>
	Dim fgrows As Short
	
	''' <summary>
	''' Appends a row with hidden flags 5 and 6 at 0, so Save treats it as new and inserts it. The
	''' cursor then goes to the personnel-code column, and rows are renumbered.
	''' </summary>
	Private Sub InsertKeyDown()
		fgAdvance.Rows = fgAdvance.Rows + 1
		fgAdvance.set_TextMatrix(fgAdvance.Rows - 1, 6, 0)
        fgAdvance.set_TextMatrix(fgAdvance.Rows - 1, 5, 0)
        fgAdvance.set_TextMatrix(fgAdvance.Rows - 1, 6, 0)

		fgAdvance.Col = 1
		fgAdvance.Row = fgAdvance.Rows - 1
		
		CmdSave.Enabled = True
		
		GenerateSequence()
		
	End Sub
	''' <summary>
	''' Hides the row instead of removing it, so cmdSave_Click can still find its code and issue a
	''' DELETE for it. The header row and rows that are already hidden are ignored.
	''' </summary>
	Private Sub DeleteKeyDown()
		Dim X, j, rowSum As Integer
		
		If fgAdvance.Row = 0 Or fgAdvance.get_RowHidden(fgAdvance.Row) Then Exit Sub
		
		If MsgBox("آيا براي حذف مطمئن هستيد ؟", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
		
		fgAdvance.set_RowHidden(fgAdvance.Row, True)
		
		fgAdvance.Focus()
		
		' Moves up to the nearest visible row. If none is visible, the loop ends with j = 0, which
		' is the header row.
		For j = fgAdvance.Row To 1 Step -1
			If Not fgAdvance.get_RowHidden(j) Then Exit For
		Next 
		fgAdvance.Row = j
		rowSum = 0
		' Total of column 4 over visible rows only. For example, amounts 500000 and 1000000 show
		' as "1,500,000".
		For X = 1 To fgAdvance.Rows - 1
			If Not fgAdvance.get_RowHidden(X) Then
				rowSum = rowSum + Val(fgAdvance.get_TextMatrix(X, 4))
			End If
		Next 
		txtSumAdvance.Text = VB6.Format(Str(rowSum), "###,###,###,###")
		
		fgAdvance.Focus()
		
		GenerateSequence()
	End Sub
	''' <summary>
	''' Writes 1..n into column 0 of the visible rows, skipping hidden ones. With row 2 hidden, rows
	''' 1 and 3 get 1 and 2. It must run after every hide, insert or sort.
	''' </summary>
	Private Sub GenerateSequence()
		Dim I As Short
		Dim X As Integer
		I = 0
		For X = 1 To fgAdvance.Rows - 1
			If Not fgAdvance.get_RowHidden(X) Then
				I = I + 1
				fgAdvance.set_TextMatrix(X, 0, I)
			End If
		Next 
	End Sub
	
	''' <summary>
	''' Any change to the account code sets hidden column 5 to 1 on every row present at that
	''' moment.
	''' </summary>
	Private Sub AstAccCred_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles AstAccCred.TextChanged
		Dim i As Integer
		For i = 1 To fgAdvance.Rows - 1
			fgAdvance.set_TextMatrix(i, 5, 1)
		Next 
	End Sub
	''' <summary>
	''' Non-numeric input is cleared. IsAstDet's result then decides the detail box: -1 rejects the
	''' code and keeps focus, 0 forces the detail code to "0" and locks it, and 1 lets the user type
	''' one.
	''' </summary>
	Private Sub AstAccCred_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles AstAccCred.Leave
		Dim AstAccCode As Integer
		If Not IsNumeric(AstAccCred.Text) Then
			AstAccCred.Text = ""
		End If
		If AstAccCred.Text <> "" Then
			AstAccCode = CInt(AstAccCred.Text)
			If IsAstDet(AstAccCode) = -1 Then
				MsgBox("كد معين درست نمي باشد")
				AstAccCred.Focus()
			Else
				AstAccCode = CInt(AstAccCred.Text)
				If IsAstDet(AstAccCode) = 0 Then
					DetailAccCred.Text = "0"
					DetailAccCred.ReadOnly = True
				Else
					DetailAccCred.ReadOnly = False
				End If
			End If
		End If
	End Sub
	
	Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdExit.Click
		Close()
	End Sub
	
	''' <summary>
	''' True when A_DetailAccIdent has at least one row with this code. The filter is built by
	''' string concatenation.
	''' </summary>
	Function Detail_valid(ByRef DetAcc As Integer) As Boolean
		Const TblName As String = "A_DetailAccIdent"
		Dim KeyList As String
		Dim tbl As DataTable
		KeyList = " DetailAccCode = " & DetAcc & ""
		tbl = JMPUB.SQLLib.UseX(TblName, KeyList, Nothing, "", 0, 200, False, 3600)
		If tbl.Rows.Count > 0 Then
			Detail_valid = True
		Else
			Detail_valid = False
		End If
	End Function
	''' <summary>
	''' Three-way result taken from the first matching row. -1 means the code is unknown, 1 means
	''' AccCondition is 0 and a detail code is allowed, and 0 means any other condition with no
	''' detail level.
	''' </summary>
	Public Function IsAstDet(ByRef AstAcc As Integer) As Short
		Const TblName As String = "A_AstAccIdent"
		Dim KeyList As String
		Dim Tbl As DataTable
		KeyList = " AstAccCode = " & AstAcc & ""
		Tbl = JMPUB.SQLLib.UseX(TblName, KeyList, Nothing, "", 0, 200, False, 3600)
		If Tbl.Rows.Count > 0 Then
			If Tbl.Rows(0).Item("AccCondition") = 0 Then
				IsAstDet = 1
			Else
				IsAstDet = 0
			End If
		Else
			IsAstDet = -1
		End If
	End Function
	
	''' <summary>
	''' After confirmation, returns the form to period selection. Year, month and retrieve are
	''' enabled again, the account codes are cleared, the grid is cut back to its header row and
	''' disabled.
	''' </summary>
	Private Sub cmdNew_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdNew.Click
		If MsgBox("آيا مطمئن هستيد؟", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
			txtSumAdvance.Text = "0"
			Yeeaar.Enabled = True
			Yeeaar.Focus()
			Moonth.Enabled = True
			cmdRetreive.Enabled = True
			AstAccCred.Text = ""
			DetailAccCred.Text = ""
			fgAdvance.Rows = 1
			fgAdvance.Enabled = False
		End If
	End Sub
	
	''' <summary>
	''' Loads a period. The year must be numeric, and the month number is SelectedIndex + 1, so the
	''' first list item is month 1.
	''' </summary>
	Private Sub cmdRetreive_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRetreive.Click
		If Yeeaar.Text = "" Or Not IsNumeric(Yeeaar.Text) Then
			JMPUB.Message.Msg("سال را وارد كنيد", MsgBoxStyle.OkOnly)
			Exit Sub
		End If
		Dim sql As String
		sql = "Select DocNo from P_vwAdvance_v1 where "
		sql = sql & " Yeeaar = " & Yeeaar.Text & " and Moonth =" & Str(Moonth.SelectedIndex + 1)
		Debug.Print(sql)
		
		Dim tbl As DataTable
		tbl = JMPUB.SQLLib.SelectX(sql, Nothing, "DocNo", True, 0, 200, False, False, 3600)
		' A positive DocNo means a document has already been made for this period. The form then
		' becomes read-only: save is hidden, the account boxes are locked, and the grid accepts no
		' edits.
		If tbl.Rows.Count > 0 AndAlso JMPUB.Tools.NullCheck(tbl.Rows(0).Item("DocNo"), 0) > 0 Then
			CmdSave.Visible = False
			AstAccCred.ReadOnly = True
			DetailAccCred.ReadOnly = True
			fgAdvance.Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDNone
		Else
			CmdSave.Visible = True
			AstAccCred.ReadOnly = False
			DetailAccCred.ReadOnly = False
			fgAdvance.Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDKbd
		End If
		' Setting these texts raises the TextChanged handlers, which mark column 5 on the rows in
		' the grid at that moment.
		AstAccCred.Text = ""
		DetailAccCred.Text = ""
		fgAdvance.Enabled = True
		JMPUB.Tools.ReportFGOLE("P_vwAdvance_v1", fgAdvance, "yeeaar=" & Yeeaar.Text & " and moonth=" & Moonth.SelectedIndex + 1, False, True, False, -1, 1, Nothing, "")
		
		fgrows = fgAdvance.Rows
		' With only the header row, one blank entry row is added through InsertKeyDown, which
		' enables the save button again itself.
		If fgrows > 1 Then
			CmdSave.Enabled = True
		Else
			CmdSave.Enabled = False
			InsertKeyDown()
		End If
		Dim rowSum As Integer
		Dim row As Integer
		rowSum = 0
		' No row is hidden right after loading, so every row counts toward the total.
		For row = 1 To fgAdvance.Rows - 1
			rowSum = rowSum + Val(fgAdvance.get_TextMatrix(row, 4))
		Next row
		txtSumAdvance.Text = VB6.Format(Str(rowSum), "###,###,###,###")
		' The period stays fixed until cmdNew_Click unlocks these controls.
		Yeeaar.Enabled = False
		Moonth.Enabled = False
		cmdRetreive.Enabled = False
		
		'----------- Retreiving Detail And Master Accounts From Accruels Table -----------
		Const TblName As String = "P_Advance"
		Dim KeyList As String
		Dim tbl1 As DataTable
		KeyList = " Yeeaar = " & Yeeaar.Text & " and Moonth =" & Str(Moonth.SelectedIndex + 1) & ""
		' The account codes are stored on every P_Advance row, but only the first row of the
		' period fills the two boxes.
		tbl1 = JMPUB.SQLLib.UseX(TblName, KeyList, Nothing, "", 0, 200, False, 3600)
		If tbl1.Rows.Count > 0 Then
			AstAccCred.Text = IIf(Microsoft.VisualBasic.Information.IsDBNull(tbl1.Rows(0).Item("AstAccCred")), "", tbl1.Rows(0).Item("AstAccCred"))
			DetailAccCred.Text = IIf(Microsoft.VisualBasic.Information.IsDBNull(tbl1.Rows(0).Item("DetailAccCred")), "", tbl1.Rows(0).Item("DetailAccCred"))
		End If
		
		'----------------- Generating The Sequence For Grid Rows And Setting Focus -----------------
		GenerateSequence()
		fgAdvance.Focus()
	End Sub
	
	
	''' <summary>
	''' Work runs in a fixed order: account checks, hiding rows without a valid code, a validation
	''' pass, deletes for hidden rows, then one update or insert per visible row. Any failed check
	''' exits before the writes that follow it.
	''' </summary>
	Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdSave.Click
		Dim sqL1 As String
		Dim counter1, counter2 As Integer
		Dim row As Integer
		Dim Result As Integer
		
		fgAdvance.Focus()
		
		counter1 = 0
		counter2 = 0
		' The detail code is checked only when it is non-zero, since "0" means no detail level.
		If Val(DetailAccCred.Text) <> 0 Then
			If Not Detail_valid(CInt(DetailAccCred.Text)) Then
				MsgBox("كد تفضيل درست نمي باشد")
				DetailAccCred.Focus()
				Exit Sub
			Else
				'OK!!!!!!!!
			End If
		End If
		' AstAccCred is numeric here, because its Leave handler clears anything else. A code
		' without a detail level forces the detail code to "0".
		If AstAccCred.Text <> "" Then
			If IsAstDet(CInt(AstAccCred.Text)) = -1 Then
				MsgBox("كد معين درست نمي باشد")
				AstAccCred.Focus()
				Exit Sub
			Else
				If IsAstDet(CInt(AstAccCred.Text)) = 0 Then
					DetailAccCred.Text = "0"
				End If
			End If
		End If
		
		If Not IsNumeric(Yeeaar.Text) Then
			JMPUB.Message.Msg("سال را وارد كنيد", MsgBoxStyle.OkOnly)
			Exit Sub
		End If
		
		' Rows with an empty or non-numeric personnel code are hidden and take no further part in
		' the save.
		For row = 1 To fgAdvance.Rows - 1
			If fgAdvance.get_TextMatrix(row, 1) = "" Or IsNumeric(fgAdvance.get_TextMatrix(row, 1)) = False Then
				fgAdvance.set_RowHidden(row, True)
			End If
		Next 
		
		GenerateSequence()
		
		' Every visible row is validated before any database change, so a bad amount or unknown
		' code stops the save with nothing written.
		For row = 1 To fgAdvance.Rows - 1
			If Not fgAdvance.get_RowHidden(row) Then
				If Trim(fgAdvance.get_TextMatrix(row, 4)) = "" Or Not IsNumeric(fgAdvance.get_TextMatrix(row, 4)) Then
					JMPUB.Message.Msg(" مساعده را وارد كنيد", MsgBoxStyle.OkOnly)
					fgAdvance.Focus()
					Exit Sub
				End If
				If JMPUB.SQLLib.UseX("P_Personel", "pcode=" & fgAdvance.get_TextMatrix(row, 1), Nothing, "", 0, 200, False, 3600).Rows.Count = 0 Then
					JMPUB.Message.Msg("كد پرسنلي معتبر نيست", MsgBoxStyle.OkOnly)
					fgAdvance.Focus()
					Exit Sub
				End If
			End If
		Next
		
		' Hidden rows with a numeric code are deleted for this period. A hidden row that was never
		' stored only matches no record.
		For row = 1 To fgAdvance.Rows - 1
			'----------------- Deleting Row's Data From Accruels Table -----------------
			If fgAdvance.get_RowHidden(row) And fgAdvance.get_TextMatrix(row, 1) <> "" And IsNumeric(fgAdvance.get_TextMatrix(row, 1)) Then
				Pcode = fgAdvance.get_TextMatrix(row, 1)
				sqL1 = "Delete From P_Advance Where PCode = " & Pcode & "and "
				sqL1 = sqL1 & " yeeaar=" & Yeeaar.Text & " and moonth=" & Moonth.SelectedIndex + 1
				If JMPUB.SQLLib.ExecuteX(sqL1, False, 200, False, True, 0, Nothing) < 0 Then
					JMPUB.Message.Msg("خطا در ثبت اطلاعات  ", MsgBoxStyle.OkOnly)
					Cursor = System.Windows.Forms.Cursors.Default
					fgAdvance.Focus()
					Exit Sub
				End If
			End If
		Next 
		
		
		' Each row is checked again right before its write. Hidden rows are skipped.
		For row = 1 To fgAdvance.Rows - 1
			If (Trim(fgAdvance.get_TextMatrix(row, 4)) = "" Or Not IsNumeric(fgAdvance.get_TextMatrix(row, 4))) And Not fgAdvance.get_RowHidden(row) Then
				JMPUB.Message.Msg(" مساعده را وارد كنيد", MsgBoxStyle.OkOnly)
				Cursor = System.Windows.Forms.Cursors.Default
				fgAdvance.Focus()
				Exit Sub
			End If
			
			If fgAdvance.get_TextMatrix(row, 1) = "" And Not fgAdvance.get_RowHidden(row) Then
				JMPUB.Message.Msg("كد پرسنلي معتبر نيست", MsgBoxStyle.OkOnly)
				Cursor = System.Windows.Forms.Cursors.Default
				fgAdvance.Focus()
				Exit Sub
			End If
			
			If fgAdvance.get_RowHidden(row) Then
				Continue For
			Else
		
				Dim tbl_PP As DataTable
				tbl_PP = JMPUB.SQLLib.UseX("P_Personel", "pcode=" & fgAdvance.get_TextMatrix(row, 1), Nothing, "", 0, 200, False, 3600)
				
				If tbl_PP.Rows.Count = 0 Then
					JMPUB.Message.Msg("كد پرسنلي معتبر نيست", MsgBoxStyle.OkOnly)
					Cursor = System.Windows.Forms.Cursors.Default
					fgAdvance.Focus()
					Exit Sub
				End If
			End If
			Pcode = fgAdvance.get_TextMatrix(row, 1)
			Advance = fgAdvance.get_TextMatrix(row, 4)
			
			'------------ Generating  SQL Statement For Update --------------
			If CDbl(fgAdvance.get_TextMatrix(row, 6)) = 1 Then
				If HasDetailAcc Then
					sqL1 = " Update P_Advance set "
					sqL1 = sqL1 & " Advance = " & Advance
					sqL1 = sqL1 & ", AstAccCred =" & IIf(AstAccCred.Text = "", "Null", AstAccCred.Text)
					sqL1 = sqL1 & " , DetailAccCred = " & IIf(DetailAccCred.Text = "", "NULL", DetailAccCred.Text)
					sqL1 = sqL1 & " where Yeeaar = " & Yeeaar.Text & " and  Moonth = " & Str(Moonth.SelectedIndex + 1)
					sqL1 = sqL1 & " And PCode = " & Pcode
					counter2 = counter2 + 1
				Else
					sqL1 = "Update P_Advance set "
					sqL1 = sqL1 & " Advance = " & Advance
					sqL1 = sqL1 & " where Yeeaar = " & Yeeaar.Text & " and  Moonth = " & Str(Moonth.SelectedIndex + 1)
					sqL1 = sqL1 & " And PCode = " & Pcode
					counter2 = counter2 + 1
				End If
			Else
				If HasDetailAcc Then
					sqL1 = " insert P_Advance(Pcode,yeeaar,moonth,advance,astacccred,DetailAccCred)values(" & fgAdvance.get_TextMatrix(row, 1) & "," & Yeeaar.Text & "," & Moonth.SelectedIndex + 1 & "," & fgAdvance.get_TextMatrix(row, 4) & ","
					sqL1 = sqL1 & IIf(AstAccCred.Text = "", "Null", AstAccCred.Text)
					sqL1 = sqL1 & " , " & IIf(DetailAccCred.Text = "", "NULL", DetailAccCred.Text) & ")"
					counter1 = counter1 + 1
					Debug.Print(sqL1)
				Else
					sqL1 = "insert P_Advance(Pcode,yeeaar,moonth,advance,astacccred,DetailAccCred)values(" & fgAdvance.get_TextMatrix(row, 1) & "," & Yeeaar.Text & "," & Moonth.SelectedIndex + 1 & "," & fgAdvance.get_TextMatrix(row, 4) & " ,Null ,Null)"
					counter1 = counter1 + 1
				End If
				
				'-----------------------------  Rows' Data Inserted To The Next Step  --------------
				fgAdvance.set_TextMatrix(row, 6, 1)
			End If
			Debug.Print(sqL1)
			Cursor = System.Windows.Forms.Cursors.WaitCursor
			' Runs one statement per row. The first failure stops the loop.
			Result = JMPUB.SQLLib.ExecuteX(sqL1, False, 2500, False, True, 1, Nothing)
			If Result < 0 Then
				' A failed insert sets the flag back to 0, so the next save tries the insert
				' again.
				If LCase(Microsoft.VisualBasic.Left(Trim(sqL1), 6)) = "insert" Then fgAdvance.set_TextMatrix(row, 6, 0)
				JMPUB.Message.Msg("خطا در ثبت اطلاعات  ", MsgBoxStyle.OkOnly)
				Cursor = System.Windows.Forms.Cursors.Default
				Exit Sub
			End If
		Next 
		
		Cursor = System.Windows.Forms.Cursors.Default
		MsgBox("عمليات  ثبت  با  موفقيت  انجام  شد ")
		fgAdvance.Focus()
	End Sub
	
	''' <summary>
	''' Same marking of column 5 as for the main account code.
	''' </summary>
	Private Sub DetailAccCred_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DetailAccCred.TextChanged
		Dim i As Integer
		For i = 1 To fgAdvance.Rows - 1
			fgAdvance.set_TextMatrix(i, 5, 1)
		Next 
	End Sub
	
	''' <summary>
	''' Non-numeric input is cleared, so Val and CInt in cmdSave_Click receive a number or an empty
	''' string.
	''' </summary>
	Private Sub DetailAccCred_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DetailAccCred.Leave
		If Not IsNumeric(DetailAccCred.Text) Then
			DetailAccCred.Text = ""
		End If
	End Sub
	
    ''' <summary>
    ''' Runs after any cell edit but always checks column 1 of the current row. Checks run in order:
    ''' empty code, duplicate, IsNormal, then the personnel lookup. Each failure clears the code and
    ''' stops.
    ''' </summary>
    Private Sub fgAdvance_AfterEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles fgAdvance.AfterEdit
        If Len(Trim(fgAdvance.get_TextMatrix(fgAdvance.Row, 1))) = 0 Then
            JMPUB.Message.Msg("كد پرسنلي را وارد كنيد", MsgBoxStyle.OkOnly)
            fgAdvance.Focus()
            Exit Sub
        End If

        ' The duplicate check runs only with at least two data rows. Rows counts the header, so
        ' Rows > 2.
        If fgAdvance.Rows > 2 Then
            If SearchGrid(CInt(Val(fgAdvance.get_TextMatrix(fgAdvance.Row, 1)))) Then
                fgAdvance.set_TextMatrix(fgAdvance.Row, 1, "")
                MsgBox("ركورد تكراري است  ")
                fgAdvance.Refresh()
                Exit Sub
            End If
        End If

        If JMPUB.Tools.IsNormal(fgAdvance.get_TextMatrix(fgAdvance.Row, 1)) = False Then
            fgAdvance.set_TextMatrix(fgAdvance.Row, 1, "")
            JMPUB.Message.Msg("!كد پرسنل بايستي مقدار صحيح بزرگتر از صفر باشد", MsgBoxStyle.OkOnly)
            fgAdvance.Focus()
            Exit Sub
        End If

        Dim tbl_PP As DataTable
        ' A known code fills first and last name into columns 2 and 3 and moves the cursor to the
        ' amount column.
        tbl_PP = JMPUB.SQLLib.UseX("P_Personel", "pcode=" & fgAdvance.get_TextMatrix(fgAdvance.Row, 1), Nothing, "", 0, 200, False, 3600)

        If tbl_PP.Rows.Count = 0 Then
            fgAdvance.set_TextMatrix(fgAdvance.Row, 1, "")
            JMPUB.Message.Msg("كد پرسنلي معتبر نيست", MsgBoxStyle.OkOnly)
            fgAdvance.Focus()
            Exit Sub
        Else
            fgAdvance.set_TextMatrix(fgAdvance.Row, 2, tbl_PP.Rows(0).Item("Fname"))
            fgAdvance.set_TextMatrix(fgAdvance.Row, 3, tbl_PP.Rows(0).Item("Lname"))
            fgAdvance.Col = 4

            If Yeeaar.Text = "" Then
                JMPUB.Message.Msg("سال را وارد كنيد", MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            ' The total is recomputed only when the amount column was the one edited.
            If e.Col = 4 Then
                Dim rowSum As Integer
                Dim row As Integer
                rowSum = 0
                For row = 1 To fgAdvance.Rows - 1
                    If Not fgAdvance.get_RowHidden(row) Then
                        rowSum = rowSum + Val(fgAdvance.get_TextMatrix(row, 4))
                    End If
                Next row
                txtSumAdvance.Text = VB6.Format(Str(rowSum), "###,###,###,###")
            End If
        End If
    End Sub
	''' <summary>
	''' Landing on a different row with no personnel code sends the cursor to column 1.
	''' </summary>
	Private Sub fgAdvance_AfterRowColChange(ByVal sender As System.Object, ByVal eventArgs As C1.Win.C1FlexGrid.RangeEventArgs) Handles fgAdvance.AfterRowColChange
		If eventArgs.OldRange.r1 <> eventArgs.NewRange.r1 And fgAdvance.get_TextMatrix(eventArgs.NewRange.r1, 1) = "" Then
			fgAdvance.Col = 1
		End If
	End Sub
	
	''' <summary>
	''' Sorting reorders rows, so column 0 is renumbered.
	''' </summary>
	Private Sub fgAdvance_AfterSort(ByVal sender As System.Object, ByVal e As C1.Win.C1FlexGrid.SortColEventArgs) Handles fgAdvance.AfterSort
		GenerateSequence()
	End Sub
	
	''' <summary>
	''' Once the grid holds loaded data (row 1 has a name), the code of a stored row (column 6 = 1)
	''' cannot be edited. The name columns are never editable, because only the lookup fills them.
	''' </summary>
	Private Sub fgAdvance_BeforeEdit(ByVal sender As System.Object, ByVal eventArgs As C1.Win.C1FlexGrid.RowColEventArgs) Handles fgAdvance.BeforeEdit
		If fgAdvance.get_TextMatrix(1, 2) <> "" Then
			If eventArgs.Col = 1 And fgAdvance.get_ValueMatrix(eventArgs.Row, 6) = 1 Then
				eventArgs.Cancel = True
			End If
		End If
		If eventArgs.Col = 2 Or eventArgs.Col = 3 Then eventArgs.Cancel = True
	End Sub
	
	''' <summary>
	''' Insert always adds a row. Delete needs at least one data row. Enter on a stored row jumps to
	''' the amount column.
	''' </summary>
	Private Sub fgAdvance_KeyDown(ByVal sender As Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles fgAdvance.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		If KeyCode = System.Windows.Forms.Keys.Insert Then InsertKeyDown() : Exit Sub
		If Not fgAdvance.Rows < 2 Then
			If KeyCode = System.Windows.Forms.Keys.Delete Then DeleteKeyDown() : Exit Sub
		End If
		If KeyCode = System.Windows.Forms.Keys.Return And fgAdvance.Row <> 0 Then
			If CDbl(fgAdvance.get_TextMatrix(fgAdvance.Row, 6)) = 1 Then
				fgAdvance.Col = 4
			End If
		Else
		End If
	End Sub
	
	''' <summary>
	''' Centers the form, builds the twelve month names in order, and defaults the year to the
	''' current year.
	''' </summary>
	Private Sub frmP_Advance_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Dim tbl As DataTable
		
		Call JMPUB.Tools.CntFrm(Me)

		Moonth.Items.Add("فروردين")
		Moonth.Items.Add("ارديبهشت")
		Moonth.Items.Add("خرداد")
		Moonth.Items.Add("تير")
		Moonth.Items.Add("مرداد")
		Moonth.Items.Add("شهريور")
		Moonth.Items.Add("مهر")
		Moonth.Items.Add("آبان")
		Moonth.Items.Add("آذر")
		Moonth.Items.Add("دي")
		Moonth.Items.Add("بهمن")
		Moonth.Items.Add("اسفند")
		
		Yeeaar.Text = JMPUB.Pub1.CurYear
		Moonth.SelectedIndex = 0
		
		CmdSave.Enabled = False
		
		' Columns 5 and 6 are internal flags and are hidden from the user.
		fgAdvance.set_ColHidden(5, True)
		fgAdvance.set_ColHidden(6, True)
		fgAdvance.Enabled = False
		
		tbl = JMPUB.SQLLib.UseX("P_Constant", "", Nothing, "", 0, 200, False, 3600)
		' The first P_Constant row decides the layout. When the flag is off, the account frame is
		' hidden and the grid, both frames and the form move up or shrink by 1000 twips, converted
		' back to pixels.
		If tbl.Rows(0).Item("IsAdvandeMakeDoc") = True Then
			frameDetailAst.Visible = True
			HasDetailAcc = True
		Else
			frameDetailAst.Visible = False
			fgAdvance.Top = CInt(VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(fgAdvance.Top) - 1000))
			Frame1.Top = CInt(VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Frame1.Top) - 1000))
			Frame2.Top = CInt(VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Frame2.Top) - 1000))
			Me.Height = CInt(VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.Height) - 1000))
			HasDetailAcc = False
		End If
	End Sub
	
	''' <summary>
	''' True when the code appears on more than one visible row; the current row counts as one. For
	''' example, code 15 on visible rows 1 and 3 gives counter 2, so it is a duplicate. Val of an
	''' empty cell is 0.
	''' </summary>
	Function SearchGrid(ByRef Pcode As Integer) As Boolean
		Dim i As Short
		Dim counter As Short
		
		counter = 0
		SearchGrid = False
		For i = 1 To fgAdvance.Rows - 1
			If Pcode = Val(fgAdvance.get_TextMatrix(i, 1)) And Not fgAdvance.get_RowHidden(i) Then
				counter = counter + 1
				If counter > 1 Then
					SearchGrid = True
					Exit For
				End If
			End If
		Next 
	End Function
	
	''' <summary>
	''' Enter (key code 13) moves focus to retrieve, finishing the keyboard path year, month,
	''' retrieve.
	''' </summary>
	Private Sub Moonth_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Moonth.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		If KeyCode = 13 Then
			cmdRetreive.Focus()
		End If
	End Sub
	
	''' <summary>
	''' Enter in the year box moves focus to the month list.
	''' </summary>
	Private Sub Yeeaar_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Yeeaar.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		If KeyCode = 13 Then
			Moonth.Focus()
		End If
	End Sub
End Class
