' Runs a report for the product code typed into ProdCode1. It points the report's first data file
' at the current database and passes the user name to a report formula. cmdRep_Click does all the
' setup. Command1 picks a printer for the same report object.
Option Strict Off
Option Explicit On
Imports JMPUB.message
Imports JMPUB.Pub1
Imports JMPUB.Tools
Friend Class frmStandardFeeRep
	Inherits DevExpress.XtraEditors.XtraForm
	
	'-------------------------فراخواني گزارش-------------------------

	Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click

		Me.Close()

	End Sub
	
	Private Sub cmdRep_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRep.Click
		
		Dim str As String
        If ProdCode1.Text = "" Then
            Msg("كالا را وارد كنيد.", MsgBoxStyle.Critical)
        Else
            DevTools.RearangeStatusRibbon(" بازيابي اطلاعات ")

            Report1.ReportFileName = objConnect.RepPath & " \..\sisrep\invacc \AR06.rpt"
            Report1.Connect = objConnect.ODBCRepConnect
            ' Data files are read only after the file name and connection are set, because the
            ' next lines rewrite the first one.
            Report1.RetrieveDataFiles()
            str = Report1.DataFiles(0)
            ' Keeps everything from the first dot onward and replaces the database name, so
            ' OldDb.dbo.Items becomes NewDb.dbo.Items when DatabaseName is NewDb.
            Report1.DataFiles(0) = Trim(objConnect.DatabaseName) & Mid(str, InStr(1, str, "."))

            ' Text made only of spaces passes the empty check above but trims to empty, so "%" is
            ' sent instead.
            Report1.StoredProcParam(0) = IIf(Trim(ProdCode1.Text) <> "", ProdCode1.Text, "%")
            Report1.Formulas(10) = "UserName ='" & MyUserName & "'"

            Report1.Action = 1

            Me.Cursor = System.Windows.Forms.Cursors.Default
            DevTools.RearangeStatusRibbon("")
        End If
		
	End Sub
	
	Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
		
		Report1.PrinterSelect()
		
	End Sub
	
	Private Sub frmStandardFeeRep_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
		
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		
		MoveHandle(KeyCode)
		
	End Sub
	
	Private Sub frmStandardFeeRep_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
		CFP(Me)
		
	End Sub
	
	Private Sub ProdCode1_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ProdCode1.Enter
		
		
		ProdCode1.SelectAll()
		
	End Sub
	
	Private Sub Date1_GotFocus()
		
	End Sub
	
	Private Sub Date2_GotFocus()
		
	End Sub
End Class
