' Lets the user switch the active financial year. On load, the combo is filled with the years from
' A_FinancYearInf in FinancRow order and the current year of objYear is preselected. OK passes the
' chosen value to objYear.FinancYearLoad and refreshes the status ribbon only if that load
' succeeds.
Imports JMPUB.Tools
Imports JMPUB.SQLLib
Imports System.Data.SqlClient
Imports JMPUB.Pub1

Friend Class frmFinancYearSelect
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub
    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOk.Click


        If objYear.FinancYearLoad(dcmFinancYear.SelectedValue) Then
            RearangeStatusRibbon("")
        End If

        ' The form closes whether or not the year loaded, leaving objYear as FinancYearLoad left
        ' it.
        Me.Close()

    End Sub
    Private Sub frmFinancYearSelect_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim objDt As Data.DataTable

        CFP(Me)

        Dim Q As String

        objDt = New Data.DataTable

        dcmFinancYear.DisplayMember = "FinancYear"
        dcmFinancYear.ValueMember = "FinancYear"

        Q = "Select FinancYear  From A_FinancYearInf Order by FinancRow"
        objDt = SelectX(Q, Nothing, "", True, 0, 200, False, False, 3600)
        If objDt.Rows.Count > 0 Then
            dcmFinancYear.DataSource = objDt
            dcmFinancYear.SelectedValue = Trim(objYear.Financyear)
        End If

    End Sub
End Class
