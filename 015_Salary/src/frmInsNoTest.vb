' Lists, in the fgList grid, the QR60_01 records for one year, month and InsurBranch. The caller
' must set Yeeaar, Moonth and IdBbranch before the form loads, because Load splices them into the
' filter text.
Option Explicit

Friend Class frmInsNoTest
	Inherits DevExpress.XtraEditors.XtraForm
	
	Dim UserAcR As JMPUB.Pub1.typAccess
	
	Dim flagboolean As Boolean
	Dim loop_index As Short
	Dim total As Short
	
	
	Public Yeeaar As String
	Public Moonth, IdBbranch As Short
	
	
	Private Sub exitbutton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles exitbutton.Click
		Me.Close()
	End Sub
	
	Private Sub frmInsNoTest_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		If KeyCode = System.Windows.Forms.Keys.Enter Then
			' Only Enter is handed on to JMPUB.Tools.MoveHandle, and every other key passes
			' through untouched.
			JMPUB.Tools.MoveHandle(KeyCode)
		End If
	End Sub
	
	Private Sub frmInsNoTest_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		JMPUB.Tools.CntFrm(Me)
		' جهت نمایش مقادیر
		If JMPUB.Tools.ReportFGOLE("QR60_01", fgList, " Yeeaar = " & Yeeaar & " And Moonth = " & Moonth & " And InsurBranch = " & IdBbranch) Then total = fgList.Rows - 1
		If fgList.Rows = 1 Then fgList.Rows = 2
		
	End Sub
End Class
