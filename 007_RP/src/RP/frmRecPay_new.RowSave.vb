' Validates and commits one receive-or-pay row from the entry controls into the fgList grid, then
' readies the next row. The click handler runs its checks in order: required fields, cheque
' duplicates in RecPayV, the customer-account match, reference duplicates within the grid and the
' remaining-amount warning. Any failed check focuses the offending control and exits before the
' grid changes. Once all checks pass, it writes the row's columns, moves to a new blank row and
' calls calcRem. It then prefills the inputs from the saved row and from remPrice and remTax.
Imports System.Data.SqlClient
Imports JMPUB
Imports C1.Win.C1FlexGrid
Imports DevExpress.XtraLayout.Utils
Imports System.Data.SqlTypes
Imports DevExpress.XtraPrinting
Imports DevExpress.Utils

Namespace RP
Partial Friend Class frmRecPay_new
	Inherits DevExpress.XtraEditors.XtraForm

	''' <summary>
	''' Written into column 9 of every saved row.
	''' </summary>
	Public RPID As Integer
	Public AstCode As Integer
	''' <summary>
	''' Written into column 10 of every saved row.
	''' </summary>
	Public AccCondition As Byte
	''' <summary>
	''' A value of 1 checks cheque duplicates by cheque number plus bank name. Any other value
	''' checks by cheque number plus DetailCode2.
	''' </summary>
	Public RecOrPay As Byte
	''' <summary>
	''' When True, the cheque duplicate queries leave out rows with the current FinancYear and
	''' ReceiveNo, so an edited document does not clash with itself.
	''' </summary>
	Private modifyFlag As Boolean
	''' <summary>
	''' Read right after calcRem runs, to prefill the next row's price and to choose where focus
	''' goes.
	''' </summary>
	Private remPrice As Double
	Private remTax As Double

