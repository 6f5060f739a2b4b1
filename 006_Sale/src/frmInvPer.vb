' Maintains rows of the Inventory table for a single InvType, which comes from the call type, and
' InvClass 2, through a form bound to adcInventorySource. outcall must run first: it stores the
' call type that every later query and message uses, then loads the binding source. Pressing Enter
' in InvCode runs InvCode_Valid, which loads an existing code, rejects a code held by another
' type, or moves on to entering a new one. Moving the binding source copies its current row into
' the edit controls. cmdSave_Click validates the fields, then inserts or updates with built SQL
' text and reloads the source.
Option Strict Off
Option Explicit On

Imports JMPUB
Imports Microsoft.VisualBasic.Compatibility
Imports System.Data
Imports System.Data.SqlClient


Friend Class frmInvPer
	Inherits DevExpress.XtraEditors.XtraForm
	
	Private FirstFloaded As Boolean
	Private TempInvCode As String
	''' <summary>
	''' Record count kept as text; outcall sets it from the loaded rows and each insert adds one
	''' through Val/Str.
	''' </summary>
	Private RecCount As String
	''' <summary>
	''' Set only by outcall; used in every Inventory filter, as the InvType on insert, and to pick
	''' the label in messages.
	''' </summary>
	Private varCallType As Pub1.CallTypeEnum
	Private Pos As Integer
	
	''' <summary>
	''' Runs when Enter is pressed in InvCode. A blank code returns silently, and a non-numeric code
	''' shows a message and keeps focus.
	''' </summary>
	Private Sub InvCode_Valid()
		
		Dim dr() As DataRow
		Dim InvValue As Long
		InvCode.Text = Trim(InvCode.Text)
		
		If Len(InvCode.Text) = 0 Then Exit Sub
		
		If Not Long.TryParse(InvCode.Text, InvValue) Then
			Message.Msg("كد " & InvLabel(varCallType) & " بايستي عددي بزرگتر از صفر باشد", vbOKOnly)
			InvCode.Focus()
			Exit Sub
		End If
		
		' The lookup filters on the code alone, not on the type, so a code already held by another
		' type can still be found and refused below.
		cond = " InvCode = " & InvValue
		With SQLLib.UseX("Inventory", cond, Nothing, "InvCode", 0, 200, False, 3600)
			If .Rows.Count > 0 Then
				' Keeps only rows of this form's type. If code 15 exists with InvType 1 and the
				' form was opened with type 3, dr is empty and the code is reported as reserved
				' and cleared.
				dr = .Select("invType = " & varCallType)
				If dr.Length > 0 Then
					InvCode.Text = dr(0)("InvCode")
					InvName.Text = dr(0)("InvName")
					Address.Text = IIf(IsDBNull(dr(0)("Address")), " ", dr(0)("Address"))
					If DetailCode.Visible Then
						DetailCode.Text = dr(0)("DetailCode")
						Tools.RetDetailAcc(DetailCode.Text, DetailDesc.Text)
					End If
					txtAddress2.Text = Tools.NullCheck(dr(0)("Address2"), "")
					txtSharePer.Text = Tools.NullCheck(dr(0)("SharePer"), 0)
					txtVisitorPer.Text = Tools.NullCheck(dr(0)("VisitorPer"), 0)
					txtTel.Text = Tools.NullCheck(dr(0)("Tel"), "")
					Height = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.Height) + VB6.FromPixelsY(adcInventory.Height, VB6.ScaleMode.Characters))
					adcInventory.Visible = True
					' Locks the code and save until an edit re-enables save. Setting Position
					' makes the binding source raise CurrentChanged, which refills the same fields
					' from the bound row.
					Me.cmdSave.Enabled = False
					InvCode.Enabled = False
					adcInventorySource.Position = adcInventorySource.Find("InvCode", InvCode.Text)
				Else
					Message.Msg("اين كد رزرو شده است ", vbOKOnly)
					InvCode.Text = ""
					InvCode.Focus()
				End If
			Else
				' No row has this code at all, so it is taken as a new entry and input moves to
				' the name.
				InvName.Focus()
			End If
		End With
		
	End Sub
	
	Private Sub adcInventorySource_CurrentChanged(sender As Object, e As EventArgs) Handles adcInventorySource.CurrentChanged
		With adcInventorySource
			' Any failing assignment, such as a DBNull converted to text, is skipped and the
			' remaining fields are still filled.
			On Error Resume Next
			If .Count > 0 Then
				InvCode.Text = .Current("InvCode")
				InvName.Text = .Current("InvName")
				Address.Text = IIf(IsDBNull(adcInventorySource.Current("Address")), " ", adcInventorySource.Current("Address"))
				If DetailCode.Visible Then
					DetailCode.Text = adcInventorySource.Current("DetailCode")
					Tools.RetDetailAcc(DetailCode.Text, DetailDesc.Text)
				End If
				txtAddress2.Text = Tools.NullCheck(adcInventorySource.Current("Address2"), "")
				txtSharePer.Text = Tools.NullCheck(adcInventorySource.Current("SharePer"), "")
				txtVisitorPer.Text = Tools.NullCheck(adcInventorySource.Current("VisitorPer"), "")
				txtTel.Text = Tools.NullCheck(adcInventorySource.Current("Tel"), "")
			End If
		End With
	End Sub
	
	Private Sub Address_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Address.Enter
		Address.SelectAll()
	End Sub
	
	Private Sub DetailCode_Leave(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles DetailCode.Leave
		Tools.RetDetailAcc(DetailCode.Text, DetailDesc.Text)
	End Sub
	
	''' <summary>
	''' Entry point that must be called after the form is created: it shows the form, records the
	''' type, and loads only rows of that type with InvClass 2.
	''' </summary>
	Public Overloads Sub outcall(ByRef pCallType As Pub1.CallTypeEnum)
		Show()
		Tools.CFP(Me)
		varCallType = pCallType
		adcInventorySource.DataSource = SQLLib.UseX("Inventory", " InvType = " & pCallType & " And  InvClass in (2) ", Nothing, "InvCode", 0, 200, False, 3600)
		If adcInventorySource.Count > 0 Then
			
			' Moving to the last row before reading Count, then back to the first, leaves the
			' first record current.
			adcInventorySource.MoveLast()
			RecCount = adcInventorySource.Count
			adcInventorySource.MoveFirst()
		Else
			' With no rows the navigator shows 0, and both save and the code box stay disabled.
			adcInventory.Text = "0"
			Height = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.Height) + VB6.FromPixelsY(adcInventory.Height, VB6.ScaleMode.Characters))
			adcInventory.Visible = True
			cmdSave.Enabled = False
			InvCode.Enabled = False
			If Len(TempInvCode) > 0 Then
				adcInventorySource.DataSource = SQLLib.UseX("Inventory", " InvCode = " & TempInvCode, Nothing, "InvCode", 0, 200, False, 3600)
				cmdSave.Focus()
			End If
		End If
		
		' Type 3 hides the address and detail controls. With DetailCode hidden, cmdSave_Click
		' skips the detail checks and inserts 0 as DetailCode.
		If pCallType = 3 Then
			Address.Visible = False
			DetailCode.Visible = False
			DetailDesc.Visible = False
			Text = " معرفي خدمات"
			Label3.Visible = False
			Label4.Visible = False
		End If
		
		
	End Sub
	
	Private Sub frmInv_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Tools.CFP(Me)
	End Sub
	
	Private Sub frmInv_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
		
	End Sub
	
	Private Sub InvCode_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles InvCode.Enter
		RearangeStatusRibbon("F2:  جستجو روي نام انبار")
	End Sub
	
	Private Sub InvCode_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles InvCode.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		
		Select Case KeyCode
			Case System.Windows.Forms.Keys.Enter
				' Enter validates the code. Every other key goes to MoveHandleKey.
				InvCode_Valid()
			Case Else
				MoveHandleKey(KeyCode)
		End Select
	End Sub
	
	Private Sub InvCode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles InvCode.Leave
		RearangeStatusRibbon(Pub1.Buyer_Company)
	End Sub
	
	Private Sub InvName_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles InvName.Enter
		InvName.SelectAll()
	End Sub
	
	Private Sub DetailCode_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DetailCode.Enter
		DetailCode.SelectAll()
	End Sub
	
	Private Sub InvName_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles InvName.KeyPress
		Dim KeyAscii As Short = AscW(eventArgs.KeyChar)
		' Any keystroke here counts as an edit and re-enables save. A zero character is marked
		' handled so it is not typed.
		cmdSave.Enabled = True
		eventArgs.KeyChar = ChrW(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	Private Sub DetailCode_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DetailCode.KeyPress
		Dim KeyAscii As Short = AscW(eventArgs.KeyChar)
		cmdSave.Enabled = True
		eventArgs.KeyChar = ChrW(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	Private Sub InvName_DoubleClick(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles InvName.DoubleClick
		If Address.Visible Then
			Address.Focus()
		End If
	End Sub
	
	Private Sub InvName_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles InvName.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		Select Case KeyCode
			Case System.Windows.Forms.Keys.Enter
				If Address.Visible Then
					Address.Focus()
				End If
			Case Else
				MoveHandleKey(KeyCode)
		End Select
	End Sub
	
	Private Sub DetailCode_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles DetailCode.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		
		Select Case KeyCode
			Case System.Windows.Forms.Keys.Enter
				' Enter becomes Tab so focus moves on, and Leave then refreshes DetailDesc.
				System.Windows.Forms.SendKeys.Send("{TAB}")
			Case Else
				MoveHandleKey(KeyCode)
		End Select
		
		' F2 passes through MoveHandleKey in the Select above first, then calls DscSrch with the
		' Detail_Acc search code and both detail controls.
		If KeyCode = Keys.F2 Then
			Dsc_Srch.DscSrch(Pub1.enmSearchCode.Detail_Acc, DetailCode, DetailDesc, Pub1.CallTypeEnum.Search, "", Nothing, 0, 0, DevTools.DataLoadType.Common)
		End If
	End Sub
	
	Private Sub Address_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Address.KeyPress
		Dim KeyAscii As Short = AscW(eventArgs.KeyChar)
		cmdSave.Enabled = True
		eventArgs.KeyChar = ChrW(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	Private Sub Address_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Address.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		Tools.MoveHandle(KeyCode)
	End Sub
	
	''' <summary>
	''' Checks run in order: code, name, detail (only when visible), then both share percentages.
	''' The first failure shows a message, focuses that control and exits before anything is
	''' written.
	''' </summary>
	Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSave.Click
		Dim InvC As Short
		Dim rsI As DataTable
		Dim SQLString As String
		Dim RC As Integer
		Dim DetailValue As Long
		On Error GoTo EventExitSub
		If Len(Trim(InvCode.Text)) = 0 Then
			Message.Msg(".كد " & InvLabel(varCallType) & " را واردكنيد", vbOKOnly)
			InvCode.Focus()
			Exit Sub
		End If
		If Not Tools.IsNormal(InvCode.Text) Then
			Message.Msg("كد " & InvLabel(varCallType) & " بايستي عددي بزرگتر از صفر باشد", vbOKOnly)
			InvCode.Focus()
			Exit Sub
		End If
		
		If Len(Trim(InvName.Text)) = 0 Then
			Message.Msg(".نام " & InvLabel(varCallType) & " را وارد كنيد", vbOKOnly)
			InvName.Focus()
			Exit Sub
		End If
		
		If Len(Trim(DetailCode.Text)) = 0 And DetailCode.Visible = True Then
			Message.Msg(".تفصيل انبار را وارد كنيد", vbOKOnly)
			DetailCode.Focus()
			Exit Sub
		End If
		
		' When DetailCode is hidden the TryParse result is ignored and DetailValue stays 0, which
		' both the insert and the update then use.
		If Not Long.TryParse(Trim(DetailCode.Text), DetailValue) And DetailCode.Visible = True Then
			Message.Msg(".تفصيل انبار را وارد كنيد", vbOKOnly)
			DetailCode.Focus()
			Exit Sub
		End If

        ' A blank address is stored as a single space, matching the single space InvCode_Valid
        ' shows for a null address.
        If Len(Trim(Address.Text)) = 0 Then
			Address.Text = " "
		End If
		
		If Len(Trim(txtAddress2.Text)) = 0 Then
			txtAddress2.Text = ""
		End If
		
		If Len(Trim(txtSharePer.Text)) = 0 Or Not IsNumeric(Trim(txtSharePer.Text)) Then
			Message.Msg(".درصد سهم شعبه صحیح را وارد كنيد", vbOKOnly)
			txtSharePer.Focus()
			Exit Sub
		End If
		
		If Len(Trim(txtVisitorPer.Text)) = 0 Or Not IsNumeric(Trim(txtVisitorPer.Text)) Then
			Message.Msg(".درصد سهم ویزیتور صحیح را وارد كنيد", vbOKOnly)
			txtVisitorPer.Focus()
			Exit Sub
		End If
		
		
		' Save is disabled before writing, so a failed write leaves it off until the next edit.
		cmdSave.Enabled = False
		InvC = InvCode.Text
		cond = " InvCode = " & InvCode.Text
		rsI = SQLLib.UseX("Inventory", cond, Nothing, "InvCode", 0, 200, False, 3600)
		With adcInventorySource
			' A code with no existing row is inserted. Any existing row, whatever its type, takes
			' the update path below.
			If rsI.Rows.Count = 0 Then
				RecCount = Str(Val(RecCount) + 1)
				adcInventory.Visible = True
				InvCode.Enabled = False
				Height = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.Height) + VB6.FromPixelsY(adcInventory.Height, VB6.ScaleMode.Characters))
				' Inserts fixed flags: virtualFlag 0, invClass 2, Stockflag 1. A blank Tel or
				' Address2 becomes NULL, and a share of Val 0 or less is stored as 0, so "-5" is
				' stored as 0 and "12.5" as 12.5.
				SQLString = "INSERT INTO Inventory(InvCode , InvName , Address ,DetailCode ,InvType, virtualFlag, invClass, Stockflag, Tel, address2, SharePer,VisitorPer)  " & "Values( " & InvCode.Text & _
					" , '" & Replace(Trim(InvName.Text), "'", "''") & "' , '" & Replace(Trim(Address.Text), "'", "''") & "' ," & IIf(DetailCode.Visible, DetailValue, 0) & "," & _
					varCallType & "," & IIf(False, 1, 0) & "," & 2 & "," & IIf(True, 1, 0) & "," & IIf(Trim(txtTel.Text) = "", "NULL", "'" & Replace(Trim(txtTel.Text), "'", "''") & "'") & "," & _
					IIf(Trim(txtAddress2.Text) = "", "NULL", "'" & Replace(Trim(txtAddress2.Text), "'", "''") & "'") & "," & IIf(Val(txtSharePer.Text) <= 0, 0, txtSharePer.Text) & "," & _
					IIf(Val(txtVisitorPer.Text) <= 0, 0, txtVisitorPer.Text) & ")"
				RC = SQLLib.ExecuteX(SQLString, False, 200, False, True, 0, Nothing)
				' On a negative result the method returns without reloading, and the insert path
				' never shows the success message.
				If RC < 0 Then Exit Sub
				adcInventorySource.DataSource = SQLLib.UseX("Inventory", " InvType = " & varCallType & " And  InvClass = 2", Nothing, "InvCode", 0, 200, False, 3600)
				
				Exit Sub
			End If
			' Unlike the insert, the update writes blank Tel and Address2 as empty strings, writes
			' the percentages exactly as typed, and keys on the InvCode from the row just read.
			SQLString = "UPDATE Inventory SET "
			SQLString = SQLString & "InvName = '" & Replace(InvName.Text, "'", "''") & "',"
			SQLString = SQLString & "Address = '" & Replace(Address.Text, "'", "''") & "',"
			SQLString = SQLString & "Address2 = '" & Replace(txtAddress2.Text, "'", "''") & "',"
			SQLString = SQLString & "Tel = '" & Replace(txtTel.Text, "'", "''") & "',"
			SQLString = SQLString & "DetailCode = " & DetailValue & ","
			SQLString = SQLString & "SharePer = " & txtSharePer.Text & ","
			SQLString = SQLString & "VisitorPer = " & txtVisitorPer.Text
			SQLString = SQLString & " WHERE InvCode = " & rsI.Rows(0)("InvCode")
			' From here on errors no longer reach EventExitSub, so only the ExecuteX result
			' decides whether to stop.
			On Error Resume Next
			RC = SQLLib.ExecuteX(SQLString, False, 200, False, True, 0, Nothing)
			If RC < 0 Then Exit Sub
			.ResetBindings(False)
		End With
		adcInventorySource.DataSource = SQLLib.UseX("Inventory", " InvType = " & varCallType & " And  InvClass = 2", Nothing, "InvCode", 0, 200, False, 3600)
		Message.Msg("ثبت با موفقیت انجام شد", vbOKOnly)
		Exit Sub
' Tries ADO error handling first, then VB error handling, and only if neither handles the error
' pushes a generic error. It then shows the description and reloads, positioning on the typed
' code.
EventExitSub: 
		If SQLLib.CheckAdoErr(Err, InvC, False) = False Then
			If SQLLib.CheckVBErr(InvC) = False Then
				Call SQLLib.PushErr("CmdSave: Unknown Error! ", InvC)
			End If
		End If
		MsgBox(Err.Description)
		adcInventorySource.DataSource = SQLLib.UseX("Inventory", "InvType = " & varCallType & " And InvClass = 2 ", Nothing, "InvCode", 0, 200, False, 3600)
		adcInventorySource.Position = adcInventorySource.Find("InvCode", InvCode.Text)
	End Sub
	
	Private Sub cmdDel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		
		Dim ts As SqlClient.SqlTransaction
		' The delete runs inside a transaction on Pub1.MyCn. It is committed and the list reloaded
		' only when DeleteF returns True; otherwise it is rolled back.
		If Message.Msg(3, vbYesNo) = vbNo Then Exit Sub
		
		Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
		ts = Pub1.MyCn.BeginTransaction
		'*** Start Using Transaction ***
		If DeleteF(ts) Then
			ts.Commit()
			Message.Msg(4, vbOKOnly)
			adcInventorySource.DataSource = SQLLib.UseX("Inventory", " InvType = " & varCallType & " And InvClass = 2 ", Nothing, "InvCode", 0, 200, False, 3600)
		Else
			ts.Rollback()
			Message.Msg(5, vbOKOnly)
		End If
		'*** End   Using Transaction ***
		
		Me.Cursor = System.Windows.Forms.Cursors.Default
		
		
	End Sub
	
	''' <summary>
	''' Returns True only when ExecuteX gives a non-negative count. Every error path leaves it
	''' False, so the caller rolls back.
	''' </summary>
	Private Function DeleteF(ByVal OwnTrans As System.Data.IDbTransaction) As Boolean
		DeleteF = False
		Dim MyNoCheck As Boolean = True
		On Error GoTo EventExitFunc
		
		Dim rc As Integer = SQLLib.ExecuteX(" Delete FROM Inventory WHERE InvCode = " & InvCode.Text, False, 200, False, True, 0, OwnTrans)
		If rc < 0 Then Exit Function
		DeleteF = True
		Exit Function
		
EventExitFunc: 
		Select Case Err.Number
			' This error code gets its own message, which says the code is already used in the
			' system, in place of the generic error number.
			Case -2147217900
				MyNoCheck = False
				Message.Msg("اين كد در سيستم استفاده شده است", vbOKOnly)
				Exit Function
			Case 3426
			Case Else
				MsgBox(" Error " & Str(Err.Number) & "Occured.")
		End Select
		On Error GoTo 0
		
	End Function
	
	Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click
		' Closes only after the user confirms.
		If Message.Msg(7, vbYesNo) = vbNo Then Exit Sub
		Me.Close()
	End Sub
	
	Private Sub adcInventory_Validate(ByRef Action As Short, ByRef save As Short)
		Select Case Action
			Case 6, 7
				save = -1
			Case Else
				save = False
		End Select
	End Sub
	
	Private Sub Chkchange(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		cmdSave.Enabled = True
	End Sub
	
	''' <summary>
	''' Edits in the extra text boxes re-enable save, as keystrokes do in the other fields.
	''' </summary>
	Private Sub TextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAddress2.TextChanged, txtSharePer.TextChanged, txtTel.TextChanged, txtVisitorPer.TextChanged
		cmdSave.Enabled = True
	End Sub
End Class
