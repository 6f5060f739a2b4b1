' Computes a monthly salary advance for a chosen year and month by running the PF75_P1 procedure
' inside a transaction. On load the form reads the first row of P_Constant (advance percent,
' document flag, default accounts) and fills the twelve Persian calendar months. On activation it
' either hides the accounting frame or fills the debit and credit account codes from those
' constants. IsAstDet and Detail_valid check account codes against the account identity tables.
' The save handler refuses a month already in P_fish or P_Advance, checks accounts only when
' documents are made, and then commits or rolls back according to SQLLib.SqlError.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Imports JMPUB
Friend Class frmAdvance
	Inherits DevExpress.XtraEditors.XtraForm
	Dim rsConst As DataTable
	Dim ISDoc_ As Short
	Dim cond As String
	Public RepNo As Short
	Dim UserAcR As typAccess
	''' <summary>
	''' Assigning the credit account text to an Integer uses an implicit conversion, so non-numeric
	''' or empty text raises an exception. When IsAstDet returns -1 the user is warned and the
	''' result is False. When it returns 1 the detail field is prefilled from the constants, enabled
	''' and focused. When it returns 0 the detail field is set to "0" and disabled.
	''' </summary>
	Function AstAccCred_valid() As Boolean
		Dim I As Integer
		Dim AstAcc As Integer
		Dim temp As Short
		I = AstAccCred.Text
		AstAcc = I
		
		temp = IsAstDet(AstAcc)
		If temp < 0 Then
			Message.Msg("حساب معين صحيح نيست ")
			AstAccCred_valid = False
		Else
			AstAccCred_valid = True
			If temp = 1 Then
				DetailAccCred.Text = rsConst.Rows(0).Item("DetailCredAdvance")
				DetailAccCred.Enabled = True
				DetailAccCred.Focus()
				
			Else
				DetailAccCred.Text = "0"
				DetailAccCred.Enabled = False
			End If
		End If
		
	End Function
	
	''' <summary>
	''' The Boolean result is discarded, so leaving the field only enables, disables or prefills the
	''' detail account; it never blocks focus.
	''' </summary>
	Private Sub AstAccCred_Leave(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles AstAccCred.Leave
		Dim temp As Boolean
		temp = AstAccCred_valid()
	End Sub
	
	Private Sub frmAdvance_Activated(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Me.Activated
		Dim temp As Short
		Dim AstAcc As Integer
		If rsConst.Rows(0).Item("IsAdvanceAfterLoan") Then
			IsAfterLoan.CheckState = System.Windows.Forms.CheckState.Checked
		Else
			IsAfterLoan.CheckState = System.Windows.Forms.CheckState.Unchecked
		End If
		' Activated fires again each time the form regains focus. The Frame2.Visible test makes
		' the frame hide and the shrinking of Frame3 and the form happen only once.
		If ISDoc_ = 0 And Frame2.Visible Then
			Label1(3).Visible = False
			Label1(4).Visible = False
			Label1(5).Visible = False
			AstAccCred.Text = "0"
			DetailAccCred.Text = "0"
			Frame2.Visible = False
			' Frame3 moves up by the height of the hidden frame, converted through twips for the
			' compatibility layer.
			Frame3.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Frame3.Top) - VB6.PixelsToTwipsY(Frame2.Height))
			Me.Height = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.Height) - VB6.PixelsToTwipsY(Frame2.Height))
		Else
			AstAccDebt.Text = rsConst.Rows(0).Item("AstAdvance")
			AstAcc = Val(AstAccDebt.Text)
			temp = IsAstDet(AstAcc)
			If temp = 1 Then
				Text2.Text = "كاركنان"
			Else
				Text2.Text = "0"
			End If
			AstAccCred.Text = Tools.NullCheck(rsConst.Rows(0).Item("AstCredAdvance"), "")
			
			' This repeats the detail rule of AstAccCred_valid without moving focus.
			AstAcc = AstAccCred.Text
			temp = IsAstDet(AstAcc)
			If temp = 1 Then
				DetailAccCred.Text = rsConst.Rows(0).Item("DetailCredAdvance")
			Else
				DetailAccCred.Text = "0"
				DetailAccCred.Enabled = False
			End If
		End If
		
	End Sub
	
	Private Sub frmAdvance_KeyDown(ByVal eventSender As Object, ByVal eventArgs As KeyEventArgs) Handles Me.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		
		Call Tools.MoveHandle(KeyCode)
	End Sub
	
	Private Sub frmAdvance_Load(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles MyBase.Load
		Call Tools.CntFrm(Me)
		' UserAcR is read once here; m_Save_Click checks its IsWrite flag before doing anything.
		UserAcR = UserAccess.AccessRight(MyUserCode, objConnect.SystemCode, 809)
		
		' Every handler reads Rows(0) of this table, so the constants table must hold at least one
		' row.
		rsConst = SQLLib.UseX("P_Constant")
		Text1.Text = rsConst.Rows(0).Item("AdvancePercent")
		' A nonzero value keeps the account frame and turns on account validation when saving.
		ISDoc_ = rsConst.Rows(0).Item("IsAdvandeMakeDoc")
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
		
		yeeaar.Text = CurYear
		' Month numbers are SelectedIndex + 1, so the first item, index 0, is month 1.
		Moonth.SelectedIndex = 0
	End Sub
	
	Private Sub m_exit_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles m_exit.Click
		Me.Close()
	End Sub
	
	Private Sub m_Save_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles m_save.Click
		Dim temp As String
		Dim rs As DataTable
		Dim Status As Short
		Dim tRS As DataTable
		Dim Trans As System.Data.SqlClient.SqlTransaction
		
		If Not UserAcR.IsWrite Then
			Message.Msg("شما اجازه محاسبه مساعده را نداريد")
			Exit Sub
		End If
		
		' Str puts a leading space before positive numbers. For year 1400 and the third month the
		' filter reads "Yeeaar = 1400 And Moonth = 3".
		rs = SQLLib.UseX("P_fish", "  Yeeaar = " & Str(Val(yeeaar.Text)) & " And Moonth = " & Str(Moonth.SelectedIndex + 1))
		If rs.Rows.Count > 0 Then
			If Not IsDBNull(rs.Rows(0).Item("Moonth")) Then
				Message.Msg("  حقوق ماه " & rs.Rows(0).Item("yeeaar") & "/" & rs.Rows(0).Item("Moonth") & "  محاسبه شده است ")
				Exit Sub
			End If
		End If
		rs = SQLLib.UseX("P_Advance", "  Yeeaar = " & Str(Val(yeeaar.Text)) & " And Moonth = " & Str(Moonth.SelectedIndex + 1))
		If rs.Rows.Count > 0 Then
			If Not IsDBNull(rs.Rows(0).Item("Moonth")) Then
				Message.Msg("  مساعده  ماه " & rs.Rows(0).Item("yeeaar") & "/" & rs.Rows(0).Item("Moonth") & "  محاسبه شده است ")
				Exit Sub
			End If
		End If
		If ISDoc_ <> 0 Then
			If Len(Trim(AstAccCred.Text)) = 0 Then
				MsgBox("حساب معين را مشخص كنيد")
				AstAccCred.Focus()
				Exit Sub
			End If
		End If
		' A detailed account (Status 1) needs a nonzero detail code that exists in
		' A_DetailAccIdent. Any other account must leave the detail code empty or "0".
		If ISDoc_ <> 0 Then
			Status = IsAstDet(CInt(AstAccCred.Text))
			If Status < 0 Then
				MsgBox("حساب معين صحيح نيست")
				AstAccCred.Focus()
				Exit Sub
			Else
				If Status = 1 Then
					If Len(Trim(DetailAccCred.Text)) = 0 OrElse CDbl(DetailAccCred.Text) = 0 Then
						MsgBox("حساب تفصيل را مشخص كنيد")
						DetailAccCred.Focus()
						Exit Sub
					End If
					If Detail_valid(CInt(DetailAccCred.Text)) = False Then
						MsgBox("حساب تفصيل صحيح نيست")
						DetailAccCred.Focus()
						Exit Sub
					End If
				Else
					If Len(Trim(DetailAccCred.Text)) <> 0 And DetailAccCred.Text <> "0" Then
						MsgBox("حساب معين تفصيل پذير نيست")
						DetailAccCred.Focus()
						Exit Sub
					End If
				End If
			End If
		End If
		
		Me.Cursor = Cursors.WaitCursor
		Trans = MyCn.BeginTransaction()
		' The arguments are year, month, credit account, detail account, percent and the
		' after-loan flag (CheckState gives 1 when checked and 0 when unchecked). Val turns empty
		' text into 0.
		temp = "PF75_P1   " & Str(Val(yeeaar.Text)) & " , " & Str(Moonth.SelectedIndex + 1) & " , " & Str(Val(AstAccCred.Text)) & " , " & Str(Val(DetailAccCred.Text)) & " , " & Str(Val(Text1.Text)) & " , " & Str(IsAfterLoan.CheckState)
		tRS = SQLLib.SelectX(temp, Trans, "", True, 0, 200, False, False, 3600)
		' A negative SqlError rolls back everything the procedure did in the transaction.
		If SQLLib.SqlError < 0 Then
			Trans.Rollback()
			MsgBox("محاسبه ناموفق بود")
		Else
			Trans.Commit()
			MsgBox("محاسبه با موفقيت انجام شد")
		End If
		
		Me.Cursor = Cursors.Default
		' Save is disabled after both success and failure, so another run needs the form to be
		' reopened.
		m_save.Enabled = False
		
	End Sub
	''' <summary>
	''' Returns 1 when the account's AccCondition is 0 (the account takes a detail code), 0 for any
	''' other condition, and -1 when no row matches the code.
	''' </summary>
	Function IsAstDet(ByRef AstAcc As Integer) As Short
		Dim temp As String
		Dim rs As DataTable
		temp = "A_AstAccIdent"
		rs = SQLLib.UseX(temp, " AstAccCode = " & CStr(AstAcc))
		If rs.Rows.Count > 0 Then
			If rs.Rows(0).Item("AccCondition") = 0 Then
				
				IsAstDet = 1
			Else
				IsAstDet = 0
			End If
		Else
			IsAstDet = -1
		End If
	End Function
	Function Detail_valid(ByRef DetAcc As Integer) As Boolean
		Dim temp As String
		Dim rs As DataTable
		temp = "A_DetailAccIdent"
		rs = SQLLib.UseX(temp, " DetailAccCode = " & CStr(DetAcc))
		If rs.Rows.Count > 0 Then
			
			Detail_valid = True
		Else
			
			Detail_valid = False
		End If
	End Function
	
	''' <summary>
	''' Turning KeyPreview off stops the form's KeyDown handler from passing keys to MoveHandle
	''' while the month list is focused. Enter in the list then moves focus to the save button.
	''' </summary>
	Private Sub Moonth_Enter(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Moonth.Enter
		Me.KeyPreview = False
	End Sub
	
	Private Sub Moonth_KeyDown(ByVal eventSender As Object, ByVal eventArgs As KeyEventArgs) Handles Moonth.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000

		If KeyCode = System.Windows.Forms.Keys.Enter Then
			m_save.Focus()
		End If
	End Sub
	
	Private Sub Moonth_Leave(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Moonth.Leave
		' Form-level key handling comes back once focus leaves the month list.
		Me.KeyPreview = True
	End Sub
End Class
