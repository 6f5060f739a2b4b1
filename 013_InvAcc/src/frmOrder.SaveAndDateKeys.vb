' Saves the form's order details for the current idGrdb_temp and routes its key and mouse events.
' cmdExit_Click opens one transaction on MyCn, deletes any B_OrderInfo row for that id, inserts a
' fresh row built from every P, t and l control, commits, and then hides the form.
' isDetailAccExist checks a detail-account code against a_DetailAccIdent, calling
' isDetailCodeValid first so that only numeric text reaches the query. The many KeyDown/KeyUp
' handlers pass the key code to the shared DownKey and UpKey routines. lblLanguage_Click sends a
' Ctrl+D key sequence through those same routines.
#Region "Imports"

Imports InvAcc.DevTools
Imports JMPUb.tools
Imports JMPUB
Imports JMPUB.SQLLib
Imports JMPUB.menus
Imports JMPUB.security
Imports JMPUB.Pub1
Imports AcountExplorer
Imports JMPUb.Reportss
Imports DevExpress.LookAndFeel
Imports JMPUB.DateConvert
Imports JMPUB.Languages
Imports JMPUB.Colors
Imports DevExpress.XtraPivotGrid
Imports Telerik.WinControls
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Columns
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

#End Region

Partial Friend Class frmOrder
	Inherits DevExpress.XtraEditors.XtraForm

	''' <summary>
	''' Replaces the stored order info instead of updating it, so the form never needs to know
	''' whether a row already exists. Both statements use the same transaction, and either one
	''' failing rolls back the pair.
	''' </summary>
	Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click
		Dim tr As SqlClient.SqlTransaction
		Dim cmdtxt As String
		Dim Res As Integer

		' Every ExecuteX call below receives tr, so the delete and the insert commit or roll back
		' together.
		tr = MyCn.BeginTransaction()


		' idGrdb_temp is concatenated unquoted, so it must hold a number. Deleting first keeps at
		' most one B_OrderInfo row for this id once the insert runs.
		cmdtxt = " delete from B_OrderInfo  where idGRDB =  " & idGrdb_temp
		Res = ExecuteX(cmdtxt, , , , , ErrLevel + 1, tr)
		' A negative result from ExecuteX counts as failure. The error is pushed, the transaction
		' is rolled back and errors are shown, and the form stays open so the user can retry.
		If Res < 0 Then
			PushErr("Error in saving orderinfo ", 0)
			tr.Rollback()
			QueryErrors()
			Exit Sub
		End If


		' The value list follows the column list position by position, so any column added or
		' moved must be matched here. Text fields double their single quotes before quoting, so
		' O'Neil is stored as 'O''Neil'. Numeric fields go through Val, which reads leading digits
		' and gives 0 for empty text, so "12abc" becomes 12. Date fields pass through DtoN and are
		' written unquoted. PArzType writes null when its selected value is blank, so " 3 "
		' becomes 3 and "" becomes null. tArzType has no such check, so an empty selection is
		' stored as 0.
		cmdtxt = "insert into B_OrderInfo (idGRDB, orderDatail, pNumber, PDocumentNumber, pDate, PRequestType, PExpireDate, PTransactionType, PInssuranceExpireDate, PRegisterNumber, PCountry, PLicenceNumber, PCompanyCode, PShortCutCompanyCode, POpenBankCode, PContractType, PRegisterType, PConditionType, PInssuranceNumber, PInssuranceDate, PInssuranceCondition, PArzType, PArz, PConvertNumber, PRial, tNumber, tDate, tExpireDate, tRegisterNumber, tCompanyCode, tConditionType, tArzType, tArz, tConvertNumber, tRial, tDestCustom, tLeaveCompany, transVic, tLeaveCustom, tCountry, tPackingType, lNumber1, lDate1, lExpireDate1, lNumber2, lDate2, lExpireDate2, lNumber3, lDate3, lExpireDate3, lNumber4, lDate4, lExpireDate4, lNumber5, lDate5, lExpireDate5, lNumber6, lDate6, lExpireDate6, lNumber7, lDate7, lExpireDate7, lNumber8, lDate8, lExpireDate8, lNumber9, lDate9, lExpireDate9, lNumber10, lDate10, lExpireDate10) values ( " & _
				idGrdb_temp & " , " & _
				Val(OrderDetail.Text) & " , '" & _
				Replace(PNumber.Text, "'", "''") & "', '" & _
				Replace(PDocumentNumber.Text, "'", "''") & "' , " & _
				DtoN(PDate.Text) & " , '" & _
				Replace(PRequestType.Text, "'", "''") & "' , " & _
				DtoN(PExpireDate.Text) & " , '" & _
				Replace(PTransactionType.Text, "'", "''") & "' , " & _
				DtoN(PInssuranceExpireDate.Text) & " , '" & _
				Replace(PRegisterNumber.Text, "'", "''") & "' , '" & _
				Replace(PCountry.Text, "'", "''") & "' , '" & _
				Replace(PLicenceNumber.Text, "'", "''") & "' , " & _
				Val(PCompanyCode.Text) & " , " & _
				Val(PShortCutCompanyCode.Text) & " , " & _
				Val(POpenBankCode.Text) & " , '" & _
				Replace(PContractType.Text, "'", "''") & "' , '" & _
				Replace(PRegisterType.Text, "'", "''") & "' , '" & _
				Replace(PConditionType.Text, "'", "''") & "' , '" & _
				Replace(PInssuranceNumber.Text, "'", "''") & "' , " & _
				DtoN(PInssuranceDate.Text) & " , '" & _
				Replace(PInssuranceCondition.Text, "'", "''") & "' , " & _
				IIf(Trim(PArzType.SelectedValue) = "", "null", Val(Trim(PArzType.SelectedValue))) & " , " & _
				Val(PArz.Text) & " , " & _
				Val(PConvertNumber.Text) & " , " & _
				Val(PRial.Text) & " , '" & _
				Replace(tNumber.Text, "'", "''") & "' , " & _
				DtoN(tDate.Text) & " , " & _
				DtoN(tExpireDate.Text) & " , '" & _
				Replace(tRegisterNumber.Text, "'", "''") & "' , " & _
				Val(tCompanyCode.Text) & " , '" & _
				Replace(tConditionType.Text, "'", "''") & "' , " & _
				Val(tArzType.SelectedValue) & " , " & _
				Val(tArz.Text) & " , " & _
				Val(tConvertNumber.Text) & " , " & _
				Val(tRial.Text) & " , '" & _
				Replace(tDestCustom.Text, "'", "''") & "' , " & _
				Val(tLeaveCompany.Text) & " , '" & _
				Replace(TransVic.Text, "'", "''") & "' , '" & _
				Replace(tLeaveCustom.Text, "'", "''") & "' , '" & _
				Replace(tCountry.Text, "'", "''") & "' , " & "'" & _
				Replace(tPackingType.Text, "'", "''") & "' , '" & _
				Replace(lNumber1.Text, "'", "''") & "' , " & _
				DtoN(lDate1.Text) & " , " & _
				DtoN(lExpireDate1.Text) & " , '" & _
				Replace(lNumber2.Text, "'", "''") & "' , " & _
				DtoN(lDate2.Text) & " , " & _
				DtoN(lExpireDate2.Text) & " , '" & _
				Replace(lNumber3.Text, "'", "''") & "' , " & _
				DtoN(lDate3.Text) & " , " & _
				DtoN(lExpireDate3.Text) & " , '" & _
				Replace(lNumber4.Text, "'", "''") & "' , " & _
				DtoN(lDate4.Text) & " , " & _
				DtoN(lExpireDate4.Text) & " , '" & _
				Replace(lNumber5.Text, "'", "''") & "' , " & _
				DtoN(lDate5.Text) & " , " & _
				DtoN(lExpireDate5.Text) & " , '" & _
				Replace(lNumber6.Text, "'", "''") & "' , " & _
				DtoN(lDate6.Text) & " , " & _
				DtoN(lExpireDate6.Text) & " , '" & _
				Replace(lNumber7.Text, "'", "''") & "' , " & _
				DtoN(lDate7.Text) & " , " & _
				DtoN(lExpireDate7.Text) & " , '" & _
				Replace(lNumber8.Text, "'", "''") & "' , " & _
				DtoN(lDate8.Text) & " , " & _
				DtoN(lExpireDate8.Text) & " , '" & _
				Replace(lNumber9.Text, "'", "''") & "' , " & _
				DtoN(lDate9.Text) & " , " & _
				DtoN(lExpireDate9.Text) & " , '" & _
				Replace(lNumber10.Text, "'", "''") & "' , " & _
				DtoN(lDate10.Text) & " , " & _
				DtoN(lExpireDate10.Text) & ")"
		' Runs inside the same transaction as the delete. If it fails, the rollback also restores
		' the row the delete removed.
		Res = ExecuteX(cmdtxt, , , , , ErrLevel + 1, tr)
		If Res < 0 Then
			PushErr("Error in saving orderinfo ", 0)
			tr.Rollback()
			QueryErrors()
			Exit Sub
		End If

		' The commit happens only after both statements returned a non-negative result.
		tr.Commit()

		' The form is hidden rather than closed, so its controls keep their values after the save.
		Me.Hide()

	End Sub
	''' <summary>
	''' Opens the detail-account search through Dsc_Srch with the ncDetailAccNumber search code,
	''' giving it OrderDetail and DetailAccDesc as the controls it works with.
	''' </summary>
	Private Sub cmdhelp_Click()
		Call Dsc_Srch.DscSrch(enmSearchCode.ncDetailAccNumber, OrderDetail, DetailAccDesc, CallTypeEnum.ctSearch, "", 0, 0, 0, DevTools.DataLoadType.Common)

	End Sub
	''' <summary>
	''' Sets save to -1 when Action is 6 or 7 and to 0 for every other action code.
	''' </summary>
	Private Sub adcOrderIdent_Validate(ByRef Action As Short, ByRef save As Short)
		If Action = 6 Or Action = 7 Then
			save = -1
		Else
			save = 0
		End If

	End Sub


	''' <summary>
	''' Returns True only when DetailCode is numeric and at least one a_DetailAccIdent row matches
	''' it. A non-numeric code returns False without touching the database.
	''' </summary>
	Private Function isDetailAccExist(ByVal DetailCode As String) As Boolean

		Dim t As DataTable
		Dim cmdtxt As String

		isDetailAccExist = False
		' The code is concatenated into the query without quotes, so this numeric check must come
		' before the select. For example, "123" gets through and "12a" returns False.
		If Not isDetailCodeValid(DetailCode) Then Exit Function

		' select * loads every matching row even though only the row count is read.
		cmdtxt = "select * from a_DetailAccIdent where detailAccCode = " & DetailCode
		t = SelectX(cmdtxt)
		' A code that appears more than once still gives True, because any positive count counts
		' as a match.
		If t.Rows.Count > 0 Then
			isDetailAccExist = True
		End If

	End Function

	''' <summary>
	''' Validity here means only IsNumeric. The code's length and range are not checked.
	''' </summary>
	Private Function isDetailCodeValid(ByVal DetailCode As String) As Boolean
		isDetailCodeValid = False
		If IsNumeric(DetailCode) = True Then
			isDetailCodeValid = True
		End If

	End Function
	''' <summary>
	''' Handlers wired with Handles convert e.KeyCode to Short and pass it to DownKey or UpKey, so
	''' every field shares one key-handling path.
	''' </summary>
	Private Sub PConditionType_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles PConditionType.KeyDown
		Dim KeyCode As Short = e.KeyCode
		Call DownKey(KeyCode)
	End Sub
	Private Sub PConditionType_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles PConditionType.KeyUp
		Dim KeyCode As Short = e.KeyCode
		Call UpKey(KeyCode)
	End Sub
	''' <summary>
	''' The ProDate, ProNo, RegNo, SellerComp and SellerCountry handlers take VB6-style ByRef
	''' KeyCode and Shift arguments instead of event args, and no Handles clause connects them here.
	''' They forward KeyCode in the same way.
	''' </summary>
	Private Sub ProDate_KeyDown(ByRef KeyCode As Short, ByRef Shift As Short)
		Call DownKey(KeyCode)
	End Sub
	Private Sub ProDate_KeyUp(ByRef KeyCode As Short, ByRef Shift As Short)
		Call UpKey(KeyCode)
	End Sub
	Private Sub ProNo_KeyDown(ByRef KeyCode As Short, ByRef Shift As Short)
		Call DownKey(KeyCode)
	End Sub
	Private Sub ProNo_KeyUp(ByRef KeyCode As Short, ByRef Shift As Short)
		Call UpKey(KeyCode)
	End Sub
	Private Sub RegNo_KeyDown(ByRef KeyCode As Short, ByRef Shift As Short)
		Call DownKey(KeyCode)
	End Sub
	Private Sub RegNo_KeyUp(ByRef KeyCode As Short, ByRef Shift As Short)
		Call UpKey(KeyCode)
	End Sub

	''' <summary>
	''' Calls MoveHandle before DownKey. Among the handlers in this file, this is the only one that
	''' does, so the order is kept as written.
	''' </summary>
	Private Sub SellerComp_KeyDown(ByRef KeyCode As Short, ByRef Shift As Short)
		Call MoveHandle(KeyCode)
		Call DownKey(KeyCode)
	End Sub
	Private Sub sellerComp_KeyUp(ByRef KeyCode As Short, ByRef Shift As Short)
		Call UpKey(KeyCode)
	End Sub
	Private Sub SellerCountry_KeyDown(ByRef KeyCode As Short, ByRef Shift As Short)
		Call DownKey(KeyCode)
	End Sub
	Private Sub SellerCountry_KeyUp(ByRef KeyCode As Short, ByRef Shift As Short)
		Call UpKey(KeyCode)
	End Sub
	''' <summary>
	''' Feeds ControlKey down, D down, then ControlKey up into DownKey/UpKey, the same routines the
	''' key handlers call when the user presses Ctrl+D. No UpKey is sent for D.
	''' </summary>
	Private Sub lblLanguage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblLanguage.Click
		Dim CKeycode As Short
		CKeycode = System.Windows.Forms.Keys.ControlKey
		Call DownKey(CKeycode)
		CKeycode = System.Windows.Forms.Keys.D
		Call DownKey(CKeycode)
		CKeycode = System.Windows.Forms.Keys.ControlKey
		Call UpKey(CKeycode)
	End Sub

	''' <summary>
	''' Rebuilds the VB6-style mouse arguments from the .NET event.
	''' </summary>
	Private Sub lblLanguage_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles lblLanguage.MouseMove
		' MouseButtons.Left is &H100000 and Right is &H200000, so integer division gives 1 or 2,
		' the VB6 button values.
		Dim Button As Short = eventArgs.Button \ &H100000
		' Keys.Shift is &H10000, Control &H20000 and Alt &H40000, so dividing gives the VB6 Shift
		' mask 1, 2 or 4, added together when several are held.
		Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
		' Converts the pixel coordinates to twips, the unit VB6 mouse handlers used.
		Dim X As Single = VB6.PixelsToTwipsX(eventArgs.X)
		Dim Y As Single = VB6.PixelsToTwipsY(eventArgs.Y)
	End Sub


	''' <summary>
	''' The lDate1 to lDate10 handlers and the lExpireDate handlers all follow this one pattern.
	''' Only KeyCode reaches DownKey/UpKey.
	''' </summary>
	Private Sub lDate1_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles lDate1.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		' KeyData holds the modifier bits above the key code, so dividing by &H10000 gives the VB6
		' Shift value. For example, Ctrl+A is &H20041, which gives 2. Shift is computed but not
		' passed on.
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		Call DownKey(KeyCode)
	End Sub
	Private Sub lDate1_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles lDate1.KeyUp
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		Call UpKey(KeyCode)
	End Sub
	Private Sub lDate2_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles lDate2.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		Call DownKey(KeyCode)
	End Sub
	Private Sub lDate2_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles lDate2.KeyUp
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		Call UpKey(KeyCode)
	End Sub
	Private Sub lDate3_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles lDate3.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		Call DownKey(KeyCode)
	End Sub
	Private Sub lDate3_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles lDate3.KeyUp
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		Call UpKey(KeyCode)
	End Sub
	Private Sub lDate4_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles lDate4.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		Call DownKey(KeyCode)
	End Sub
	Private Sub lDate4_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles lDate4.KeyUp
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		Call UpKey(KeyCode)
	End Sub
	Private Sub lDate5_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles lDate5.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		Call DownKey(KeyCode)
	End Sub
	Private Sub lDate5_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles lDate5.KeyUp
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		Call UpKey(KeyCode)
	End Sub
	Private Sub lDate6_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles lDate6.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		Call DownKey(KeyCode)
	End Sub
	Private Sub lDate6_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles lDate6.KeyUp
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		Call UpKey(KeyCode)
	End Sub
	Private Sub lDate7_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles lDate7.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		Call DownKey(KeyCode)
	End Sub
	Private Sub lDate7_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles lDate7.KeyUp
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		Call UpKey(KeyCode)
	End Sub
	Private Sub lDate8_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles lDate8.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		Call DownKey(KeyCode)
	End Sub
	Private Sub lDate8_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles lDate8.KeyUp
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		Call UpKey(KeyCode)
	End Sub
	Private Sub lDate9_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles lDate9.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		Call DownKey(KeyCode)
	End Sub
	Private Sub lDate9_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles lDate9.KeyUp
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		Call UpKey(KeyCode)
	End Sub

	Private Sub lDate10_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles lDate10.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		Call DownKey(KeyCode)
	End Sub
	Private Sub lDate10_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles lDate10.KeyUp
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		Call UpKey(KeyCode)
	End Sub
	''' <summary>
	''' Same forwarding as the lDate handlers. Each expiry field needs its own handler because each
	''' Handles clause names a single control.
	''' </summary>
	Private Sub lExpireDate1_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles lExpireDate1.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		Call DownKey(KeyCode)
	End Sub
	Private Sub lExpireDate1_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles lExpireDate1.KeyUp
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		Call UpKey(KeyCode)
	End Sub
	''' <summary>
	''' lExpireDate10 appears here, out of numeric order, and has the same body as the other expiry
	''' handlers.
	''' </summary>
	Private Sub lExpireDate10_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles lExpireDate10.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		Call DownKey(KeyCode)
	End Sub
	Private Sub lExpireDate10_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles lExpireDate10.KeyUp
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		Call UpKey(KeyCode)
	End Sub
	Private Sub lExpireDate2_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles lExpireDate2.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		Call DownKey(KeyCode)
	End Sub
	Private Sub lExpireDate2_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles lExpireDate2.KeyUp
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		Call UpKey(KeyCode)
	End Sub
	Private Sub lExpireDate3_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles lExpireDate3.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		Call DownKey(KeyCode)
	End Sub
	Private Sub lExpireDate3_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles lExpireDate3.KeyUp
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		Call UpKey(KeyCode)
	End Sub
	Private Sub lExpireDate4_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles lExpireDate4.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		Call DownKey(KeyCode)
	End Sub
	Private Sub lExpireDate4_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles lExpireDate4.KeyUp
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		Call UpKey(KeyCode)
	End Sub
	Private Sub lExpireDate5_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles lExpireDate5.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		Call DownKey(KeyCode)
	End Sub
	Private Sub lExpireDate5_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles lExpireDate5.KeyUp
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		Call UpKey(KeyCode)
	End Sub
	Private Sub lExpireDate6_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles lExpireDate6.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		Call DownKey(KeyCode)
	End Sub
	Private Sub lExpireDate6_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles lExpireDate6.KeyUp
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		Call UpKey(KeyCode)
	End Sub
	''' <summary>
	''' The last handler shown. It forwards the KeyDown code for lExpireDate7 to DownKey like the
	''' others.
	''' </summary>
	Private Sub lExpireDate7_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles lExpireDate7.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		Call DownKey(KeyCode)
	End Sub
End Class
