' Dialog that fills a grid from the A_ArticleIdent query and returns the selected cell's text
' through Rec_Pay.fvpArticleDesc, which is left empty on cancel or when the grid has no data rows.
Imports System.Windows.Forms
Namespace RP
Friend Class frmArticleHelp
	Inherits DevExpress.XtraEditors.XtraForm

    Private Sub dgArticle_MouseDoubleClick(ByVal sender As Object, ByVal e As MouseEventArgs) Handles dgArticle.MouseDoubleClick
        ' Double-click and Enter both go through cmdOK_Click, so every confirm path sets the
        ' result the same way.
        cmdOK_Click(cmdOk, New System.EventArgs())
    End Sub

    Private Sub dgArticle_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles dgArticle.KeyDown
        If e.KeyCode = Keys.Enter Then
            cmdOK_Click(cmdOk, New System.EventArgs())
        End If
    End Sub

    Private Sub frmArticleHelp_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        JMPUB.Tools.CFP(Me)
        dgArticle.DataSource = JMPUB.SQLLib.UseX("A_ArticleIdent", "", Nothing, "", 0, 200, False, 3600)
    End Sub

    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOk.Click
        ' Rows not above FixedRows means only fixed rows exist, so the result is cleared instead
        ' of read.
        If dgArticle.Rows <= dgArticle.FixedRows Then
            Rec_Pay.fvpArticleDesc = ""
            Me.Close()
            Exit Sub
        End If
        ' Whichever cell is selected is returned, so the column depends on the current selection.
        Rec_Pay.fvpArticleDesc = dgArticle.TextMatrix(dgArticle.RowSel, dgArticle.ColSel)
        Me.Close()
    End Sub
	
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        Rec_Pay.fvpArticleDesc = ""
        Me.Close()
	End Sub
	
	''' <summary>
	''' Focus reaching MidWay closes the form without setting fvpArticleDesc.
	''' </summary>
	Private Sub MidWay_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MidWay.Enter
		Me.Close()
	End Sub
End Class
End Namespace
