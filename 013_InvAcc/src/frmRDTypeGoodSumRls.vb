' Lets the user choose a date range, a combo entry and an optional product code, then runs a
' report file through Report1 with those inputs as stored-procedure parameters and display
' formulas. The load handler fills in default dates and the combo selection before the report
' button reads them.
Option Strict Off
Option Explicit On
Imports JMPUB
Friend Class frmRDTypeGoodSumRls
	Inherits DevExpress.XtraEditors.XtraForm
	Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click
		Me.Close()
	End Sub
    Private Sub cmdPrintSetup_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPrintSetup.Click
        Report1.PrinterSelect()
    End Sub
    Private Sub cmdReport_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdReport.Click
        ' An empty product code is sent as "%" so the parameter is never blank.
        If ProdCode1.Text = "" Then ProdCode1.Text = "%"

        Report1.ReportFileName = My.Application.Info.DirectoryPath & "\Report\I_RDTypeGoodSumRepRls.rpt"
        Report1.Connect = objConnect.ODBCRepConnect
        Report1.RetrieveDataFiles()

        Dim sStr As String
        ''دريافت اطلاعات از سرور متصل شده
        sStr = Report1.DataFiles(0)
        ' Keeps the stored data file name from its first "." onward and prefixes the connected
        ' database name, so "OldDb.dbo.Proc" becomes the current database name followed by
        ' ".dbo.Proc".
        Report1.DataFiles(0) = Trim(objConnect.DatabaseName) & Mid(sStr, InStr(1, sStr, "."))

        ' The first parameter is the first four characters of the start date text.
        Report1.StoredProcParam(0) = Mid(mseFDate.Text, 1, 4)
        Report1.StoredProcParam(1) = DateConvert.DtoN(mseFDate.Text)
        Report1.StoredProcParam(2) = DateConvert.DtoN(mseEDate.Text)
        Report1.StoredProcParam(3) = DataCombo1.SelectedValue
        Report1.StoredProcParam(4) = ProdCode1.Text

        Report1.Formulas(0) = "InvName = '" & DataCombo1.Text & "'"
        Report1.Formulas(1) = "FDate = '" & mseFDate.Text & "'"
        Report1.Formulas(2) = "EDate = '" & mseEDate.Text & "'"
        Report1.Formulas(10) = "UserName ='" & MyUserName & "'"
        ' Setting Action to 1 runs the report with the values assigned above.
        Report1.Action = 1
    End Sub
    Private Sub frmRDTypeGoodSumRls_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        DataCombo1.SelectedValue = CStr(1)
        mseFDate.Text = DateConvert.NtoD(objYear.StartDate)
        mseEDate.Text = DateConvert.sdate()
    End Sub
End Class
