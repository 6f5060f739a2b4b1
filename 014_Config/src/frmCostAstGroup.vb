''' <summary>
''' Shows the P_CostAstGroup table in a grid and writes edits back to it. Pressing Delete asks for
''' confirmation, then removes the current group from both the table and the grid. Save walks the
''' grid rows from row 1 and skips rows with a blank code. A non-numeric code or a failed statement
''' stops the loop and shows a message, and rows written before that stay saved.
''' </summary>
Friend Class frmCostAstGroup
	Inherits DevExpress.XtraEditors.XtraForm

Private Sub frmCostAstGroup_Load(eventSender As System.Object, eventArgs As System.EventArgs) Handles MyBase.Load
		grdDataGrid.DataSource = JMPUB.SQLLib.UseX("P_CostAstGroup")
End Sub

Private Sub frmCostAstGroup_FormClosed(eventSender As System.Object, eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
End Sub
	Private Sub cmdClose_Click(eventSender As System.Object, eventArgs As System.EventArgs) Handles cmdClose.Click
		Me.Close()
	End Sub

Private Sub grdDataGrid_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles grdDataGrid.KeyDown
		If e.KeyCode = System.Windows.Forms.Keys.Insert Then
		End If
		
		If e.KeyCode = System.Windows.Forms.Keys.Delete Then
			If MsgBox("آیا سطر فوق حذف شود؟", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
				' Only rows below the fixed rows are deleted; the code passes through Val, so a
				' non-numeric code becomes 0.
				If grdDataGrid.Row >= grdDataGrid.FixedRows Then
					' The group goes from the table too: Save writes only the rows left in the grid.
					Dim Cmd As New SqlClient.SqlCommand("DELETE FROM P_CostAstGroup WHERE AstGroupCode = @Code", JMPUB.Pub1.MyCn)
					Cmd.Parameters.AddWithValue("@Code", Val(grdDataGrid.TextMatrix(grdDataGrid.Row, 0)))
					Cmd.ExecuteNonQuery()
					grdDataGrid.RemoveItem(grdDataGrid.Row)
				End If
			End If
		End If
	End Sub

Private Sub cmdSave_Click(sender As System.Object, e As System.EventArgs) Handles cmdSave.Click
		Dim strSql As String
		Dim rs As DataTable
		Dim i As Integer
		
		For i = 1 To grdDataGrid.Rows - 1
			If Trim(grdDataGrid.TextMatrix(i, 0)) <> "" Then
				If Not IsNumeric(grdDataGrid.Item(i, 0)) Then
					GoTo err_Renamed
				End If
				' If the code already exists, its description is updated; otherwise a new row is
				' inserted. Single quotes in the description are doubled so they stay literal.
				rs = JMPUB.SQLLib.UseX("P_CostAstGroup", "AstGroupCode =" & grdDataGrid.Item(i, 0))
				If rs.Rows.Count = 0 Then
					strSql = "INSERT INTO P_CostAstGroup(AstGroupCode,AstGroupDesc) VALUES(" & grdDataGrid.Item(i, 0) & ",'" & Replace(grdDataGrid.Item(i, 1).ToString, "'", "''") & "')"
				Else
					strSql = "UPDATE P_CostAstGroup SET AstGroupDesc ='" & Replace(grdDataGrid.Item(i, 1).ToString, "'", "''") & "' WHERE AstGroupCode =" & grdDataGrid.Item(i, 0)
				End If
				If JMPUB.SQLLib.ExecuteX(strSql) < 0 Then
					GoTo err_Renamed
				End If
			End If
		Next 
		Exit Sub
err_Renamed: 
		MsgBox("ثبت نشد")
	End Sub
End Class
