' Takes a cutoff date and a code filter, runs a stored procedure through SelectX, and fills the
' grid fgLogicalStock by matching each grid column's key to a result column. Clicking a row once
' the grid holds data opens frmDetaiLogicStock for that row's code and name. StrDate keeps the
' date text of the last valid run. On load the date field is set to curDate.
Option Strict Off
Option Explicit On
Imports JMPUB.SQLLib
Imports JMPUB.Pub1
Imports JMPUB.Tools

Friend Class frmLogicalStock
	Inherits DevExpress.XtraEditors.XtraForm
	Public StrDate As String

	
	Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
		Dim I As Integer
		Dim R As Short
		Dim S As String
		Dim RS As DataTable
		Dim SQLS As String
		
		
		If IsDate(TillDate.Text) = False Then 
			MsgBox("لطفا تاريخ را صحيح وارد كنيد")
			TillDate.Focus()
            Exit Sub
		End If 
		StrDate = TillDate.Text
		' The date goes as the number DtoN returns, the filter has single quotes doubled so it
		' stays one SQL literal, and the check box state goes as its integer value.
		SQLS = " I_SpLogicalStock " & JMPUB.DateConvert.DtoN(TillDate.Text) & ",'" & Replace(Trim(LikeGoodCode.Text), "'", "''") & "' , " & CStr(Check1.CheckState)
		RS = SelectX(SQLS, Nothing, "", True, 0, 200, False, False, 3600)
		
		' Row 0 is the header, so 5 records need 6 grid rows.
		fgLogicalStock.Rows = RS.Rows.Count + 1
		R = 1

        For Each ROs As DataRow In RS.Rows
            For I = 1 To fgLogicalStock.Cols - 1
                ' Keys are trimmed before lookup, and null values become empty cells.
                If Not IsDBNull(ROs.Item(Trim(fgLogicalStock.ColKey(I)))) Then
                    S = CStr(ROs.Item(Trim(fgLogicalStock.ColKey(I))))
                    fgLogicalStock.Cell(0, R, I, R, I) = S
                Else
                    fgLogicalStock.Cell(0, R, I, R, I) = ""
                End If
            Next
            R = CShort(R + 1)
        Next

        ' R ends one past the last filled row, matching the count set above.
        fgLogicalStock.Rows = R
		
	End Sub
	
	
	Private Sub fgLogicalStock_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles fgLogicalStock.Click
		If fgLogicalStock.Rows > 1 Then
			With New frmDetaiLogicStock
				' Columns 1 and 2 of the selected row hold the code and the name.
				.GoodCode = fgLogicalStock.TextMatrix(fgLogicalStock.Row, 1)
				.GoodName.Text = fgLogicalStock.TextMatrix(fgLogicalStock.Row, 2)
                .Show()
			End With
		End If
		
	End Sub

    Private Sub FGoodCode_KeyPress(ByRef KeyAscii As Short)
        MoveHandle(KeyAscii)
    End Sub

    Private Sub frmLogicalStock_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        CFP(Me)
		TillDate.Text = curDate
	End Sub
	
	
	Private Sub LikeGoodCode_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles LikeGoodCode.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		MoveHandle(KeyAscii)
		' The key is written back after MoveHandle, and a zero key is marked handled so it is
		' dropped.
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
End Class
