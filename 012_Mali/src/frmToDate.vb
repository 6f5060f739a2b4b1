' Collects a financial year, a start date and an end date, then runs a report file whose stored
' procedure parameters and formulas are built from them. Load fills the fields from the shared
' Pub1 year and current date. Enter moves focus through FinancYear, ToDate, ssdoctype(0) and
' cmdReport. cmdReport_Click checks the end date, points the report at the current database, fills
' its parameters and runs it. reportName must be set before the report button is clicked.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Drawing.Color
Imports JMPUB
Imports Microsoft.VisualBasic.Compatibility
Partial Friend Class frmToDate
	Inherits DevExpress.XtraEditors.XtraForm
	Public TempTable As String
	Public reportName As String
	Public ReportView As String
	Public ReportFilter As String
	''' <summary>
	''' Set to -1 when the first ssdoctype option is checked and 0 otherwise, then sent as parameter
	''' 8.
	''' </summary>
	Dim DocType As Short
	
	Private Sub FinancYear_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles FinancYear.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000

		If KeyCode = System.Windows.Forms.Keys.Enter Then
			ToDate.Focus()
		End If
	End Sub
	
	
	Private Sub frmToDate_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		
	End Sub
	
	Private Sub frmToDate_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Call CFP(Me)
		
		FinancYear.Text = Pub1.objYear.Financyear
		' The start date is kept as a number and converted back to date text for display.
		FDate.Text = DateConvert.NtoD(Pub1.objYear.StartDate)
		ToDate.Text = Pub1.curDate
	End Sub
	
	Private Sub FinancYear_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles FinancYear.Enter
		FinancYear.SelectAll()
	End Sub
	
	Private Sub cmdReport_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdReport.Click
		' An untouched date mask counts as empty and falls back to the current date.
		If ToDate.Text = "____/__/__" Then ToDate.Text = Pub1.curDate
		Dim s As Object = JMPUB.DateConvert.DtoN(ToDate.Text)
		' DtoN returns a negative value for date text it cannot convert.
		If s < 0 Then
            JMPUB.Message.Msg("تاريخ ابتداصحيح نيست", MsgBoxStyle.Critical)
			ToDate.Focus()
			Exit Sub
		Else
            If ssdoctype(0).Checked = True Then
                DocType = -1
            Else
                DocType = 0
            End If
            ' Gives the first day of the end date's month: "1399/05/20" keeps "1399/05/" and
            ' becomes "1399/05/01" before conversion.
            Dim startTemp As Integer = DateConvert.DtoN(VB.Left(ToDate.Text, 7) & "01")
            Report1.Connect = Pub1.objConnect.ODBCRepConnect
            Report1.ReportFileName = Pub1.Mali_RepPath & "\" & reportName & ".rpt"

            Report1.RetrieveDataFiles()
            Dim strData As String

            ' Keeps the text from the first "." onward and swaps in the current database name, so
            ' "OldDb.dbo.T" becomes "NewDb.dbo.T".
            strData = Report1.DataFiles(0)
            Report1.DataFiles(0) = Trim(Pub1.objConnect.DatabaseName) & Mid(strData, InStr(1, strData, "."))

            ' Parameter positions must match the stored procedure, and positions 3 to 6 pass
            ' "default".
            Report1.StoredProcParam(0) = FinancYear.Text
            Report1.StoredProcParam(1) = DateConvert.DtoN(FDate.Text)
            Report1.StoredProcParam(2) = FDate.Text
            Report1.StoredProcParam(3) = "default"
            Report1.StoredProcParam(4) = "default"
            Report1.StoredProcParam(5) = "default"
            Report1.StoredProcParam(6) = "default"
            Report1.StoredProcParam(7) = startTemp
            Report1.StoredProcParam(8) = DocType
            Report1.StoredProcParam(9) = DateConvert.DtoN(ToDate.Text)
            Report1.StoredProcParam(10) = ToDate.Text

            ' Reads the month from characters 6 and 7. m4 is the previous month, so month 1 wraps
            ' to 12.
            Dim m1 As Double = Val(VB.Right(VB.Left(ToDate.Text, 7), 2))
            Dim m4 As Double = IIf(m1 <> 1, m1 - 1, 12)
            Report1.Formulas(4) = "_CurM= '" & Pub1.ArrayMonth(m1) & "' "
            Report1.Formulas(3) = "_LastM= '" & Pub1.ArrayMonth(m4) & "' "
            Report1.Formulas(5) = "repdate='" & Trim(Pub1.curDate) & "' "
            Report1.Formulas(10) = "UserName ='" & Pub1.MyUserName & "'"
            ' Setting Action to 1 runs the report.
            Report1.Action = 1
            Exit Sub

		End If
	End Sub
	
	Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click
		Me.Close()
	End Sub
	
	Private Sub ssdoctype_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles ssdoctype.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
        Dim Index As Short = ssdoctype.GetIndex(eventSender)

		If KeyCode = System.Windows.Forms.Keys.Enter Then
			cmdReport.Focus()
		End If
	End Sub
	
	Private Sub ToDate_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles ToDate.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		
		If KeyCode = System.Windows.Forms.Keys.Enter Then
			ssdoctype(0).Focus()
		End If
	End Sub
End Class
