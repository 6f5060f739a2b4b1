' Reverses the posting of a financial year's final ledger documents. On load it checks read access
' and reads the year's last TotalDocNo from A_AccDocLastTotNo into both range boxes. cmdBack
' requires modify access and validates the end number. It then sets AlDocNo and TotalDocNo to zero
' for that year's documents in the range, and reloads the last number. Load only records problems
' in the ExitForm and UnLoadForm flags; the Shown handler reports them and closes the form.
Option Strict Off
Option Explicit On
Imports JMPUB
Imports JMPUB.Pub1
Imports JMPUB.Tools
Imports JMPUB.Message
Friend Class frmTotalDocBack
	Inherits DevExpress.XtraEditors.XtraForm
	''' <summary>
	''' Set when A_AccDocLastTotNo has no row for the current year; Shown and cmdBack then show a
	''' message and close the form.
	''' </summary>
	Dim UnLoadForm As Boolean
	Dim tRSDoc As DataTable
	Dim UserAcR As JMPUB.Pub1.typAccess
	''' <summary>
	''' Set when read access is missing or no posted document is found; Shown then reports a
	''' connection failure and closes the form.
	''' </summary>
	Dim ExitForm As Boolean
	Private Sub frmTotalDocBack_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		 JMPUB.Tools.CFP(Me)
		ExitForm = False
		' IsRead decides whether the form opens at all; IsMod later gates cmdBack.
		UserAcR = JMPUB.UserAccess.AccessRight(MyUserCode, JMPUB.Pub1.modCodes.FormName.frmTotalDocBack)
		If UserAcR.IsRead = False Then
			ExitForm = True
			Exit Sub
		End If
		
		UnLoadForm = False
		
		Dim tAss As DataTable = SQLLib.SelectX("SELECT MAX(FinancYear) FROM A_ACCDOCUMENTS WHERE ALDOCNO > 0 ")
		If tAss.Rows.Count = 0 Then
			MsgBox("سند دائم وجود ندارد", MsgBoxStyle.Critical, "هشدار")
			ExitForm = True
		End If
		
		Year_Renamed.Text = objYear.Financyear
		'=================== Open A_AccDocLastTotNo Table ====================
		tRSDoc = SQLLib.UseX("A_AccDocLastTotNo", " FinancYear = '" & Year_Renamed.Text & "' ")
		If tRSDoc.Rows.Count = 0 Then
			MsgBox("سند دائم وجود ندارد", MsgBoxStyle.Critical, "هشدار")
			UnLoadForm = True
			Exit Sub
		End If
		
		tAss.Dispose()
		' Both boxes start at the last number, so the default range covers only the most recent
		' document.
		FromNo.Text = tRSDoc.Rows(0).Item("TotalDocNo")
		ToNo.Text = FromNo.Text
		
	End Sub
	
	Private Sub frmTotalDocBack_FormClosed(ByVal eventSender As Object, ByVal eventArgs As FormClosedEventArgs) Handles Me.FormClosed
		
	End Sub
	
	Private Sub FromNo_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles FromNo.Enter
		FromNo.SelectAll()
	End Sub
	
	Private Sub FromNo_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles FromNo.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		MoveHandle(KeyCode)
	End Sub
	
	Private Sub cmdBack_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdBack.Click
		Dim Strsql As String
		Dim tRSTmp As DataTable
		Dim Post As String
		Dim Mssg As MsgBoxStyle
		' Taking posted vouchers back out of the books changes them: reading the form is not enough.
		If Not UserAcR.IsMod Then
			eMsg(enmMssg.AccessDenied, MsgBoxStyle.OkOnly)
			Exit Sub
		End If
		' Any runtime error jumps to cmdBack_Err, which shows the error message and then restores
		' the cursor.
		On Error GoTo cmdBack_Err
		
		cmdBack.Cursor = Cursors.WaitCursor
		
		If Len(Trim(ToNo.Text)) = 0 Then
			Msg(" شماره انتها را وارد كنيد")
			ToNo.Focus()
			GoTo cmdBack_End
		End If
		
		If (Not IsNormal(ToNo.Text)) Then
			Msg(" شماره انتها بايد عدد صحيح بزرگتر از صفر باشد")
			ToNo.Focus()
			GoTo cmdBack_End
		End If
		
		' Only ToNo is range-checked here; FromNo comes from the table.
		If Val(ToNo.Text) < 1 Or Val(ToNo.Text) > 9999 Then
			Msg("شماره ابتدا معتبر نيست")
			ToNo.Focus()
			GoTo cmdBack_End
		End If
		
		' FromNo is the upper bound and ToNo the lower. For example, FromNo 120 with ToNo 130 is
		' rejected, while ToNo 100 is accepted.
		If Val(FromNo.Text) < Val(ToNo.Text) Then
			Msg("شماره انتها بايد كوچكتر از شماره ابتدا باشد")
			ToNo.Focus()
			GoTo cmdBack_End
		End If
		
		Strsql = " Update A_AccDocuments set AlDocNo = 0 , TotalDocNo = 0 "
		' BETWEEN includes both ends, so ToNo 100 and FromNo 120 reset the 21 numbers from 100 to
		' 120 inclusive.
		Strsql = Strsql & " Where FinancYear = '" & Year_Renamed.Text & "' AND  TotalDocNo Between " & CInt(Val(ToNo.Text))
		Strsql = Strsql & " And  " & FromNo.Text
		
		Debug.Print(Strsql)
		
		' A non-negative result from ExecuteX is treated as success and triggers the confirmation.
		If SQLLib.ExecuteX(Strsql, True) >= 0 Then
			cmdBack.Cursor = Cursors.Default
			Msg(".برگشت دفاتر با موفقيت انجام شد")
		End If
		
		tRSTmp = SQLLib.SelectX("SELECT MAX(FinancYear) FROM A_ACCDOCUMENTS WHERE ALDOCNO > 0 ")
		
		If tRSTmp.Rows.Count = 0 Then
			MsgBox("سند دائم وجود ندارد", MsgBoxStyle.Critical, "هشدار")
			ExitForm = True
		End If
		
		' The last number is re-read after the reset, so the boxes show the new highest remaining
		' TotalDocNo for the next reversal.
		Year_Renamed.Text = objYear.Financyear
		'=================== Open A_AccDocLastTotNo Table ====================
		tRSDoc = SQLLib.UseX("A_AccDocLastTotNo", " FinancYear = '" & Year_Renamed.Text & "' ")
		If tRSDoc.Rows.Count = 0 Then
			MsgBox("سند دائم وجود ندارد", MsgBoxStyle.Critical, "هشدار")
			UnLoadForm = True
			Me.Close()
			GoTo cmdBack_End
		End If
		
		tRSTmp.Dispose()
		FromNo.Text = tRSDoc.Rows(0).Item("TotalDocNo")
		ToNo.Text = FromNo.Text
		
		If UnLoadForm Then
			MsgBox(".دفتر قانوني موجود نيست", MsgBoxStyle.Critical, "هشدار")
			Me.Close()
		End If
cmdBack_End: 
		cmdBack.Cursor = Cursors.Default
		Exit Sub
		
cmdBack_Err: 
		MsgBox(Err.Description, MsgBoxStyle.Critical, "هشدار")
		' Resume clears the error and jumps to cmdBack_End, so the cursor is restored on both the
		' error path and the normal path.
		Resume cmdBack_End
	End Sub
	
	Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click
		Me.Close()
	End Sub
	
	Private Sub frmTotalDocBack_Shown(sender As Object, e As EventArgs) Handles Me.Shown
		' The flags checked here were set during Load, which only records problems and leaves
		' showing them and closing the form to this handler.
		If ExitForm = True Then
			eMsg(JMPUB.Message.enmMssg.ConectionFail)
			Me.Close()
			Exit Sub
		End If
		
		If UnLoadForm = True Then
			MsgBox(".دفتر قانوني موجود نيست", MsgBoxStyle.Critical, "هشدار")
			Me.Close()
			Exit Sub
		End If
	End Sub
End Class
