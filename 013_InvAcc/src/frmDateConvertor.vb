''' <summary>
''' Converts the date typed in the masked box maskDate between the two calendars picked by the
''' optLan option buttons, using database queries and JMPUB.DateConvert helpers. On validation the
''' text is converted into the calendar of the button that is not checked; ENControl or FAControl
''' first checks the month and day ranges. When the text was rewritten, the checked state of the two
''' buttons is swapped. Two fields coordinate this: Changed records whether a conversion happened,
''' and flag makes ConvertTo ignore the CheckedChanged events that the swap raises. Both fields must
''' be False when validation starts for a conversion to run.
''' </summary>
Friend Class frmDateConvertor
	Inherits DevExpress.XtraEditors.XtraForm
	''' <summary>
	''' While True, ConvertTo returns before converting anything.
	''' </summary>
	Dim flag As Boolean
	''' <summary>
	''' Set only by ConvertTo after it rewrites the text; maskDate_Validating clears it first and
	''' swaps the buttons only when it ends True.
	''' </summary>
	Dim Changed As Boolean

	Private Sub frmDateConvertor_Load(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles MyBase.Load
		maskDate.Text = JMPUB.DateConvert.sdate()
		' Cleared here so that the first validation is not skipped by ConvertTo's early exit.
		flag = False
	End Sub

	Private Sub maskDate_Enter(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles maskDate.Enter
		flag = False
	End Sub

	Private Sub maskDate_KeyPress(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles maskDate.KeyPress
		Dim KeyAscii As Short = AscW(eventArgs.KeyChar)
		JMPUB.Tools.PrgKeyPress(KeyAscii)
		eventArgs.KeyChar = ChrW(KeyAscii)
		' When JMPUB.Tools.PrgKeyPress hands back key code 0, the keystroke is marked handled and
		' never reaches the box.
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	Private Sub maskDate_Leave(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles maskDate.Leave
		' Focus is put back on the box each time it is left.
		Call maskDate.Focus()
	End Sub

	Private Sub maskDate_Validating(ByVal eventSender As Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles maskDate.Validating
		' The Cancel flag is read here and written back unchanged, so this handler never blocks
		' validation.
		Dim Cancel As Boolean = eventArgs.Cancel
		Changed = False
		If optLan.Item(0).Checked = True Then
			Call ConvertTo(1)
			' Setting flag after the conversion makes the CheckedChanged events raised by the swap
			' below return from ConvertTo without converting again. If nothing changed, flag stays
			' True until maskDate_Enter clears it.
			flag = True
		Else
			Call ConvertTo(0)
			flag = True
		End If
		If Changed = True Then
			Dim tmp As Boolean = optLan.Item(0).Checked
			optLan.Item(0).Checked = optLan.Item(1).Checked
			optLan.Item(1).Checked = tmp
			flag = False
		End If
		eventArgs.Cancel = Cancel
	End Sub

	Private Sub optLan_CheckedChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles optLan.CheckedChanged
		If eventSender.Checked Then ConvertTo(optLan.GetIndex(eventSender))
	End Sub

	' Converts the text into the calendar of button Index; maskDate_Validating calls it for the button not yet checked.
	Private Sub ConvertTo(ByVal Index As Short)
			If flag = True Then Exit Sub
			' A mask with no digits counts as empty. The method returns without setting Changed,
			' so the buttons are not swapped.
			If maskDate.Text = "____/__/__" Then
				MsgBox("لطفا تاريخ را وارد کنيد")
				Exit Sub
			End If
			If Index = 0 Then
				If ENControl(maskDate.Text) = True Then
					maskDate.Text = ConvertDateToFarsi_T("EN", maskDate.Text)
					Changed = True
				End If
			Else
				If FAControl(maskDate.Text) = True Then
					maskDate.Text = ConvertDateToEnglish_T("FA", JMPUB.DateConvert.DtoN(maskDate.Text))
					Changed = True
				End If
			End If
	End Sub
	Function ConvertDateToFarsi_T(ByRef Language_ As String, ByRef strDate_ As String) As String
		If strDate_ = "" Or strDate_ = "____/__/__" Or strDate_ = "13__/__/__" Then
			ConvertDateToFarsi_T = "____/__/__"
		ElseIf Language_ = "FA" Then
			ConvertDateToFarsi_T = strDate_
		Else
			Dim FromDate As String
			Dim X As DataTable
			' Counts the days from 2002/08/25 to the input and adds 11481 before calling dbo.ntod.
			' For example, 2002/08/26 gives 1 + 11481 = 11482.
			FromDate = "select dbo.ntod(datediff(day ,  '" & "2002/08/25" & "' ,  '" & Replace(strDate_, "'", "''") & "'   )+11481) as X"
			X = JMPUB.SQLLib.SelectX(FromDate, Nothing, "", True, 16, 200, False, False, 3600)
			If JMPUB.SQLLib.SqlError Then
				MsgBox("تاريخ نامعتبر است", MsgBoxStyle.Exclamation)
				ConvertDateToFarsi_T = "____/__/__"
			Else
				' If the query returns no rows, the return value is left unassigned.
				If X.Rows.Count > 0 Then ConvertDateToFarsi_T = Trim(X.Rows(0).Item("X"))
				X.Dispose()
			End If
		End If
	End Function
	Function ConvertDateToEnglish_T(ByRef Language_ As String, ByRef strDblDate_ As Double) As String
		If strDblDate_ <= 0 Then
			MsgBox("تاريخ نامعتبر است", MsgBoxStyle.Exclamation)
			ConvertDateToEnglish_T = "____/__/__"
		ElseIf Language_ = "FA" Then
			Dim X As DataTable
			Dim SQLStr As String

			' Reverses the offset used in ConvertDateToFarsi_T: 11482 - 11481 = 1 day after
			' 2002/08/25, which gives 2002/08/26. Each of the three parts is selected separately,
			' and month and day pass through mduParameter.Doublex.
			SQLStr = "select datepart(year,(DATEADD(day," & CStr(strDblDate_) & " -11481,'" & "2002/08/25" & "'))) as Y, "
			SQLStr = SQLStr & "datepart(month,(DATEADD(day, " & CStr(strDblDate_) & " -11481,'" & "2002/08/25" & "'))) as M, "
			SQLStr = SQLStr & "datepart(day,(DATEADD(day, " & CStr(strDblDate_) & " -11481,'" & "2002/08/25" & "'))) as D"

			X = JMPUB.SQLLib.SelectX(SQLStr, Nothing, "", True, 0, 200, False, False, 3600)
			If JMPUB.SQLLib.SqlError Then
				MsgBox("تاريخ نامعتبر است", MsgBoxStyle.Exclamation)
				ConvertDateToEnglish_T = "____/__/__"
			Else
				If X.Rows.Count > 0 Then
					ConvertDateToEnglish_T = Trim(X.Rows(0).Item("Y")) & "/" & mduParameter.Doublex(X.Rows(0).Item("M")) & "/" & mduParameter.Doublex(X.Rows(0).Item("d"))
				End If
				X.Dispose()
			End If
		Else
			ConvertDateToEnglish_T = JMPUB.DateConvert.NtoD(CInt(strDblDate_))
		End If
	End Function
	Function ENControl(ByRef Date_ As String) As Boolean
		' Reads the year from characters 1 to 4, the month from 6 to 7 and the day from 9 on, then
		' packs them into one number. For example, 2002/08/24 gives 20020824, which is below
		' 20020825 and is rejected.
		If Val(Mid(Date_, 1, 4)) * 10000 + Val(Mid(Date_, 6, 2)) * 100 + Val(Mid(Date_, 9)) < 20020825 Then
			MsgBox("تاريخ بايد بزرگتر از 2002/08/25 باشد")
			ENControl = False
			Exit Function
		End If
		If Val(Mid(Date_, 6, 2)) > 12 Then
			MsgBox("ماه نادرست است")
			ENControl = False
			Exit Function
		End If
		Select Case Val(Mid(Date_, 6, 2))
			Case 1, 3, 5, 7, 8, 10, 12
				If Val(Mid(Date_, 9)) > 31 Then GoTo error1Label
			Case 2
				' February accepts up to 29 days whatever the year.
				If Val(Mid(Date_, 9)) > 29 Then GoTo error1Label
			Case 4, 6, 9, 11
				If Val(Mid(Date_, 9)) > 30 Then GoTo error1Label
		End Select
		ENControl = True
		Exit Function
error1Label:
		MsgBox("روز نادرست است")
		ENControl = False
	End Function
	Function FAControl(ByRef Date_ As String) As Boolean
		If Val(Mid(Date_, 6, 2)) > 12 Then
			MsgBox("ماه نادرست است")
			FAControl = False
			Exit Function
		End If
		Select Case Val(Mid(Date_, 6, 2))
			' The first six months allow 31 days and the last six allow 30; no lower bound on
			' month or day is checked.
			Case 1, 2, 3, 4, 5, 6
				If Val(Mid(Date_, 9)) > 31 Then GoTo error1Label
			Case 7, 8, 9, 10, 11, 12
				If Val(Mid(Date_, 9)) > 30 Then GoTo error1Label
		End Select
		FAControl = True
		Exit Function
error1Label:
		MsgBox("روز نادرست است")
		FAControl = False
	End Function
	Private Sub _optLan_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _optLan_0.CheckedChanged

	End Sub
	Private Sub _optLan_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _optLan_1.CheckedChanged

	End Sub
End Class
