Option Strict Off
Option Explicit On

Imports JMPUB.Common
Imports JMPUB.SqlLib

Friend Class frmDocArticle
	Inherits DevExpress.XtraEditors.XtraForm
	
	
	
	Private Sub frmDocArticle_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
		dgArticle.DataSource = UseX("A_ArticleIdent")
		
	End Sub
	
	Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click
		Me.Close()
	End Sub
	
    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        Dim strSQL As String
        Dim i As Integer

        ' The table is emptied first, so the grid's rows become the whole stored list; the delete and
        ' the inserts share one transaction, so a failure rolls them all back.
        Dim Tr As SqlClient.SqlTransaction = JMPUB.Pub1.MyCn.BeginTransaction
        If ExecuteX("DELETE FROM A_ArticleIdent", , , , , , Tr) < 0 Then Tr.Rollback() : Exit Sub

        For i = 1 To dgArticle.Rows - 1
            If Trim(dgArticle.Item(i, 0)) = "" Then
            Else
                ' Doubling apostrophes keeps quotes inside the literal: O'Neil becomes 'O''Neil'.
                strSQL = " INSERT INTO A_ArticleIdent (ArticleDesc) VALUES('" + Replace(dgArticle.Item(i, 0), "'", "''") + "')"
                ' The first failed insert ends the loop.
                If ExecuteX(strSQL, , , , , , Tr) < 0 Then GoTo err_trans
            End If
        Next i
        Tr.Commit()

        Exit Sub

err_trans:
        Tr.Rollback()
        MsgBox("ثبت نشد")

    End Sub
End Class
