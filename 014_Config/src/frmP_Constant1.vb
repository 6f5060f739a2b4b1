' Edits the settings record held in the p_constant table. On load, the whole table is read into
' P_Cons and the first row's columns are copied into same-named controls. cmdUpdate_Click writes
' every control back in one UPDATE statement. Numeric fields pass through SqlNumber, so the SQL
' text always uses invariant number formatting, and any parse or execution error ends in a single
' failure message.
Imports JMPUB.SQLLib
Imports JMPUB.Tools
Partial Friend Class frmP_Constant1
	Inherits DevExpress.XtraEditors.XtraForm
	''' <summary>
	''' Filled once during Load; only its first row is ever read.
	''' </summary>
	Dim P_Cons As DataTable
	Private Sub frmP_Constant1_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Must run before loadingdataS, which reads Rows(0) of this table.
        P_Cons = UseX("p_constant")
        Call loadingdataS()
	End Sub
	Private Sub frmP_Constant1_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
		' Restores the default cursor whenever the form closes.
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
	End Sub
	
	Private Sub cmdUpdate_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdUpdate.Click
		Dim SQLC As String = ""
		' Any exception jumps to err_Renamed, including a FormatException from SqlNumber on an
		' empty or non-numeric box, so no statement is executed in that case.
		On Error GoTo err_Renamed
		' The statement has no WHERE clause, so it sets these columns on every row of p_constant.
		SQLC = "UPDATE  p_constant  SET "
		SQLC = SQLC & "CYear=" & SqlNumber(CYear.Text)
		SQLC = SQLC & ", CoeOver=" & SqlNumber(CoeOver.Text)
		SQLC = SQLC & ", CoeNight=" & SqlNumber(CoeNight.Text)
		SQLC = SQLC & ", CoeAbsence=" & SqlNumber(CoeAbsence.Text)
		SQLC = SQLC & ", SinglFood=" & SqlNumber(SinglFood.Text)
		SQLC = SQLC & ", SuportFood=" & SqlNumber(SuportFood.Text)
		SQLC = SQLC & ", MarideBonAmnt=" & SqlNumber(MarideBonAmnt.Text)
		SQLC = SQLC & ", SinglBonAmnt=" & SqlNumber(SinglBonAmnt.Text)
		SQLC = SQLC & ", Lunch=" & SqlNumber(Lunch.Text)
		SQLC = SQLC & ", defLunch=" & SqlNumber(defLunch.Text)
        SQLC = SQLC & ", TraficAmnt=" & SqlNumber(TraficAmnt.Text)
		SQLC = SQLC & ", NTaxYearGift=" & SqlNumber(NTaxYearGift.Text)
		SQLC = SQLC & ", MaxYearGift=" & SqlNumber(MaxYearGift.Text)
		SQLC = SQLC & ", TrainBoxPrcnt=" & SqlNumber(TrainBoxPrcnt.Text)
		SQLC = SQLC & ", VacTime=" & SqlNumber(VacTime.Text)
		SQLC = SQLC & ", CoeFriday=" & SqlNumber(CoeFriday.Text)
		SQLC = SQLC & ", AstAdvance=" & SqlNumber(AstAdvance.Text)
        SQLC = SQLC & ", IsOverLaw=" & SqlNumber(IsOverLaw.Text)
		SQLC = SQLC & ", KarAst=" & SqlNumber(KarAst.Text)
		SQLC = SQLC & ", DocDateDay=" & SqlNumber(DocDateDay.Text)
		SQLC = SQLC & ", coeOverHoliday=" & SqlNumber(coeOverHoliday.Text)
		' Text fields are wrapped in single quotes with any embedded quote doubled, so O'Neil
		' becomes 'O''Neil'.
		SQLC = SQLC & ", motto='" & Replace(motto.Text, "'", "''") & "'"
		SQLC = SQLC & ", MaxDayInMonth12=" & SqlNumber(MaxDayInMonth12.Text)
		SQLC = SQLC & ", AstCredAdvance=" & SqlNumber(AstCredAdvance.Text)
		SQLC = SQLC & ", DetailCredAdvance=" & SqlNumber(DetailCredAdvance.Text)
		SQLC = SQLC & ", AdvancePercent=" & SqlNumber(AdvancePercent.Text)
		' Check boxes are written as the literals 1 or 0.
		SQLC = SQLC & ", IsAdvanceAfterLoan=" & IIf(IsAdvanceAfterLoan.Checked, "1", "0")
		SQLC = SQLC & ", IsAdvandeMakeDoc=" & IIf(IsAdvandeMakeDoc.Checked, "1", "0")
		SQLC = SQLC & ", CoeIncVac=" & SqlNumber(CoeIncVac.Text)
		SQLC = SQLC & ", MinDayBonAmnt=" & SqlNumber(MinDayBonAmnt.Text)
        SQLC = SQLC & ", DocAutoFlag=" & IIf(docautoflag.Checked, "1", "0")
        SQLC = SQLC & ", DayOfBuyWork=" & SqlNumber(dayofbuywork.Text)
        SQLC = SQLC & ", FishReport='" & Replace(FishReport.Text, "'", "''") & "'"
        SQLC = SQLC & ", GiftPayType=" & SqlNumber(GiftPayType.Text)
		SQLC = SQLC & ", ShiftType=" & SqlNumber(ShiftType.Text)
		' A negative result from ExecuteX counts as a failure and goes to the same message as a
		' thrown error.
		If ExecuteX(SQLC) < 0 Then
			GoTo err_Renamed
		Else
			MsgBox("ثبت شد")
		End If
        
		' Keeps the success path from falling through into the failure message.
		Exit Sub
		
err_Renamed: 
		MsgBox("ثبت نشد", MsgBoxStyle.Critical)
	End Sub
	
	Private Sub cmdClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdClose.Click
		Me.Close()
	End Sub
	
	''' <summary>
	''' Parses with invariant culture and float style, then prints the number invariantly. For
	''' example, "1e3" becomes 1000 and "2.50" stays 2.50, while "1,5" or "" throws and the caller
	''' reports a failure.
	''' </summary>
	Private Function SqlNumber(ByVal value As String) As String
		Return Decimal.Parse(value, System.Globalization.NumberStyles.Float, System.Globalization.CultureInfo.InvariantCulture).ToString(System.Globalization.CultureInfo.InvariantCulture)
	End Function
	
	''' <summary>
	''' Copies row 0 into the controls by column name. If the table is empty, Rows(0) throws here.
	''' </summary>
	Private Sub loadingdataS()
		With P_Cons
			CYear.Text = .Rows(0).Item("CYear")
			CoeOver.Text = .Rows(0).Item("CoeOver")
			CoeNight.Text = .Rows(0).Item("CoeNight")
			CoeAbsence.Text = .Rows(0).Item("CoeAbsence")
			SinglFood.Text = .Rows(0).Item("SinglFood")
			SuportFood.Text = .Rows(0).Item("SuportFood")
			MarideBonAmnt.Text = .Rows(0).Item("MarideBonAmnt")
			SinglBonAmnt.Text = .Rows(0).Item("SinglBonAmnt")
			Lunch.Text = .Rows(0).Item("Lunch")
			defLunch.Text = .Rows(0).Item("defLunch")
            TraficAmnt.Text = .Rows(0).Item("TraficAmnt")
			NTaxYearGift.Text = .Rows(0).Item("NTaxYearGift")
			MaxYearGift.Text = .Rows(0).Item("MaxYearGift")
			TrainBoxPrcnt.Text = .Rows(0).Item("TrainBoxPrcnt")
			VacTime.Text = .Rows(0).Item("VacTime")
			CoeFriday.Text = .Rows(0).Item("CoeFriday")
			AstAdvance.Text = .Rows(0).Item("AstAdvance")
            IsOverLaw.Text = .Rows(0).Item("IsOverLaw")
			KarAst.Text = .Rows(0).Item("KarAst")
			DocDateDay.Text = .Rows(0).Item("DocDateDay")
			coeOverHoliday.Text = .Rows(0).Item("coeOverHoliday")
			motto.Text = .Rows(0).Item("motto")
			MaxDayInMonth12.Text = .Rows(0).Item("MaxDayInMonth12")
			' Unlike the other columns, which are assigned directly, these two go through
			' NullCheck with a default of 0.
			AstCredAdvance.Text = NullCheck(.Rows(0).Item("AstCredAdvance"), 0)
			DetailCredAdvance.Text = NullCheck(.Rows(0).Item("DetailCredAdvance"), 0)
			AdvancePercent.Text = .Rows(0).Item("AdvancePercent")
			' The check boxes take the column value directly as their Checked state.
			IsAdvanceAfterLoan.Checked = .Rows(0).Item("IsAdvanceAfterLoan")
			IsAdvandeMakeDoc.Checked = .Rows(0).Item("IsAdvandeMakeDoc")
			CoeIncVac.Text = .Rows(0).Item("CoeIncVac")
			MinDayBonAmnt.Text = .Rows(0).Item("MinDayBonAmnt")
            docautoflag.Checked = .Rows(0).Item("docautoflag")
            dayofbuywork.Text = .Rows(0).Item("dayofbuywork")
            FishReport.Text = .Rows(0).Item("FishReport")
            GiftPayType.Text = .Rows(0).Item("GiftPayType")
			ShiftType.Text = .Rows(0).Item("ShiftType")
		End With
	End Sub
End Class
