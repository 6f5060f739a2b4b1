' Shows salary items in a grid and saves the edited values back to p_SalSetup in one transaction.
' On load, the twelve salDesc fields of the first p_saldesc row become the headers of columns 3 to
' 14, and blank items hide their column. On OK, each row is checked as numeric and written as an
' UPDATE keyed on column 1, and any failure rolls back every row.
Imports System

Imports C1.Win.C1FlexGrid
Imports JMPUB
Friend Class frmP_SalSetup
	Inherits DevExpress.XtraEditors.XtraForm
	
	''' <summary>
	''' Set by Load when p_saldesc has no rows, so that Activated closes the form.
	''' </summary>
	Dim ExitFlag As Boolean
	
	Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click
		Me.Close()
	End Sub
	
	''' <summary>
	''' Uses the invariant culture, so "12.5" passes but "1,5" and "" fail.
	''' </summary>
	Private Function IsSqlNumber(ByVal Value As String) As Boolean
		Dim d As Double
		Return Double.TryParse(Value, Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, d)
	End Function
	
	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOk.Click
		Dim i As Integer
		Dim j As Integer
		Dim sqlStr As String
		
		Dim MyTr As SqlClient.SqlTransaction = Pub1.MyCn.BeginTransaction()
		
		For i = 1 To fgList.Rows - 1
			For j = 1 To 14
				' Column 2 is not checked because the UPDATE never uses it, while column 1
				' supplies Keycode.
				If j <> 2 AndAlso Not IsSqlNumber(fgList.get_TextMatrix(i, j)) Then
					GoTo RollBack
				End If
			Next
			
			' Column j becomes sal(j-2), so column 3 maps to sal1 and column 14 maps to sal12.
			sqlStr = "Update p_SalSetup set " & "sal1 = " & fgList.get_TextMatrix(i, 3) & ",sal2= " & fgList.get_TextMatrix(i, 4) & ",sal3= " & fgList.get_TextMatrix(i, 5) & ",sal4= " & fgList.get_TextMatrix(i, 6) & ",sal5= " & fgList.get_TextMatrix(i, 7) & ",sal6= " & fgList.get_TextMatrix(i, 8) & ",sal7= " & fgList.get_TextMatrix(i, 9) & ",sal8= " & fgList.get_TextMatrix(i, 10) & ",sal9= " & fgList.get_TextMatrix(i, 11) & ",sal10= " & fgList.get_TextMatrix(i, 12) & ",sal11= " & fgList.get_TextMatrix(i, 13) & ",sal12= " & fgList.get_TextMatrix(i, 14) & "Where Keycode=" & fgList.get_TextMatrix(i, 1)
			
			' A negative result also undoes the rows already updated in this transaction.
			If SQLLib.ExecuteX(sqlStr, False, 200, False, True, 0, MyTr) < 0 Then
				GoTo RollBack
			End If
		Next 
		
		MyTr.Commit()
		Call Message.Msg("ثبت انجام شد", MsgBoxStyle.OkOnly)
		
		Exit Sub
RollBack: 
		MyTr.Rollback()
		Call Message.Msg("ثبت انجام نشد", MsgBoxStyle.OkOnly)
		
	End Sub
	
	Private Sub frmP_SalSetup_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
		If ExitFlag Then Me.Close()
	End Sub
	
	Private Sub frmP_SalSetup_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
		Dim TbDesc As DataTable
		Dim FN As String
		Dim i As Short
		Dim Tb As DataTable
		
		Call Tools.CFP(Me)
		
		TbDesc = SQLLib.UseX("p_saldesc", "", Nothing, "", 0, 200, False, 3600)
		
		If TbDesc.Rows.Count = 0 Then
			MsgBox("اقلام حكم حقوقي تعريف نشده است.")
			ExitFlag = True
			Exit Sub
		End If
		
		For i = 1 To 12
			FN = "salDesc" & i
			' For example, i = 1 reads salDesc1 into the header of column 3.
			If TbDesc.Rows(0).Item(FN).ToString() <> "" Then
				fgList.set_TextMatrix(0, i + 2, CStr(TbDesc.Rows(0).Item(FN)))
			Else
				fgList.set_ColHidden(i + 2, True)
			End If
		Next 
		
		Call Tools.ReportFGOLE("P_SalSetup", fgList, "", False, True, False, -1, 1, Nothing, "")
		
		Tb = SQLLib.UseX("P_SalSetup", "", Nothing, "", 0, 200, False, 3600)
		
		If Tb.Rows.Count = 0 Then Exit Sub
	End Sub
	
	Private Sub fgList_StartEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles fgList.StartEdit
		If fgList.Col = 1 Or fgList.Col = 2 Then
			e.Cancel = True
		End If
	End Sub
End Class
