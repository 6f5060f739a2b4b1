' Displays the P_Doc_Check results for one year and month in the fgShow grid. outcall stores the
' period in Year_ and Mnth_, checks that the procedure returns rows, then fills the grid and shows
' the form.
Option Strict Off
Option Explicit On
Imports JMPUB
Friend Class frmDocProblem
	Dim Year_ As Short
	Dim Mnth_ As Short

	Private Sub frmDocProblem_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
	End Sub

	Private Sub frmDocProblem_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Call Tools.CntFrm(Me)
		If Year_ = -1 Or IsDBNull(Year_) Then Exit Sub
	End Sub

    Public Sub outcall(ByRef yr As Short, ByRef mn As Short)
        'For Reports
        Dim rsDoc As DataTable
        Dim SQL As String
        Year_ = yr
        Mnth_ = mn
        ' The year and month are concatenated into the text as the procedure's two comma-separated
        ' arguments.
        SQL = "P_Doc_Check " & Year_ & " , " & Mnth_
        rsDoc = SQLLib.SelectX(SQL, Nothing, "", True, 0, 200, False, False, 3600)
        ' An empty result returns before Me.Show, so the form is never displayed for that period.
        If rsDoc.Rows.Count = 0 Then Exit Sub

        SQL = "P_Doc_Check " & Year_ & " , " & Mnth_
        If Tools.ReportFGOLE(SQL, fgShow, "", False, False, False, -1, 1, Nothing, "") = True Then
        End If
        ' A grid left with a single row is padded to two rows before the form is shown.
        If fgShow.Rows = 1 Then fgShow.Rows = 2

        Me.Show()

    End Sub

	Private Sub m_exit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles m_exit.Click
		Me.Close()
	End Sub
End Class
