' Fills the combo from BaseType, then on Transfer runs dbo.G_BaseTransfer with the TransferTo text
' and the selected combo value, showing a message on success or the error text on failure.
Option Strict Off
Option Explicit On

Imports JMPUB.SQLLib

Friend Class frmMTransfer
	Inherits DevExpress.XtraEditors.XtraForm
	
	Private Sub frmMTransfer_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		DataCombo1.DataSource = SelectX("Select TypeNo, TypeDsc From BaseType Order By TypeNo")
		' With nothing selected, Transfer_Click refuses to run until the user picks a type.
		DataCombo1.SelectedIndex = -1
	End Sub

	Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
		Me.Close()
    End Sub
	
	Private Sub Transfer_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Transfer.Click
        On Error GoTo ErrHandler
        If DataCombo1.SelectedIndex = -1 Then
            MsgBox("نوع مجوز را انتخاب كنيد.")
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor
        Dim Qry As String
        ' Quotes in the target text are doubled so the literal stays closed, while the combo value
        ' is appended unquoted.
        Qry = "Exec dbo.G_BaseTransfer '" & Replace(TransferTo.Text, "'", "''") & "' , " & DataCombo1.SelectedValue
        ExecuteX(Qry, False, 200, False, True, 0, Nothing)

        Me.Cursor = Cursors.Default
        MsgBox("پايان انتقال موفقيت آميز")
        Exit Sub

' Any error restores the cursor and shows the error description in place of the success message.
ErrHandler:
        Me.Cursor = Cursors.Default
        MsgBox(Err.Description)
    End Sub
End Class