#Region "ROWS"
	Private Sub cmdRowSave_Click(eventSender As Object, eventArgs As EventArgs) Handles cmdRowSave.Click
		If txtBaseNo.Visible = True And (Trim(txtBaseNo.Text) = "" Or Trim(txtBaseYear.Text) = "") Then
			Message.Msg(".شماره مرجع را وارد كنيد", MsgBoxStyle.OkOnly)
			txtBaseNo.Focus()
			Exit Sub
		End If
		If CheqNo.Visible = True And Trim(CheqNo.Text) = "" Then
			Message.Msg(lblDesc1.Text.Trim & " را وارد كنيد", MsgBoxStyle.OkOnly)
			CheqNo.Focus()
			Exit Sub
		End If
		If DetailDesc1.Visible = True And Trim(DetailCode1.Text) = "" Then
			Message.Msg(lblDetail1.Text & " را وارد كنيد", MsgBoxStyle.OkOnly)
			DetailCode1.Focus()
			Exit Sub
		End If
		If Branch.Text = "" Then
			Message.Msg(".تفصیل شعبه  را وارد كنيد", MsgBoxStyle.OkOnly)
			Branch.Focus()
			Exit Sub
		End If
		If CheqNo.Visible = True Then
			' Both branches also filter on the selected device type, so the same cheque number
			' under another device is not treated as a duplicate.
			If RecOrPay = 1 Then
				' The cheque number is cast to text and joined to BankName, so the value matched
				' is the trimmed cheque text directly followed by the bank name. Quotes are
				' doubled before being placed in the literal.
				strSQL = " RPCode = " & Str(RecOrPay) & " And cast (CheqNo as  varchar(20)) + BankName ='" & Replace(Trim(CheqNo.Text), "'", "''") & Replace(BankName.Text, "'", "''") & "' AND DevID =" & DeviceType.SelectedValue
				If modifyFlag = True Then
					strSQL = strSQL & " AND (FinancYear <> " & Val(FinancYear.Text) & " or ReceiveNo <> " & Val(ReceiveNo.Text) & " ) "
				End If
				RecPay = UseX("RecPayV", strSQL, Nothing, "", 0, 200, False, 3600)
				If RecPay.Rows.Count > 0 Then
					Message.Msg("اين چك قبلا دريافت شده است", MsgBoxStyle.OkOnly)
					CheqNo.Focus()
					RecPay.Dispose()
					Exit Sub
				End If
				RecPay.Dispose()
				' Credit days are only required when the cheque-date and reference fields are both
				' shown.
				If Trim(CreditDays.Text) = "" And StrCheqDate.Visible = True And txtBaseNo.Visible = True Then
					Message.Msg("تاخیر مشخص گردد", MsgBoxStyle.OkOnly)
					CreditDays.Focus()
					Exit Sub
				End If
			Else
				strSQL = " RPCode = " & Str(RecOrPay) & " And CheqNo = '" & Replace(CheqNo.Text, "'", "''") & "' And DetailCode2 = " & Val(DetailCode2.Text) & " AND DevID = " & DeviceType.SelectedValue
				If modifyFlag = True Then
					strSQL = strSQL & " AND (FinancYear <> " & Val(FinancYear.Text) & " or ReceiveNo <> " & Val(ReceiveNo.Text) & " ) "
				End If
				RecPay = UseX("RecPayV", strSQL, Nothing, "", 0, 200, False, 3600)
				If RecPay.Rows.Count > 0 Then
					Message.Msg("اين چك قبلا پرداخت شده است", MsgBoxStyle.OkOnly)
					CheqNo.Focus()
					RecPay.Dispose()
					Exit Sub
				End If
				RecPay.Dispose()
			End If
		End If
		' Runs only for device type 1 on receipts with a reference field, and only when the
		' current device row has IsChange True and IsSayad 1 (a null IsSayad counts as 1).
		If DevType = 1 And RecOrPay = 1 And txtBaseNo.Visible And NullCheck(rsCurDevice.Rows(0)("IsChange"), False) = True And NullCheck(rsCurDevice.Rows(0)("IsSayad"), 1) = 1 Then
			Dim rs As DataTable = SelectX("Select C.Fax,C.Dsc1, C.Dsc2,C.Dsc7,C.Dsc8,C.Dsc3,A.DetailClass,C.Spec23,C.Spec24,C.Spec26 From CompanyPersonIdent C Right Outer Join A_DetailAccIdent A On A.DetailAccCode = C.CompanyCode " & _
			"  Where DetailAccCode = " & Val(Trim(DetailCode1.Text)), Nothing, "", True, 0, 200, False, False, 3600)
			' Rows whose DetailClass is 239 skip the account match entirely.
			If rs.Rows(0)("DetailClass") <> 239 Then
				Dim strShomareHesabDiscount As String = Trim(NullCheck(rs.Rows(0)("Fax"), ""))
				Dim strInsuranceAcc As String = Trim(NullCheck(rs.Rows(0)("Dsc1"), ""))
				Dim strTaxAcc As String = Trim(NullCheck(rs.Rows(0)("Dsc2"), ""))
				Dim strTaxAgreeAcc As String = Trim(NullCheck(rs.Rows(0)("Dsc7"), ""))
				Dim strInsuranceAgreeAcc As String = Trim(NullCheck(rs.Rows(0)("Dsc8"), ""))
				Dim strDiscountAcc As String = NullCheck(rs.Rows(0)("Dsc3"), -1)
				Dim strOtherPayAcc As String = Trim(NullCheck(rs.Rows(0)("Spec23"), ""))
				Dim strOtherPayAccObr As String = Trim(NullCheck(rs.Rows(0)("Spec24"), ""))
				Dim strVahedKolMoeen As String = Trim(NullCheck(rs.Rows(0)("Spec26"), ""))
				' Blank or non-integer account fields become "-1", so they cannot equal a real
				' account number typed in Account.
				strShomareHesabDiscount = IIf(strShomareHesabDiscount <> "" And IsInt(strShomareHesabDiscount), strShomareHesabDiscount, "-1")
				strInsuranceAcc = IIf(strInsuranceAcc <> "" And IsInt(strInsuranceAcc), strInsuranceAcc, "-1")
				strTaxAcc = IIf(strTaxAcc <> "" And IsInt(strTaxAcc), strTaxAcc, "-1")
				strTaxAgreeAcc = IIf(strTaxAgreeAcc <> "" And IsInt(strTaxAgreeAcc), strTaxAgreeAcc, "-1")
				strOtherPayAcc = IIf(strOtherPayAcc <> "" And IsInt(strOtherPayAcc), strOtherPayAcc, "-1")
				' The discount account is not checked with IsInt. Blank text, or text whose Val is
				' 0 (for example "abc" or "0"), becomes "-1", and any other text is kept as it is.
				strDiscountAcc = IIf(strDiscountAcc <> "", IIf(Val(strDiscountAcc) = 0, "-1", strDiscountAcc), "-1")
				strOtherPayAccObr = IIf(strOtherPayAccObr <> "" And IsInt(strOtherPayAccObr), strOtherPayAccObr, "-1")
				strInsuranceAgreeAcc = IIf(strInsuranceAgreeAcc <> "" And IsInt(strInsuranceAgreeAcc), strInsuranceAgreeAcc, "-1")
				strVahedKolMoeen = IIf(strVahedKolMoeen <> "" And IsInt(strVahedKolMoeen), strVahedKolMoeen, "-1")

				' The entered Account must equal at least one of the nine customer accounts, or
				' the row is rejected.
				If Not (strShomareHesabDiscount = Trim(Account.Text) Or strInsuranceAcc = Trim(Account.Text) Or strTaxAcc = Trim(Account.Text) Or strTaxAgreeAcc = Trim(Account.Text) Or strInsuranceAgreeAcc = Trim(Account.Text) Or strDiscountAcc = Trim(Account.Text) Or strOtherPayAcc = Trim(Account.Text) Or strOtherPayAccObr = Trim(Account.Text) Or strVahedKolMoeen = Trim(Account.Text)) Then
					rs.Dispose()
					MsgBox("حساب جاری با هیچکدام از حسابهای تعریف شده مشتری مطابقت ندارد", MsgBoxStyle.Critical, "توجه")
					Account.Focus()
					Exit Sub
				End If
			End If
		End If

		Dim i As Integer
		With fgList
			Dim strTable As String = ""
			' Base filter shared by both reference lookups; the column that holds the reference
			' number is appended below according to BaseType.
			Dim strSQL1 As String = "TypeNo =" & adcRecPayType.Current("BaseTypeNo") & " AND FinancYear = " & Val(txtBaseYear.Text) & " AND "
			If txtBaseNo.Visible Then
				' Scans rows 1 to Rows-2, skipping header row 0, the last row and the row being edited. Column 2 holds
				' the reference number. Rows checked before a match are reset to black, and the
				' first match is marked red.
				For i = 1 To .Rows - 2
					If i <> .Row AndAlso Trim(fgList.TextMatrix(i, 2)) = Trim(txtBaseNo.Text) Then
						MsgBox(" این سطربا شماره مرجع مشابه در ردیف های قرمز موجود است -تکراری")
						fgList.Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpForeColor, i, 5) = Color.Red
						txtBaseNo.Focus()
						Exit Sub
					Else
						fgList.Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpForeColor, i, 5) = Color.Black
					End If
				Next
				If adcRecPayType.Current("BaseType") = 3 Then
					strSQL1 = strSQL1 & " RDBaseNo = " & Val(txtBaseNo.Text)
					strTable = "GoodRDBaseV"
				ElseIf adcRecPayType.Current("BaseType") = 5 Then
					strSQL1 = strSQL1 & " FactNo = " & Val(txtBaseNo.Text)
					strTable = "R_vwFactPriceRem"
				End If
				Dim rs1 As DataTable = UseX(strTable, strSQL1, Nothing, "", 0, 200, False, 3600)
				If rs1.Rows.Count > 0 Then
					' Only an excess above 100 triggers the prompt. For example, a row price of
					' 1,500,000 against remPrice 1,000,000 gives 500,000, so the user is asked; an
					' excess of 80 is saved without asking.
					If RowPrice.Value - rs1.Rows(0)("remPrice") > 100 Then
						If MsgBox("مبلغ" & RowPrice.Value - rs1.Rows(0)("remPrice") & "ریال از باقیمانده فاکتور بیشتر است ثبت شود؟", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
							Exit Sub
						End If
					End If
				End If
				.TextMatrix(.Row, 11) = adcRecPayType.Current("BaseTypeNo")
				.TextMatrix(.Row, 1) = txtBaseYear.Text
				.TextMatrix(.Row, 2) = txtBaseNo.Text
				.TextMatrix(.Row, 12) = adcRecPayType.Current("BaseType")
				' Column 7 is written again further down, which turns blank credit days into "0".
				.TextMatrix(.Row, 7) = CreditDays.Text
			Else
				.TextMatrix(.Row, 11) = ""
				.TextMatrix(.Row, 1) = ""
				.TextMatrix(.Row, 2) = ""
				.TextMatrix(.Row, 12) = ""
				.TextMatrix(.Row, 7) = "0"
			End If
			.TextMatrix(.Row, 13) = adcRecPayType.Current("AstCode")
			' A null MaliatAstCode is stored as 0.
			.TextMatrix(.Row, 14) = IIf(IsDBNull(adcRecPayType.Current("MaliatAstCode")), 0, adcRecPayType.Current("MaliatAstCode"))
			If DetailCode1.Visible = True Then
				.TextMatrix(.Row, 4) = DetailCode1.Text
			Else
				.TextMatrix(.Row, 4) = ""
			End If
			If BranchItem.Visible And chkLBLBranchItem.CheckState = CheckState.Checked And Trim(BranchItem.Text) <> "" Then
				.TextMatrix(.Row, 15) = BranchItem.Text
			Else
				' The branch item is kept only when the field is visible, its checkbox is checked
				' and the text is non-blank; in every other case 0 is stored.
				.TextMatrix(.Row, 15) = 0
			End If

			If RowTax.Visible Then
				.TextMatrix(.Row, 6) = RowTax.Value
			Else
				.TextMatrix(.Row, 6) = "0"
			End If
			.TextMatrix(.Row, 5) = RowPrice.Value
			.TextMatrix(.Row, 7) = IIf(Trim(CreditDays.Text) = "", "0", CreditDays.Text)

			.TextMatrix(.Row, 3) = RPDsc.Text
			.TextMatrix(.Row, 8) = RowDesc.Text
			.TextMatrix(.Row, 9) = RPID
			.TextMatrix(.Row, 10) = AccCondition
			' Saving the last row adds a new one, so there is always a blank row below to move to.
			If .Row = .Rows - 1 Then
				.Rows = .Rows + 1
			End If
			.Row = .Row + 1
			' Scrolls so that the newest row stays in view.
			.TopRow = .Rows - 1
			calcRem()
			' With no RPDsc entered, the next row copies the RPID saved in column 9 and, when
			' editable and empty, the detail code from column 4.
			If RPDsc.Text = "" Then
				RPDsc.Value = .TextMatrix(.Row - 1, 9)
				If DetailCode1.Visible = True And DetailCode1.ReadOnly = False And DetailCode1.Text = "" Then
					DetailCode1.Text = .TextMatrix(.Row - 1, 4)
					' CInt fails if the copied column 4 text is blank or not numeric.
					RetDetailDesc(CInt(DetailCode1.Text), DetailDesc1.Text)
				End If
				' Only non-zero amounts are replaced by the remaining values, so a field left at 0
				' stays at 0.
				If RowPrice.Value <> 0 Then
					RowPrice.Value = remPrice
				End If
				If RowTax.Value <> 0 Then
					RowTax.Value = remTax
				End If
			End If
			' When nothing remains to allocate, focus jumps to the save button; otherwise it
			' returns to the entry fields for another row.
			If remPrice = 0 Then
				cmdSave.Focus()
			Else
				txtRPID.Focus()
			End If
			' Runs again because the price and tax fields may have just been prefilled.
			calcRem()
		End With

	End Sub

#End Region

End Class
End Namespace
