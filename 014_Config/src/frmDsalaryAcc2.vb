' Lets the user set an account code and a description for each row of a grid, then saves them to
' p_DSalaryAcc2. Load fills the grid from P_vwDSalaryAcc2 and hides column 6, which holds the
' FName key each update matches on. Editing column 2 checks the code against A_AstAccIdent and
' shows its description in column 3. OK checks every row first, then writes all rows in one
' transaction.
Imports JMPUB

Friend Class frmDsalaryAcc2
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub ComCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ComCancel.Click
        Me.Close()
    End Sub
    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOk.Click
        Dim i As Integer
        ' Every row from 1 on must have a parseable code before any write starts, so one bad row
        ' stops the whole save.
        For i = 1 To fgList.Rows - 1
            If fgList.TextMatrix(i, 2) = "" OrElse AccountCodeLiteral(fgList.TextMatrix(i, 2)) Is Nothing Then
                Msg("حساب معين وارد شود", MsgBoxStyle.OkOnly)
                Exit Sub
            End If
        Next
        Dim sqlstr As String
        Dim MyTrans As SqlClient.SqlTransaction
        ' All updates share this transaction, so they commit or roll back together.
        MyTrans = MyCn.BeginTransaction
        For i = 1 To fgList.Rows - 1
            ' The code goes in unquoted as a numeric literal, while the text values have single
            ' quotes doubled.
            sqlstr = "Update p_DSalaryAcc2 set Ast = " & AccountCodeLiteral(fgList.TextMatrix(i, 2)) _
                    & ",DescR= '" & Replace(fgList.TextMatrix(i, 5), "'", "''") _
                    & "'Where FName='" & Replace(fgList.TextMatrix(i, 6), "'", "''") & "'"
            Debug.Print(sqlstr)
            ' A negative result counts as failure and jumps to the rollback, undoing earlier rows.
            If SQLLib.ExecuteX(sqlstr, False, 200, False, True, 0, MyTrans) < 0 Then GoTo myerr
        Next
        MyTrans.Commit()
        Msg("ثبت انجام شد", MsgBoxStyle.OkOnly)
        Exit Sub
myerr:
        MyTrans.Rollback()
        Msg("ثبت انجام نشد", MsgBoxStyle.OkOnly)
    End Sub

    Private Sub fgList_AfterEdit(ByVal sender As Object, ByVal eventArgs As C1.Win.C1FlexGrid.RowColEventArgs) Handles fgList.AfterEdit
        If eventArgs.Col = 2 Then
            ' An empty, non-numeric or unparseable code clears the cell and skips the lookup.
            If fgList.TextMatrix(eventArgs.Row, 2) = "" Or Not IsNumeric(fgList.TextMatrix(eventArgs.Row, 2)) OrElse AccountCodeLiteral(fgList.TextMatrix(eventArgs.Row, 2)) Is Nothing Then
                fgList.TextMatrix(eventArgs.Row, 2) = ""
                Exit Sub
            End If
            Dim dtbl As System.Data.DataTable = SQLLib.UseX("A_AstAccIdent", "AstAccCode = " & AccountCodeLiteral(fgList.TextMatrix(eventArgs.Row, 2)), Nothing, "", 0, 200, False, 3600)
            ' An unknown code is cleared, leaving column 3 unchanged.
            If dtbl.Rows.Count = 0 Then
                fgList.TextMatrix(eventArgs.Row, 2) = ""
                Exit Sub
            End If
            fgList.TextMatrix(eventArgs.Row, 3) = dtbl.Rows(0).Item("AstAccDesc")
        End If
    End Sub

    ''' <summary>
    ''' Parses with the current culture and prints invariantly, so under a comma-decimal culture
    ''' "12,5" becomes "12.5"; returns Nothing when parsing fails.
    ''' </summary>
    Private Function AccountCodeLiteral(ByVal text As String) As String
        Dim value As Decimal
        If Not Decimal.TryParse(text, Globalization.NumberStyles.Float, Globalization.CultureInfo.CurrentCulture, value) Then Return Nothing
        Return value.ToString(Globalization.CultureInfo.InvariantCulture)
    End Function

    Private Sub fgList_StartEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles fgList.StartEdit
        ' Columns 1, 3 and 6 are filled by the load or the lookup and cannot be edited.
        If fgList.Col = 1 Or fgList.Col = 3 Or fgList.Col = 6 Then e.Cancel = True
    End Sub
    Private Sub frmDsalaryAcc2_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        CFP(Me)
        ReportFGOLE("P_vwDSalaryAcc2", fgList, "", False, True, False, -1, 1, Nothing, "")
        fgList.ColHidden(6) = True
    End Sub
End Class
