' Edits one row of the parent form's grid, pf.fgList, as a dialog: activation copies column
' captions and column visibility from the grid's header row, and the user fills in good code,
' amounts and fee. Leaving fields recomputes amount and price, and leaving the good code runs
' GoodCode_Valid, which loads stock data and a fee chosen by pf.FeeRetrieveType. OK writes every
' field into pf.fgList.Row and, when JMPUB.Pub1.bool1 is False, appends a blank row. pf must be
' assigned before the form is shown, and the form is hidden, not closed, so it can be reused.
Option Strict Off
Option Explicit On
Imports DevExpress.XtraEditors
Friend Class frmGRDBchild
	Inherits DevExpress.XtraEditors.XtraForm
	''' <summary>
	''' Good code as it was when the box got focus; GoodCode_Leave restores it when validation
	''' fails.
	''' </summary>
	Dim preGoodCode As String
	''' <summary>
	''' Column indexes into pf.fgList, which must match the parent grid's layout; row 0 of that grid
	''' holds the header captions read on activation.
	''' </summary>
	Const clBaseTypeNo As Short = 1
	Const clBaseYear As Short = 2
	Const clBaseNo As Short = 3
	Const clCompFlag As Short = 4
	Const clBaseItemRow As Short = 5
	Const clGoodCode As Short = 6
	Const clGoodName As Short = 7
	Const clBatchNo As Short = 8
	Const clStock As Short = 9
	Const clLogicalStock As Short = 10
	Const clSecondAmount As Short = 11
	Const clSecondUnit As Short = 12
	Const clUnitsRatio As Short = 13
	Const clAmount As Short = 14
	Const clCountUnit As Short = 15
	Const clFee As Short = 16
	Const clPrice As Short = 17
	Const clItemDesc1 As Short = 18
	Const clItemDesc2 As Short = 19
	Const clItemDesc3 As Short = 20
	Const clItemDesc4 As Short = 21
	Const clRowDesc As Short = 22
	Const clBaseID As Short = 23
	Const clID As Short = 24
	Const clItemDesc5 As Short = 25
	Const clBOMid As Short = 26
	Const clItemRow As Short = 27
	Const clBatchYear As Short = 28
	Dim loopindex As Short
	''' <summary>
	''' Parent form; nearly every handler reads its grid or settings, so it must be set before this
	''' form is activated.
	''' </summary>
	Public pf As frmGRDB
	''' <summary>
	''' Cleared by GoodCode_Valid after a good code is found.
	''' </summary>
	Public baseid As String
	Public id As String
	
	Private Sub Amount_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles amount.Enter
		amount.SelectAll()
	End Sub
	
	Private Sub amount_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles amount.Leave
		' Price is fee times amount after PriceUnFormat; Val turns an empty or non-numeric text
		' into 0, so e.g. fee 1200 and amount 3 give 3600, while an empty fee gives 0.
		price.Text = Val(JMPUB.Tools.PriceUnFormat(fee.Text)) * Val(JMPUB.Tools.PriceUnFormat(amount.Text))
	End Sub
	
	Private Sub compflag_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles compflag.Enter
		
	End Sub
	
	
	Private Sub fee_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles fee.Enter
		fee.SelectAll()
	End Sub
	
	
	Private Sub fee_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles fee.Leave
		' Same product as in amount_Leave; the CStr/Val round trip leaves the numeric value
		' unchanged.
		price.Text = Val(CStr(Val(JMPUB.Tools.PriceUnFormat(fee.Text)) * Val(JMPUB.Tools.PriceUnFormat(amount.Text))))
	End Sub
	
	
	Private Sub frmGRDBchild_Activated(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
		' A later Focus call wins, so unitsratio takes focus over goodcode or amount whenever
		' stock and secondamount are both disabled.
		If goodcode.Enabled Then
			goodcode.Focus()
		Else
			amount.Focus()
		End If

		If (stock.Enabled = False) And (secondamount.Enabled = False) Then
			unitsratio.Focus()
		End If
		Debug.Print(pf.fgList.TextMatrix(0, 1))
		' Captions come from the grid's header row so the labels match the parent's column names.
		Label13.Text = pf.fgList.TextMatrix(0, clItemDesc1)
		Label14.Text = pf.fgList.TextMatrix(0, clItemDesc2)
		Label3.Text = pf.fgList.TextMatrix(0, clItemDesc3)
		Label6.Text = pf.fgList.TextMatrix(0, clItemDesc4)
		Label9.Text = pf.fgList.TextMatrix(0, clItemDesc5)
		' Each field and its label are shown only when the matching grid column is visible. Label5
		' is toggled both here and by the second-amount block below, so the second-amount column
		' decides its final state.
		If pf.fgList.ColHidden(clSecondUnit) Then
			secondunit.Visible = False
			Label5.Visible = False
		Else
			secondunit.Visible = True
			Label5.Visible = True
		End If
		If pf.fgList.ColHidden(clUnitsRatio) Then
			unitsratio.Visible = False
			Label7.Visible = False
		Else
			unitsratio.Visible = True
			Label7.Visible = True
		End If
		If pf.fgList.ColHidden(clFee) Then
			fee.Visible = False
			Label10.Visible = False
		Else
			fee.Visible = True
			Label10.Visible = True
		End If
		If pf.fgList.ColHidden(clPrice) Then
			price.Visible = False
			Label11.Visible = False
		Else
			price.Visible = True
			Label11.Visible = True
		End If
		If pf.fgList.ColHidden(clRowDesc) Then
			rowdesc.Visible = False
			Label12.Visible = False
		Else
			rowdesc.Visible = True
			Label12.Visible = True
		End If
		
		If pf.fgList.ColHidden(clStock) Then
			stock.Visible = False
			Label4.Visible = False
		Else
			stock.Visible = True
			Label4.Visible = True
		End If
		
		If pf.fgList.ColHidden(clSecondAmount) Then
			secondamount.Visible = False
			Label5.Visible = False
		Else
			secondamount.Visible = True
			Label5.Visible = True
		End If
		
		If pf.fgList.ColHidden(clItemDesc1) Then
			itemdesc1.Visible = False
			Label13.Visible = False
		Else
			itemdesc1.Visible = True
			Label13.Visible = True
		End If
		
		If pf.fgList.ColHidden(clItemDesc2) Then
			itemdesc2.Visible = False
			Label14.Visible = False
		Else
			itemdesc2.Visible = True
			Label14.Visible = True
		End If
		
		If pf.fgList.ColHidden(clItemDesc3) Then
			itemdesc3.Visible = False
			Label3.Visible = False
		Else
			itemdesc3.Visible = True
			Label3.Visible = True
		End If
		
		If pf.fgList.ColHidden(clItemDesc4) Then
			itemdesc4.Visible = False
			Label6.Visible = False
		Else
			itemdesc4.Visible = True
			Label6.Visible = True
		End If
		If pf.fgList.ColHidden(clItemDesc5) Then
			itemdesc5.Visible = False
			Label9.Visible = False
		Else
			itemdesc5.Visible = True
			Label9.Visible = True
		End If
	End Sub
	
	
	Private Sub frmGRDBchild_KeyDown(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		' Key 27 is Escape; it hides the form without writing anything to the grid.
		JMPUB.Tools.MoveHandle(KeyCode)
		If KeyCode = 27 Then
			Me.Hide()
		End If
	End Sub
	
	
	
	Private Sub GoodCode_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles goodcode.Enter
		' Saved so an invalid edit can be reverted on Leave. When the good has no second unit, Tab
		' skips the second amount and ratio; nothing here sets TabStop back to True.
		preGoodCode = goodcode.Text
		If secondunit.Text = "" Then
			secondamount.TabStop = False
			unitsratio.TabStop = False
		End If
		goodcode.SelectAll()
	End Sub
	
	Private Sub GoodCode_KeyDown(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles goodcode.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		Dim Key2 As Short
		Key2 = KeyCode
		DevTools.MoveHandleKey(Key2)
		' Key 113 is F2, which opens the good search; a parent with catType 3 uses the purchase
		' search kind instead of the general one.
		If KeyCode = 113 Then
			Dim enmSearchCode1 As JMPUB.Pub1.enmSearchCode
			Dim GoodCodeAs1 As System.Windows.Forms.Control
			Dim GoodNameAs1 As System.Windows.Forms.Control
			Dim CallType1 As JMPUB.Pub1.CallTypeEnum
			If pf.catType = 3 Then
				enmSearchCode1 = JMPUB.Pub1.enmSearchCode.GoodCode
				GoodCodeAs1 = goodcode
				GoodNameAs1 = goodname
				CallType1 = JMPUB.Pub1.CallTypeEnum.GoodSearchForPurchase
				Dsc_Srch.DscSrch(enmSearchCode1, GoodCodeAs1, GoodNameAs1, CallType1, "", 0, 0, 0, DevTools.DataLoadType.Common)
				' The control references held after DscSrch are assigned back to the form's
				' goodname and goodcode fields.
				goodname = GoodNameAs1
				goodcode = GoodCodeAs1
			Else
				enmSearchCode1 = JMPUB.Pub1.enmSearchCode.GoodCode
				GoodCodeAs1 = goodcode
				GoodNameAs1 = goodname
				CallType1 = JMPUB.Pub1.CallTypeEnum.GoodSearch
				Dsc_Srch.DscSrch(enmSearchCode1, GoodCodeAs1, GoodNameAs1, CallType1, "", 0, 0, 0, DevTools.DataLoadType.Common)
				goodname = GoodNameAs1
				goodcode = GoodCodeAs1
			End If
		End If
		' Escape hides the form without saving, as in the form-level KeyDown.
		If KeyCode = 27 Then Me.Hide()
	End Sub
	
	Private Sub GoodCode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles goodcode.Leave
		' Trimmed before validating; an empty code skips validation entirely, so clearing the box
		' is accepted, while a failed lookup restores preGoodCode.
		goodcode.Text = Trim(goodcode.Text)
		If goodcode.Text <> "" Then
			If Not GoodCode_Valid() Then
				goodcode.Text = preGoodCode
			End If
		End If
	End Sub
	
	Private Sub itemdesc1_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles itemdesc1.Enter
		itemdesc1.SelectAll()
	End Sub
	
	Private Sub itemdesc2_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles itemdesc2.Enter
		itemdesc2.SelectAll()
	End Sub
	
	Private Sub itemdesc3_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles itemdesc3.Enter
		itemdesc3.SelectAll()
	End Sub
	
	Private Sub itemdesc4_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles itemdesc4.Enter
		itemdesc4.SelectAll()
	End Sub
	
	Private Sub itemdesc5_Enter(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles itemdesc5.Enter
		itemdesc5.SelectAll()
	End Sub

	Private Sub okbutton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles okbutton.Click
		If goodcode.Enabled Then goodcode.Focus()
		' When bool1 is False (adding), the target is the last grid row, the blank row appended by
		' the previous OK; otherwise the current row is edited in place.
		If JMPUB.Pub1.bool1 = False Then pf.fgList.Row = pf.fgList.Rows - 1
		If goodcode.Text = "" Then
			MsgBox("براي تائيد كد كالا را وارد كنيذ      ", MsgBoxStyle.OkOnly, "خطا")
			If goodcode.Enabled Then goodcode.Focus()
		ElseIf (amount.Text = "") Or (Val(amount.Text) = 0) Then 
			MsgBox("براي تائيد مقدار اصلي را وارد كنيذ      ", MsgBoxStyle.OkOnly, "خطا")
			amount.Focus()
		Else
			' Copies each edited field into its column of the target row; the base, ID, BOM, batch
			' and item-row columns are not written here.
			pf.fgList.TextMatrix(pf.fgList.Row, clCompFlag) = compflag.CheckState
			pf.fgList.TextMatrix(pf.fgList.Row, clGoodCode) = goodcode.Text
			pf.fgList.TextMatrix(pf.fgList.Row, clGoodName) = goodname.Text
			pf.fgList.TextMatrix(pf.fgList.Row, clStock) = stock.Text
			pf.fgList.TextMatrix(pf.fgList.Row, clSecondAmount) = secondamount.Text
			pf.fgList.TextMatrix(pf.fgList.Row, clSecondUnit) = secondunit.Text
			pf.fgList.TextMatrix(pf.fgList.Row, clUnitsRatio) = unitsratio.Text
			pf.fgList.TextMatrix(pf.fgList.Row, clAmount) = amount.Text
			pf.fgList.TextMatrix(pf.fgList.Row, clCountUnit) = countunit.Text
			pf.fgList.TextMatrix(pf.fgList.Row, clFee) = fee.Text
			pf.fgList.TextMatrix(pf.fgList.Row, clPrice) = price.Text
			pf.fgList.TextMatrix(pf.fgList.Row, clRowDesc) = rowdesc.Text
			pf.fgList.TextMatrix(pf.fgList.Row, clItemDesc1) = itemdesc1.Text
			pf.fgList.TextMatrix(pf.fgList.Row, clItemDesc2) = itemdesc2.Text
			pf.fgList.TextMatrix(pf.fgList.Row, clItemDesc3) = itemdesc3.Text
			pf.fgList.TextMatrix(pf.fgList.Row, clItemDesc4) = itemdesc4.Text
			pf.fgList.TextMatrix(pf.fgList.Row, clItemDesc5) = itemdesc5.Text
			
			' goodcode was already checked to be non-empty, so this holds whenever it is reached;
			' in add mode a blank row is appended for the next entry.
			If compflag.CheckState Or goodcode.Text <> "" Or goodname.Text <> "" Or stock.Text <> "" Or secondamount.Text <> "" Or secondunit.Text <> "" Or unitsratio.Text <> "" Or amount.Text <> "" Or countunit.Text <> "" Or fee.Text <> "" Or price.Text <> "" Or rowdesc.Text <> "" Or itemdesc1.Text <> "" Or itemdesc2.Text <> "" Or itemdesc3.Text <> "" Or itemdesc4.Text <> "" Then
				If Not JMPUB.Pub1.bool1 Then pf.fgList.Rows = pf.fgList.Rows + 1
			End If
			Me.Hide()
		End If
	End Sub
	
	Private Sub price_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles price.Enter
		price.SelectAll()
	End Sub
	
	Private Sub RowDesc_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles rowdesc.Enter
		rowdesc.SelectAll()
	End Sub
	
	Private Sub rowdesc_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles rowdesc.Leave
	End Sub
	
	Private Sub secondamount_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles secondamount.Enter
		secondamount.SelectAll()
	End Sub
	
	Private Sub secondamount_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles secondamount.Leave
		If Not IsDBNull(Val(unitsratio.Text)) Then
			' Amount is the second amount times the units ratio, e.g. 4 × 12 gives 48; Str puts a
			' leading space before non-negative numbers. Price is then recomputed from the new
			' amount.
			amount.Text = Str(Val(secondamount.Text) * Val(unitsratio.Text))
		Else
			amount.Text = secondamount.Text
		End If
		price.Text = Val(JMPUB.Tools.PriceUnFormat(fee.Text)) * Val(JMPUB.Tools.PriceUnFormat(amount.Text))
	End Sub
	
	Private Sub stock_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles stock.Enter
		stock.SelectAll()
	End Sub
	
	Private Sub unitsratio_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles unitsratio.Enter
		unitsratio.SelectAll()
	End Sub
	
	Private Sub unitsratio_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles unitsratio.Leave
		Dim point As Short
		Dim fvalue1, fvalue2 As Double
		' A negative ratio skips all recalculation and leaves amount and price as they are.
		If Val(unitsratio.Text) >= 0 Then
			' The ratio may be typed as a product, e.g. "6*4" becomes 24. Only the first "*"
			' splits the text, and Val of the right part reads up to its first non-numeric
			' character, so "2*3*4" gives 2 × 3 = 6.
			point = InStr(1, unitsratio.Text, "*")
			If point > 0 Then
				fvalue1 = Val(Strings.Left(unitsratio.Text, point - 1))
				fvalue2 = Val(Strings.Right(unitsratio.Text, Len(unitsratio.Text) - point))
				unitsratio.Text = Str(fvalue1 * fvalue2)
			End If
			If Not IsDBNull(unitsratio.Text) Then
				' Recomputes amount from the possibly rewritten ratio, then price from amount and
				' fee, as secondamount_Leave does.
				amount.Text = Str(Val(secondamount.Text) * Val(unitsratio.Text))
			Else
				amount.Text = secondamount.Text
			End If
			price.Text = Val(CStr(JMPUB.Tools.PriceUnFormat(fee.Text) * Val(JMPUB.Tools.PriceUnFormat(amount.Text))))
		End If
	End Sub
	
	''' <summary>
	''' Returns True only when the code is not a disallowed duplicate, exists for the selected type,
	''' is permitted, and any required price-list fee is found. On success it fills name, unit,
	''' stock, second-unit data and fee. JMPUB.Pub1.cond is shared state that this function
	''' overwrites.
	''' </summary>
	Private Function GoodCode_Valid() As Boolean
		Dim RowIndex As Short
		Dim I As Integer
		Dim strMsg As String
		GoodCode_Valid = False
		JMPUB.Pub1.cond = "GoodCode = '" & Replace(goodcode.Text, "'", "''") & "'"
		RowIndex = pf.fgList.Row
		' When the parent's current base type does not allow repeats, grid rows 1 to Rows − 1 (row
		' 0 is the header) are scanned for the same trimmed code, skipping the row being edited. A
		' match fails validation.
		If Not pf.adcBaseTypeSource.Current("AllowRepeat") Then
			
			With pf.fgList
				For I = 1 To .Rows - 1
					If Trim((goodcode.Text)) = Trim(.TextMatrix(I, clGoodCode)) And Not (I = RowIndex) Then
						strMsg = "اين كالا تكراري است"
						JMPUB.Message.Msg(strMsg, MsgBoxStyle.OkOnly)
						' Errors from Focus are ignored so the duplicate message path still exits
						' normally.
						On Error Resume Next
						goodcode.Focus()
						On Error GoTo 0
						Exit Function
					End If
				Next 
			End With
		End If
		
		' Narrows the lookup to the type selected in the parent's dcmTypeNo.
		JMPUB.Pub1.cond = JMPUB.Pub1.cond & " AND  TypeNo = " & pf.dcmTypeNo.SelectedValue
		' Only the first returned row is used.
		Dim DoadX As System.Data.DataTable = JMPUB.SQLLib.UseX("I_GoodSumStock", JMPUB.Pub1.cond, Nothing, "", 0, 200, False, 3600)
		Dim HamrahX2 As System.Data.DataTable = Nothing

		If DoadX.Rows.Count > 0 Then
			' A good the selected type may not access fails validation with a message and leaves
			' the other fields unchanged.
			If Not DoadX.Rows(0).Item("AllowFlag") Then
				MsgBox("كالاي " & DoadX.Rows(0).Item("GoodCode") & " مربوط به طبقه ايي است كه اجازه دسترسي به آن براي " & Trim(pf.dcmTypeNo.Text) & " وجود ندارد ")
				Exit Function
			Else
				goodname.Text = Trim(DoadX.Rows(0).Item("GoodName"))
				countunit.Text = Trim(DoadX.Rows(0).Item("CountUnit"))
				stock.Text = Trim(DoadX.Rows(0).Item("Stock"))
			End If
			
			' Second-unit data is loaded only when that grid column is visible, and database nulls
			' become empty strings.
			If Not pf.fgList.ColHidden(clSecondUnit) Then
				secondunit.Text = If(IsDBNull(DoadX.Rows(0).Item("SecondUnit")), "", Trim(DoadX.Rows(0).Item("SecondUnit")))
				unitsratio.Text = If(IsDBNull(DoadX.Rows(0).Item("UnitsRatio")), "", Trim(DoadX.Rows(0).Item("UnitsRatio")))
			End If

            ' Picks the fee source. Cases 1 to 3 take a column of the stock row. Case 4 uses the
            ' group fee for the parent's detail-account code, treating a non-numeric code as 0 and
            ' falling back to fee 0 while still succeeding. Cases 6 to 8 take a price from
            ' GetLastGPrice at the document date. Any other value leaves fee as typed.
            Select Case pf.FeeRetrieveType
                
                Case 1
                    fee.Text = DoadX.Rows(0).Item("SaleFee")
                Case 2
                    fee.Text = DoadX.Rows(0).Item("Fee2")
                Case 3
                    fee.Text = DoadX.Rows(0).Item("Fee3")
                Case 4

                    Dim DetailCodeX As String = Trim(pf.DetailCode1.Text)
                    If Not IsNumeric(DetailCodeX) Then DetailCodeX = "0"
                    HamrahX2 = JMPUB.SQLLib.SelectX(" Select  Isnull( G.Fee , 0 ) as Fee " & " From A_DetailAccIdent A Left Outer Join G_DetailGroupGoodFee G On  A.GroupId = G.GroupId" & " Where A.DetailAccCode =" & DetailCodeX & " And GoodCode='" & Replace(Trim(DoadX.Rows(0).Item("GoodCode")), "'", "''") & "'", Nothing, "", True, 0, 200, False, False, 3600)
                    If HamrahX2.Rows.Count > 0 Then
                        fee.Text = HamrahX2.Rows(0).Item("fee")
                    Else
                        fee.Text = "0"
                    End If

                Case 6
                    HamrahX2 = JMPUB.SQLLib.SelectX(" Select  Isnull( GP.Pfprice , 0 ) as Fee " & " From GetLastGPrice(" & JMPUB.DateConvert.DtoN(pf.StrDate.Text) & ") GP  " & " Where GoodCode='" & Replace(Trim(DoadX.Rows(0).Item("GoodCode")), "'", "''") & "'", Nothing, "", True, 0, 200, False, False, 3600)
                    If HamrahX2.Rows.Count > 0 Then
                        fee.Text = HamrahX2.Rows(0).Item("fee")
                    Else
                        ' With no price-list row the fee is set to 0 and validation fails, so the
                        ' caller restores the previous good code; cases 7 and 8 do the same.
                        MsgBox(" بخشنامه قیمت کارخانه برای کالای فوق موجود نیست")
                        fee.Text = "0"
                        Exit Function
                    End If

                Case 7
                    HamrahX2 = JMPUB.SQLLib.SelectX(" Select  Isnull( GP.psprice , 0 ) as Fee " & " From GetLastGPrice(" & JMPUB.DateConvert.DtoN(pf.StrDate.Text) & ") GP  " & " Where GoodCode='" & Replace(Trim(DoadX.Rows(0).Item("GoodCode")), "'", "''") & "'", Nothing, "", True, 0, 200, False, False, 3600)
                    If HamrahX2.Rows.Count > 0 Then
                        fee.Text = HamrahX2.Rows(0).Item("fee")
                    Else
                        MsgBox(" بخشنامه قیمت فروش برای کالای فوق موجود نیست")
                        fee.Text = "0"
                        Exit Function
                    End If

                Case 8
                    HamrahX2 = JMPUB.SQLLib.SelectX(" Select  Isnull( GP.Puprice , 0 ) as Fee " & " From GetLastGPrice(" & JMPUB.DateConvert.DtoN(pf.StrDate.Text) & ") GP  " & " Where GoodCode='" & Replace(Trim(DoadX.Rows(0).Item("GoodCode")), "'", "''") & "'", Nothing, "", True, 0, 200, False, False, 3600)
                    If HamrahX2.Rows.Count > 0 Then
                        fee.Text = HamrahX2.Rows(0).Item("fee")
                    Else
                        MsgBox(" بخشنامه قیمت مصرف کننده برای کالای فوق موجود نیست")
                        fee.Text = "0"
                        Exit Function
                    End If
            End Select

			' HamrahX2 is only created by cases 4, 6, 7 and 8, hence the Nothing check.
			If HamrahX2 IsNot Nothing Then HamrahX2.Dispose()

			baseid = ""

		Else
			' An unknown code fails validation after a message.
			strMsg = "كد كالا پيدا نشد"
			JMPUB.Message.Msg(strMsg, MsgBoxStyle.OkOnly)
			Exit Function
		End If
		
		
		GoodCode_Valid = True
	End Function
	
	
	Private Sub canselbutton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles canselbutton.Click
		' Discards the edit without touching the grid and returns activation to the parent.
		Me.Hide()
		pf.Activate()
	End Sub
End Class
