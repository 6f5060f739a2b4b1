' Shows rows for one RD_UID: outcall passes the view name, fgTree and a filter to
' JMPUB.Tools.ReportFGOLE; losing focus closes the form, while Escape only hides it.
Option Strict Off
Option Explicit On
Friend Class frmPricingView
	Inherits DevExpress.XtraEditors.XtraForm
	
	Public Sub outcall(ByRef pRD_UID As Integer)
		Try
			' A False return goes to DevTools.QueryErrors; thrown exceptions become a message box
			' instead.
			If Not JMPUB.Tools.ReportFGOLE("C_vwGoodRDPriceDesc", fgTree, "RD_UID = " & pRD_UID, False, True, False, -1, 1, Nothing, "") Then DevTools.QueryErrors(False)
		Catch ex As Exception
			MsgBox(ex.Message, MsgBoxStyle.Exclamation)
		End Try
	End Sub
	Private Sub frmPricingView_Deactivate(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Deactivate
        ' Any error raised while closing is ignored.
        On Error Resume Next
		Me.Close()
	End Sub
	Private Sub frmPricingView_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		
		If KeyCode = System.Windows.Forms.Keys.Escape Then
			Me.Hide()
		End If
	End Sub
End Class
