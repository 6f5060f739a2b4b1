' Edits one settings record of P_Actionsetup. On load, the form fills its text boxes from the
' current record of datPrimaryRS. Update writes every box back in a single UPDATE statement that
' has no WHERE clause, so all rows of the table receive the same values. Loading must happen after
' the data source is assigned, as the Load handler does. The outcome is reported in a message box.
Imports JMPUB.SQLLib
Friend Class frmP_ActionSetup
	Inherits DevExpress.XtraEditors.XtraForm
	Private Sub frmP_ActionSetup_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		' DataSource must be set before loadingdata runs, because loadingdata reads Current from
		' it.
		datPrimaryRS.DataSource = UseX("P_Actionsetup")
		Call loadingdata()
	End Sub
	
	
	Private Sub frmP_ActionSetup_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
		' Puts the cursor back to the default when the form closes.
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
	End Sub
	
	Private Sub cmdUpdate_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdUpdate.Click
		Dim strSQL As String
		Dim fieldBox As System.Windows.Forms.TextBox
		' Any runtime error in the check loop, the SQL building or ExecuteX jumps to the failure
		' message.
		On Error GoTo UpdateErr
		' Every box in txtFields except Delemiter must hold a number, because those values go into
		' the SQL without quotes. One non-numeric box stops the update before any SQL runs.
		For Each fieldBox In txtFields
			If fieldBox IsNot Delemiter AndAlso Not IsNumeric(fieldBox.Text) Then GoTo UpdateErr
		Next
		strSQL = "UPDATE P_Actionsetup SET "
		strSQL = strSQL & "IsYMinText =" & IsYMinText.Text & ","
		strSQL = strSQL & "HourORMinute =" & HourORMinute.Text & ","
		strSQL = strSQL & "Header =" & Header.Text & ","
		strSQL = strSQL & "RecordLen =" & RecordLen.Text & ","
		' Delemiter is the only text column. Doubling single quotes stops a quote in it from
		' ending the literal early, so ' becomes ''.
		strSQL = strSQL & "Delemiter ='" & Replace(Delemiter.Text, "'", "''") & "',"
		strSQL = strSQL & "f1L =" & f1L.Text & ","
		strSQL = strSQL & "f2L =" & f2L.Text & ","
		strSQL = strSQL & "f3L =" & f3L.Text & ","
		strSQL = strSQL & "f4L =" & f4L.Text & ","
		strSQL = strSQL & "f5L =" & f5L.Text & ","
		strSQL = strSQL & "f6L =" & f6L.Text & ","
		strSQL = strSQL & "f7L =" & f7L.Text & ","
		strSQL = strSQL & "f8L =" & f8L.Text & ","
		strSQL = strSQL & "f9L =" & f9L.Text & ","
		strSQL = strSQL & "f10L =" & f10L.Text & ","
		strSQL = strSQL & "f11L =" & f11L.Text & ","
		strSQL = strSQL & "f12L =" & f12L.Text & ","
		strSQL = strSQL & "f13L =" & f13L.Text & ","
		strSQL = strSQL & "f14L =" & f14L.Text & ","
		strSQL = strSQL & "f15L =" & f15L.Text & ","
		strSQL = strSQL & "f16L =" & f16L.Text & ","
		strSQL = strSQL & "f17L =" & f17L.Text & ","
		strSQL = strSQL & "f18L =" & f18L.Text & ","
		strSQL = strSQL & "f19L =" & f19L.Text & ","
		strSQL = strSQL & "f20L =" & f20L.Text
		
		
		' A negative result from ExecuteX counts as failure, and the empty branch falls through to
		' UpdateErr. Otherwise the success message shows, and Exit Sub skips the failure message.
		If ExecuteX(strSQL) < 0 Then
			
		Else
			MsgBox("ثبت انجام شد")
			Exit Sub
		End If
UpdateErr: 
		MsgBox("ثبت انجام نشد")
	End Sub
	
	Private Sub cmdClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdClose.Click
		Me.Close()
	End Sub
	
	''' <summary>
	''' Copies each column of the current record into the text box of the same name. The column list
	''' matches the one cmdUpdate_Click writes.
	''' </summary>
	Private Sub loadingdata()
		IsYMinText.Text = datPrimaryRS.Current("IsYMinText")
		HourORMinute.Text = datPrimaryRS.Current("HourORMinute")
		Header.Text = datPrimaryRS.Current("Header")
		RecordLen.Text = datPrimaryRS.Current("RecordLen")
		Delemiter.Text = datPrimaryRS.Current("Delemiter")
		f1L.Text = datPrimaryRS.Current("f1L")
		f2L.Text = datPrimaryRS.Current("f2L")
		f3L.Text = datPrimaryRS.Current("f3L")
		f4L.Text = datPrimaryRS.Current("f4L")
		f5L.Text = datPrimaryRS.Current("f5L")
		f6L.Text = datPrimaryRS.Current("f6L")
		f7L.Text = datPrimaryRS.Current("f7L")
		f8L.Text = datPrimaryRS.Current("f8L")
		f9L.Text = datPrimaryRS.Current("f9L")
		f10L.Text = datPrimaryRS.Current("f10L")
		f11L.Text = datPrimaryRS.Current("f11L")
		f12L.Text = datPrimaryRS.Current("f12L")
		f13L.Text = datPrimaryRS.Current("f13L")
		f14L.Text = datPrimaryRS.Current("f14L")
		f15L.Text = datPrimaryRS.Current("f15L")
		f16L.Text = datPrimaryRS.Current("f16L")
		f17L.Text = datPrimaryRS.Current("f17L")
		f18L.Text = datPrimaryRS.Current("f18L")
		f19L.Text = datPrimaryRS.Current("f19L")
		f20L.Text = datPrimaryRS.Current("f20L")
	End Sub
End Class
