' Each time this form is activated, it loads the Dinn and Grade values for the good code shown on
' the open frmGood form, and it sets Changed when the user types in either box.
Imports JMPUB.SQLLib
Imports System.Data.SqlClient
Imports JMPUB
Friend Class frmGoodCompInfo
	Inherits DevExpress.XtraEditors.XtraForm
	''' <summary>
	''' Cleared on load and set by any key press in Dinn or Grade; re-reading the values on
	''' activation leaves it unchanged.
	''' </summary>
	Public Changed As Boolean
	
	
	Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
		Me.Hide()
	End Sub
	
	Private Sub Dinn_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Dinn.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		Changed = True
	End Sub
	
	Private Sub frmGoodCompInfo_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
		On Error GoTo L1
		' If frmGood is not open, the lookup gives Nothing and the next line raises an error that
		' L1 reports.
		Dim frm As frmGood = System.Windows.Forms.Application.OpenForms.Item("frmGood")
		If (frm.GoodCode.Text = "") Then Exit Sub
		' Only numeric codes are used, because the code is placed into the query text unquoted.
		If Not IsNumeric(frm.GoodCode.Text) Then Exit Sub
		
		Dim SQLS As String
		SQLS = "SELECT * FROM GoodCompInfo WHERE GoodCode = " & frm.GoodCode.Text
		Dim TR As IDbTransaction
		TR = Nothing
		Dim RS As DataTable = SelectX(SQLS, TR)
		' Any nonzero row count loads the first row; no rows blanks both boxes.
		If RS.Rows.Count Then
			Dinn.Text = RS.Rows(0).Item("Dinn")
			Grade.Text = RS.Rows(0).Item("Grade")
		Else
			Dinn.Text = ""
			Grade.Text = ""
		End If
L0: 
		Exit Sub
L1: 
		MsgBox("Error in function Form_Activate error is " & Err.Description,  , "خطا")
		' Clears the error and leaves through the normal exit.
		Resume L0
	End Sub
	
	Private Sub frmGoodCompInfo_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Changed = False
		Me.Hide()
	End Sub
	
	Private Sub Grade_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Grade.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		Changed = True
	End Sub
End Class
