''' <summary>
''' Passes the current financial year to GMpartition when OK is clicked.
''' </summary>
Public Class frmCreatePatition

    Private Sub Cmdok_Click(sender As Object, e As EventArgs) Handles Cmdok.Click
        GMpartition(JMPUB.Pub1.objYear.Financyear)
    End Sub
End Class
