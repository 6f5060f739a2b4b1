''' <summary>
''' Displays query results in a read-only grid as a modal dialog, and reports through the shared
''' flag which button closed it.
''' </summary>
Friend Class frmDetailLike
	Inherits DevExpress.XtraEditors.XtraForm
	
	Public flag As Boolean
	
	''' <summary>
	''' Returns True only after cmdOk; closing from the title bar returns False.
	''' </summary>
	Public Function outcall(ByRef sql As String, ByRef detail As String, ByRef DetailDesc As String, Optional ByVal OwnTrans As IDbTransaction = Nothing) As Boolean
		DetailCode.Text = Trim(detail)
           Me.DetailDesc.Text = Trim(DetailDesc)
           fglist.Editable = False
		Call JMPUB.Tools.ReportFGOLE(sql, fglist, "", False, False, False, -1, 1, OwnTrans, "")
		' Reset before showing, so a reused form never returns a True left over from an earlier
		' OK.
		flag = False
		' Blocks until a button handler or the title bar closes the form.
		Me.ShowDialog()
		outcall = flag
	End Function
	
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		flag = False
		Me.Close()
	End Sub
	
	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOk.Click
		flag = True
		Me.Close()
	End Sub
End Class
