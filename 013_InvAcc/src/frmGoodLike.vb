''' <summary>
''' Shows the trimmed code and name, hands the query and a read-only grid to
''' JMPUB.Tools.ReportFGOLE, then blocks in ShowDialog until OK or Cancel sets flag and closes the
''' form.
''' </summary>
Friend Class frmGoodLike
	Inherits DevExpress.XtraEditors.XtraForm
	Public flag As Boolean
	Function outcall(ByRef sql As String, ByRef goodCodeText As String, ByRef goodNameText As String) As Boolean
		GoodCode.Text = Trim(goodCodeText)
		GoodName.Text = Trim(goodNameText)

		fglist.Editable = False
		JMPUB.Tools.ReportFGOLE(sql, fglist, "", False, False, False, -1, 1, Nothing, "")

		Me.ShowDialog()

        ' Closing the form any other way leaves flag at its previous value.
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
