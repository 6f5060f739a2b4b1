' Shows debit and credit totals for the period chosen on the open distribution form and prints the
' matching report. Load copies the document number and date range from the form named "frmDist".
' The first activation then runs the balance procedure for that form's financial year and dates,
' sums the rows into the two totals and binds the table to the grid. Print passes the same dates
' and number to the report.
Imports JMPUB
Imports DevExpress.XtraEditors

Friend Class frmDistitems
    Inherits DevExpress.XtraEditors.XtraForm
	''' <summary>
	''' Set on Load and cleared after the query, so later activations do not rerun it.
	''' </summary>
	Private FirstFLoad As Boolean
	Private Sub cmddoc_Click()

    End Sub
	Private Sub frmTotDocItem_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		SumDebtor.Text = 0
		SumCreditor.Text = 0
		Dim frmDistOBJ As Object = Application.OpenForms("frmDist") ' the open distribution form (Inv or Sale)
        TotDocNo.Text = frmDistOBJ.idDis.Text
        StartDate.Text = frmDistOBJ.StartDate.Text
        EndDate.Text = frmDistOBJ.End_Date.Text
		FirstFLoad = True
    End Sub
	Private Sub frmTotDocItem_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
		If FirstFLoad Then
			Dim Sql As String
            Dim Rs As DataTableReader
			SumDebtor.Text = 0
			SumCreditor.Text = 0
			Dim frmDistOBJ As Object = Application.OpenForms("frmDist") ' the open distribution form (Inv or Sale)
            ' Quotes in the financial year are doubled so the text stays one SQL literal.
            Sql = " A_BalTot2 '" & Replace(frmDistOBJ.FinancYear.Text, "'", "''") & "' , " & Str(frmDistOBJ.StartDateVal) & " , " & Str(frmDistOBJ.EndDateVal)
            Dim T As DataTable = SelectX(Sql)
            Rs = New DataTableReader(T)
            While Rs.Read()
                ' With late binding the text is converted to a number before adding, so "0" plus
                ' 12.5 gives 12.5.
                SumDebtor.Text = SumDebtor.Text + Rs.Item("DebtPrice")
                SumCreditor.Text = SumCreditor.Text + Rs.Item("CredPrice")
            End While
            DataGrid1.DataSource = T
            ' Formatting is applied only once all rows are summed.
            SumDebtor.Text = LPriceFormat(SumDebtor.Text)
            SumCreditor.Text = LPriceFormat(SumCreditor.Text)
            FirstFLoad = False
		End If
	End Sub
	
	Private Sub cmdPrint_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles cmdPrint.Click
        Report1.Connect = Pub1.objConnect.ODBCRepConnect
        Report1.ReportFileName = Pub1.Mali_RepPath & "\..\..\SisRep\A\AR15.rpt"
        Report1.RetrieveDataFiles()
        Dim sSaveFileName As String
        sSaveFileName = Report1.get_DataFiles(0)

        ' Keeps everything from the first dot of the stored data file name and swaps the part
        ' before it for the current database name, so "Old.dbo.Proc" becomes "MyDb.dbo.Proc".
        Report1.set_DataFiles(0, Trim(Pub1.objConnect.DatabaseName) & Mid(sSaveFileName, InStr(1, sSaveFileName, ".")))

        ' The first four characters of the start date are passed as the first parameter.
        Report1.set_StoredProcParam(0, Mid(StartDate.Text, 1, 4))
        Report1.set_StoredProcParam(1, DtoN(StartDate.Text))
        Report1.set_StoredProcParam(2, DtoN(EndDate.Text))
        Report1.set_Formulas(0, "TotalNo = " & TotDocNo.Text)
        Report1.set_Formulas(1, "FDocDate = '" & StartDate.Text & "'")
        Report1.set_Formulas(2, "EDocDate = '" & EndDate.Text & "'")
        Report1.set_Formulas(10, "UserName =" & "'" & MyUserName & "'")
        ' The handler covers only the print action and shows the report's last error.
        On Error GoTo PrintError
        Report1.Action = 1

        Exit Sub
PrintError:
        MsgBox(Report1.LastErrorString)
    End Sub

    Private Sub cmdReturn_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles cmdreturn.Click
		Me.Close()
	End Sub
End Class
