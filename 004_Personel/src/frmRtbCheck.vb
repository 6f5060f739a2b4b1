' Lists personnel from the database function P_fnRtbCheck for a chosen date and number, and lets
' the user tick rows in fgList and issue one stored-procedure order for each ticked row. Load
' fills the order header fields from the first rows of P_IncOrder and P_Constant. The Validating
' handlers reject malformed dates. Saving runs Check_Data_On_Form, then Sodor_Ahkam_Pishnevis
' inside one transaction, then reloads the grid through Recovery_Form. The save button stays
' disabled until the recovery button is pressed.
Imports JMPUB
Imports JMPUB.Pub1
Imports JMPUB.Tools
Imports JMPUB.SQLLib
Imports JMPUB.UserAccess
Imports JMPUB.Message
Imports JMPUB.mduRS
Imports C1.Win.C1FlexGrid
Imports C1.Win.C1FlexGrid.Classic
Partial Friend Class frmRtbCheck
	Inherits DevExpress.XtraEditors.XtraForm
	''' <summary>
	''' Access rights fetched in Load for code 826.
	''' </summary>
	Dim UserAcR As typAccess
	''' <summary>
	''' Column indexes of fgList. The grid code below uses the same numbers as literals.
	''' </summary>
	Const clIsSelected As Short = 0
	Const clPcode As Short = 1
	Const clFname As Short = 2
	Const clLname As Short = 3
	Const clExpLevel As Short = 4
	Const clRtbDate As Short = 5
	Const clOverMonthSaved As Short = 6
	Const clOverMonthNow As Short = 7

	''' <summary>
	''' An untouched mask is accepted so the field may stay blank. Otherwise a negative DtoN result
	''' marks the date invalid, and Cancel keeps focus in the box.
	''' </summary>
	Private Sub ActDate_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles ActDate.Validating
		Dim Cancel As Boolean = eventArgs.Cancel
		If ActDate.Text = "____/__/__" Then
			Exit Sub
		End If
		If DateConvert.DtoN(ActDate.Text) < 0 Then
			Cancel = True
			MsgBox("!!!.اشکال در ورود تاريخ اجرا", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight)
		End If
		eventArgs.Cancel = Cancel
	End Sub

	Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
		' Command1 is a control array, and the sender's index chooses the action.
		Dim Index As Short = Command1.GetIndex(eventSender)
		Dim J As Integer
		Select Case Index
			Case 0
				' Exit
				Me.Close()
			Case 1
				If Not Check_Data_On_Form() Then Exit Sub
				Call Sodor_Ahkam_Pishnevis()
				' The button stays disabled until Index 2 re-enables it, so a second click cannot
				' post the same ticked rows again.
				Command1(1).Enabled = False 'جلوگيري از جمع شدن رکوردها
				Call Recovery_Form()
			Case 2
				' Recovery
				Command1(1).Enabled = True 'سبز کردن دکه انتخاب کنند
				Call Recovery_Form()
			Case 3	'Select All
				' The caption doubles as toggle state. One caption ticks every data row from row 1
				' (row 0 is the header), the other clears them, and each run swaps the caption.
				If Command1(3).Text = "x" Then
					For J = 1 To fgList.Rows - 1
						fgList.set_TextMatrix(J, 0, 1)
					Next
					Command1(3).Text = "¨"

				ElseIf Command1(3).Text = "¨" Then
					For J = 1 To fgList.Rows - 1
						fgList.set_TextMatrix(J, 0, 0)
					Next
					Command1(3).Text = "x"
				Else
				End If
		End Select
	End Sub
	Private Sub Recovery_Form()
		' Rows = 1 keeps only the header before refilling the grid. Val turns an empty Text1 into
		' 0; for example "48" is passed as 48.
		fgList.Rows = 1
		Dim Srch As String
		Srch = "select * from dbo.P_fnRtbCheck(" & DateConvert.DtoN(Maskedbox1.Text) & "," & Val(Text1.Text) & ") order by Pcode"
		ReportFGOLE(Srch, fgList, "", False, False, False, -1, 1, Nothing, "")
	End Sub

	''' <summary>
	''' Same rule as ActDate_Validating, applied to the expiry date.
	''' </summary>
	Private Sub ExpireDateStr_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles ExpireDateStr.Validating
		Dim Cancel As Boolean = eventArgs.Cancel
		If ExpireDateStr.Text = "____/__/__" Then
			Exit Sub
		End If
		If DateConvert.DtoN(ExpireDateStr.Text) < 0 Then
			Cancel = True
			MsgBox("!!!.اشکال در ورود تاريخ انقضاء", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight)
		End If
		eventArgs.Cancel = Cancel
	End Sub

	Private Sub fgList_BeforeEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles fgList.BeforeEdit
		' Only column 0, the selection tick, can be edited.
		If e.Col <> 0 Then e.Cancel = True
	End Sub

	Private Sub frmRtbCheck_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		If KeyCode = System.Windows.Forms.Keys.Enter Then
			' Enter moves focus to the next control, like Tab.
			SendKeys.Send("{TAB}")
		End If
	End Sub

	Private Sub frmRtbCheck_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Dim RS, Rso, RSU As DataTable
		Dim ActiveDelay As Short
		Call CntFrm(Me)
		Text1.Text = ""
		Maskedbox1.Text = curDate
		' The second argument of P_fnRtbCheck defaults to 48.
		Text1.Text = "48"
		' From here on, load errors are skipped. For example, an empty P_Constant result leaves
		' Yeeaar unchanged.
		On Error Resume Next

		UserAcR = AccessRight(MyUserCode, objConnect.SystemCode, 826)
		Call CntFrm(Me)
		RS = UseX("P_Constant", "", Nothing, "", 0, 200, False, 3600)
		Yeeaar.Text = RS.Rows(0)("CYear")

		'**************** خواندن اطلاعات احکام مازاد مزايا **********
		Rso = UseX("P_IncOrder", "", Nothing, "", 0, 200, False, 3600)

		' A nonzero row count counts as True, and only the first row is used.
		If Rso.Rows.Count Then
			With Rso
				OrderNo.Text = .Rows(0)("OrderNo")
				' Format pads the month, so 3 becomes "03" and the text matches the yyyy/mm
				' slicing in Sodor_Ahkam_Pishnevis.
				CalcDate.Text = .Rows(0)("calcyear") & "/" & Format(.Rows(0)("CalcMonth"), "00")
				ActDate.Text = DateConvert.NtoD(.Rows(0)("ActDate"))
				ExpireDateStr.Text = .Rows(0)("ExpireDateStr")
				OrderDate.Text = DateConvert.NtoD(.Rows(0)("OrderDate"))
				If .Rows(0)("AutoDelay") = 1 Then
					AutoDelay.CheckState = System.Windows.Forms.CheckState.Checked
				Else
					AutoDelay.CheckState = System.Windows.Forms.CheckState.Unchecked
				End If
			End With
		End If
		Rso.Dispose()
		OrderType.DataSource = UseX(" P_Base ", " BaseType=2 ", Nothing, "", 0, 200, False, 3600)
		RSU = UseX("P_Constant", "", Nothing, "", 0, 200, False, 3600)
		ActiveDelay = 0
		If RSU.Rows.Count Then
			ActiveDelay = RSU.Rows(0)("ActiveDelay")
		End If
		' AutoDelay and its label are hidden when ActiveDelay is 0 or P_Constant returns no row.
		If ActiveDelay = 0 Then
			AutoDelay.Visible = False
			Label1(9).Visible = False
		End If
		RSU.Dispose()
	End Sub

	''' <summary>
	''' Same rule as ActDate_Validating, applied to the calculation date that also feeds
	''' Recovery_Form.
	''' </summary>
	Private Sub Maskedbox1_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles Maskedbox1.Validating
		Dim Cancel As Boolean = eventArgs.Cancel
		If Maskedbox1.Text = "____/__/__" Then
			Exit Sub
		End If
		If DateConvert.DtoN(Maskedbox1.Text) < 0 Then
			Cancel = True
			MsgBox("!!!.اشکال در ورود تاريخ محاسبه", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight)
		End If
		eventArgs.Cancel = Cancel
	End Sub

	''' <summary>
	''' Same rule as ActDate_Validating, applied to the order date.
	''' </summary>
	Private Sub OrderDate_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles OrderDate.Validating
		Dim Cancel As Boolean = eventArgs.Cancel
		If OrderDate.Text = "____/__/__" Then
			Exit Sub
		End If
		If DateConvert.DtoN(OrderDate.Text) < 0 Then
			Cancel = True
			MsgBox("!!!.اشکال در ورود تاريخ حکم", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight)
		End If
		eventArgs.Cancel = Cancel
	End Sub

	Private Sub Text1_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Text1.KeyPress
		Dim KeyAscii As Short = AscW(eventArgs.KeyChar)
		' Enter passes through unchanged. Other keys go through PrgKeyPress in numeric mode, and a
		' result of 0 swallows the key.
		If KeyAscii = 13 Then
			Exit Sub
		Else
			Call PrgKeyPress(KeyAscii, KeyMode.Numeric)
		End If
		eventArgs.KeyChar = ChrW(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	Private Sub Sodor_Ahkam_Pishnevis()
		On Error GoTo err_Renamed
		Dim RegSQL As String
		Dim ErrNo As Short
		Dim IsRollBack As Boolean = True
		Dim I As Integer
		Dim MyTrans As SqlClient.SqlTransaction
		' All ticked rows share this transaction, so either every order is posted or none is.
		MyTrans = MyCn.BeginTransaction()
		For I = 1 To fgList.Rows - 1
			If CBool(fgList(I, 0)) Then 'پرسنل فعال ترفيع رتبه بايد انتخاب شده باشند

				' The second argument is column 7 minus column 6; for example 5 and 3 give 2.
				' Quotes in OrderNo and the description are doubled. CalcDate "yyyy/07" splits
				' into the year and month 7. CheckState sends 1 or 0. A blank expiry mask sends
				' Null in both its text and numeric forms.
				RegSQL = " P_spIncOrderRotbeh " & fgList.get_TextMatrix(I, 1) & " ," & Val(fgList.get_TextMatrix(I, 7)) - Val(fgList.get_TextMatrix(I, 6)) & " ," & DateConvert.DtoN(Maskedbox1.Text) & ",'" & Replace(OrderNo.Text, "'", "''") & "'," & OrderType.SelectedValue _
																& " ," & DateConvert.DtoN(OrderDate.Text) & ",'" & OrderDate.Text & "'" _
																& "," & DateConvert.DtoN(ActDate.Text) & ",'" & ActDate.Text & "'" _
																& "," & Val(Mid$(CalcDate.Text, 1, 4)) & "," & Val(Mid$(CalcDate.Text, 6, 2)) & " " _
																& "," & AutoDelay.CheckState & "," & IIf(ExpireDateStr.Text = "____/__/__", "Null", "'" & ExpireDateStr.Text & "'") & " " _
																& "," & IIf(ExpireDateStr.Text = "____/__/__", "Null", DateConvert.DtoN(ExpireDateStr.Text)) & " " _
																& ",'" & Replace(txtOrderDesc.Text, "'", "''") & "'"
				ExecuteX(RegSQL, False, 200, False, True, 0, MyTrans)
			End If
		Next I
		' Commit runs only after every row succeeded. Clearing IsRollBack stops the handler from
		' rolling back a committed transaction.
		MyTrans.Commit()
		IsRollBack = False
		MsgBox(".اطلاعات ثبت گرديد", MsgBoxStyle.MsgBoxRight)
		Exit Sub
' Errors are classified, the transaction is rolled back at most once, the messages are queued and
' shown, and the cursor is reset.
err_Renamed:
		If Not CheckAdoErr(Err, ErrNo, False) Then
			If Not CheckVBErr(ErrNo) Then
				PushErr("CmdSave: Unknown Error! ", ErrNo)
			End If
		End If
		If IsRollBack Then
			MyTrans.Rollback()
			IsRollBack = False
		End If
		PushErr("CmdSave: Can't Complete The Operations!", ErrNo)
		Call QueryErrors(False)
		Me.Cursor = System.Windows.Forms.Cursors.Default
	End Sub
	''' <summary>
	''' Checks run in order and stop at the first failure, showing one message. The function returns
	''' True only when all checks pass. Expiry may be blank. The calculation month is validated by
	''' appending "/01" to make a full date.
	''' </summary>
	Private Function Check_Data_On_Form() As Boolean
		Dim MsgText As String
		Dim Style As MsgBoxStyle
		Check_Data_On_Form = True

		If JMPUB.DateConvert.DtoN(ActDate.Text) < 0 Then
			Check_Data_On_Form = False
			MsgText = ".تاريخ اجراء حکم اشتباه است"
			Style = MsgBoxStyle.OkOnly
			Call Msg(MsgText, Style)
		ElseIf JMPUB.DateConvert.DtoN(OrderDate.Text) < 0 Then
			Check_Data_On_Form = False
			MsgText = ".تاريخ حکم اشتباه است"
			Style = MsgBoxStyle.OkOnly
			Call Msg(MsgText, Style)
		ElseIf ExpireDateStr.Text <> "____/__/__" And JMPUB.DateConvert.DtoN(ExpireDateStr.Text) < 0 Then
			Check_Data_On_Form = False
			MsgText = ".تاريخ انقضاء اشتباه است"
			Style = MsgBoxStyle.OkOnly
			Call Msg(MsgText, Style)
		ElseIf CalcDate.Text = "____/__" Then
			Check_Data_On_Form = False
			MsgText = ".ماه محاسبه ميبايست وارد شود"
			Style = MsgBoxStyle.OkOnly
			Call Msg(MsgText, Style)
		ElseIf CalcDate.Text <> "____/__" And JMPUB.DateConvert.DtoN(CalcDate.Text & "/01") < 0 Then
			Check_Data_On_Form = False
			MsgText = ".ماه محاسبه اشتباه است"
			Style = MsgBoxStyle.OkOnly
			Call Msg(MsgText, Style)
		ElseIf OrderType.Text = "" Then
			Check_Data_On_Form = False
			MsgText = ".نوع حکم را ميبايست انتخاب کنيد"
			Style = MsgBoxStyle.OkOnly
			Call Msg(MsgText, Style)
		End If
	End Function

End Class
