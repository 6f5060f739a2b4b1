' Deletes the advance payments recorded for a chosen year and month, and reverses any temporary
' accounting document linked to them. Load fills the month list, defaults the year and reads the
' user's rights for entry 810, which the save handler later checks for delete permission. The save
' handler stops if the month already has rows in P_fish or a permanent document in PF54_V1, then
' runs every update and delete in one transaction on MyCn. The Moonth handlers turn form-level key
' preview off while the list has focus, so Enter goes to the save button instead of MoveHandle.
Option Strict Off
Option Explicit On
Imports JMPUB
Imports JMPUB.Pub1
Imports JMPUB.Tools
Imports JMPUB.SQLLib
Imports JMPUB.Message
Friend Class frmDelAdvance
    Inherits DevExpress.XtraEditors.XtraForm
	
	Dim cond As String
	Public RepNo As Short
	''' <summary>
	''' Filled in Load; m_Save_Click reads IsDel from it, so Load must have run first.
	''' </summary>
	Dim UserAcR As Pub1.typAccess
	Dim res_ As Short
	''' <summary>
	''' Cleared at the start of each save and set only when a temporary document is found; while it
	''' is empty, no accounting tables are touched.
	''' </summary>
	Dim FinancYear_ As String
	Dim TempDocNo_ As Short
	
	
	Private Sub frmDelAdvance_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		Call MoveHandle(KeyCode)
	End Sub
	
	Private Sub frmDelAdvance_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
		CntFrm(Me)
		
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
		
		yeeaar.Text = Pub1.CurYear
		Moonth.SelectedIndex = 0
		
		UserAcR = UserAccess.AccessRight(CShort(MyUserCode), Pub1.objConnect.SystemCode, 810)
		If Not UserAcR.IsRead Then Exit Sub
		
	End Sub
	
	Private Sub m_exit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles m_exit.Click
		Me.Close()
	End Sub
	
	Private Sub m_Save_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles m_save.Click
		
		Dim sqlStr As String
		Dim RS As DataTable
		Dim RS1 As DataTable
		Dim res As MsgBoxResult
		Dim MyTranS As SqlClient.SqlTransaction
		
		If Not UserAcR.IsDel Then
			Call eMsg(16)
		Else
			
			' The month number is the list index plus one, so the seventh item (index 6) queries
			' Moonth = 7.
			RS = UseX("P_fish", " Yeeaar = " & Val(yeeaar.Text) & " And Moonth = " & Str(Moonth.SelectedIndex + 1))
			If RS.Rows.Count > 0 Then
				If Not IsDBNull(RS.Rows(0)("Moonth")) Then
					Call Msg("  حقوق ماه " & RS.Rows(0)("yeeaar") & "/" & RS.Rows(0)("Moonth") & "  محاسبه شده است ")
					Exit Sub
				End If
			End If
			
			FinancYear_ = ""
			RS1 = UseX("PF54_V1", " Yeeaar = " & Val(yeeaar.Text) & " and  moonth  = " & Str(Moonth.SelectedIndex + 1))
			If RS1.Rows.Count > 0 Then
				' A nonzero alDocNo means a permanent document, which blocks the delete; zero
				' means a temporary one, whose year and number are kept for removal.
				If RS1.Rows(0)("alDocNo") <> 0 Then
					res = Msg("براي اين ماه سند حسابداري ثبت دائم شده است.تا حذف آن امكان ثبت مجدد وجود ندارد ؟")
					Exit Sub
				Else
					res = Msg("براي اين ماه سند حسابداري موقت ثبت  شده است.آيا ادامه ميدهيد ؟", MsgBoxStyle.YesNo)
					If res <> MsgBoxResult.Yes Then Exit Sub
					FinancYear_ = RS1.Rows(0)("FinancYear")
					TempDocNo_ = RS1.Rows(0)("TempDocNo")
				End If
			End If
			
			' Disabled before the work starts and never re-enabled, so one form instance runs the
			' delete at most once.
			m_save.Enabled = False
			Call m_exit.Focus()
			On Error GoTo L1
			MyTranS = MyCn.BeginTransaction
			
			If FinancYear_ <> "" Then
				' Advance rows are detached from the document first, then the id mapping, items
				' and header are deleted, all keyed by financial year and temporary document
				' number.
				sqlStr = " Update P_Advance Set DocYear = Null , DocNo = Null Where Yeeaar = " & Val(yeeaar.Text) & " And Moonth = " & Str(Moonth.SelectedIndex + 1)
				Call ExecuteX(sqlStr, False, , , , , MyTranS)
				If SqlError < 0 Then GoTo L1
				
				sqlStr = " Delete from A_AccAutoDocId " & "Where Financyear = " & FinancYear_ & " And tempDocNo = " & TempDocNo_
				Call ExecuteX(sqlStr, False, , , , , MyTranS)
				If SqlError < 0 Then GoTo L1
				
				sqlStr = " Delete from A_AccDocItems " & "Where Financyear = " & FinancYear_ & " And tempDocNo = " & TempDocNo_
				Call ExecuteX(sqlStr, False, , , , , MyTranS)
				If SqlError < 0 Then GoTo L1
				
				sqlStr = " Delete from A_AccDocuments " & "Where Financyear = " & FinancYear_ & " And tempDocNo = " & TempDocNo_
				Call ExecuteX(sqlStr, False, , , , , MyTranS)
				If SqlError < 0 Then GoTo L1
			End If
			
			' Runs whether or not a document was found.
			sqlStr = " Delete From P_Advance Where  Yeeaar = " & Val(yeeaar.Text) & " And Moonth = " & Str(Moonth.SelectedIndex + 1)
			Call ExecuteX(sqlStr, False, , , , , MyTranS)
			If SqlError < 0 Then GoTo L1
			
			MyTranS.Commit()
			
			m_save.Enabled = False
			MsgBox("برگشت با موفقيت انجام شد")
			Call m_exit.Focus()
			Exit Sub
			
' Reached by GoTo when SqlError is below zero, or through On Error on a runtime error; the
' rollback undoes every statement run in the transaction.
L1: 
			m_save.Enabled = False
			If Not MyTranS Is Nothing Then MyTranS.Rollback()
			MsgBox("برگشت انجام نشد")
		End If
	End Sub
	
	Private Sub Moonth_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Moonth.Enter
		' Stops the form's KeyDown from calling MoveHandle while the month list has focus.
		Me.KeyPreview = False
	End Sub
	
	Private Sub Moonth_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Moonth.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		' Key code 13 is Enter.
		If KeyCode = 13 Then Call m_save.Focus()
	End Sub
	
	
	Private Sub Moonth_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Moonth.Leave
		' Restores form-level key handling once focus leaves the list.
		Me.KeyPreview = True
	End Sub
End Class
