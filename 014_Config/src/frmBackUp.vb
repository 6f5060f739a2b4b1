' Backs up the connected database to a file the user chooses. One button fills Text1 with a path
' from an open dialog, another builds and runs a BACKUP DATABASE statement using that path, and a
' third closes the form.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Friend Class frmBackUp
	Inherits DevExpress.XtraEditors.XtraForm
	
	Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
		With Me.CommonDialog1Open
			.Title = "Open"
			.Filter = "BackUp File|*.*"
			.ShowDialog()
			' An empty FileName means no file was picked, so Text1 keeps its previous value.
			If Len(.FileName) = 0 Then Exit Sub
			Me.Text1.Text = .FileName
		End With
	End Sub
	
	Private Sub Command2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command2.Click
		Dim Result As Integer
		Dim msg As String
		Dim sty As MsgBoxStyle
		If Text1.Text = "" Then
			msg = "نام فايل را انتخاب كنيد."
			sty = MsgBoxStyle.OKOnly
			JMPUB.Message.Msg(msg, sty)
			Exit Sub
		End If
		On Error GoTo ErrHandler
		Me.Cursor = Cursors.WaitCursor
		' Doubling single quotes keeps the path one string literal, e.g. C:\a'b.bak becomes
		' 'C:\a''b.bak'.
		msg = "backup database  [" & JMPUB.Pub1.objConnect.DatabaseName & "] to disk =  '" & Text1.Text.Replace("'", "''") & "' "
		Result = JMPUB.SQLLib.ExecuteX(msg, False, 1200, False, True, 0, Nothing)
		Me.Cursor = Cursors.Default
		If Result >= 0 Then
			msg = "اتمام موفقيت آميز تهيه نسخه پشتيبان"
			sty = MsgBoxStyle.OKOnly
			JMPUB.Message.Msg(msg, sty)
			Exit Sub
		End If
' Reached on a runtime error and also by fall-through when Result is negative.
ErrHandler: 
		MsgBox(Err.Description)
	End Sub
	
	Private Sub Command3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command3.Click
		Me.Close()
	End Sub
End Class
