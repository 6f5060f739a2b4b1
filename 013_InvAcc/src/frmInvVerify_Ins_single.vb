' Loads the stock-count rows for a chosen fiscal year, month, inventory and optional good category
' into adcInvVerifySource, then lets the user edit them one record at a time. Command1_Click works
' out which counting round is active from which amount columns are already filled, enables the
' matching count boxes and can narrow the rows to those that still need recounting. Each change of
' current record refreshes the good details and existing counts, and the tag and good-code boxes
' move the position by search. Load fills the lookup lists and binds a code-built pivot grid to a
' fixed sample table.
Imports JMPUB
Imports JMPUB.Tools
Imports System.Data
Imports System.Data.SqlClient
Imports System
Imports DevExpress.XtraPivotGrid
Imports DevExpress.PivotGrid
Imports DevExpress.PivotGrid.OLAP
Imports DevExpress.PivotGrid.Criteria


Friend Class frmInvVerify_Ins_single
	Inherits DevExpress.XtraEditors.XtraForm

	''' <summary>
	''' Good row for the current record; it is replaced on every position change.
	''' </summary>
	Dim rsGood As DataTable

	''' <summary>
	''' Created in code rather than by the designer; Load binds it to CreateDataSource.
	''' </summary>
	Dim myPivotGridControl1 As PivotGridControl = New PivotGridControl()

	Private Sub adcInvVerifySource_CurrentChanged(sender As Object, e As System.EventArgs) Handles adcInvVerifySource.CurrentChanged
		DevTools.RearangeStatusRibbon(adcInvVerify.Text)

		With Me.adcInvVerifySource
			' With an empty list there is no current row, so the boxes keep the previous record's
			' values.
			If .Count > 0 Then
				' If no Good row matches the current GoodCode, the boxes are not updated and still
				' show the previous good.
				rsGood = UseX("Good", "GoodCode = '" & .Current("GoodCode") & "'", Nothing, "", 0, 200, False, 3600)
				If rsGood Is Nothing Then Exit Sub
				If rsGood.Rows.Count > 0 Then
					txtGoodName.Text = rsGood.Rows(0).Item("GoodName")
					lblCountUnit.Text = rsGood.Rows(0).Item("countunit")
					txtTagNo.Text = .Current("TagNo")
					txtGoodCode.Text = rsGood.Rows(0).Item("GoodCode")
					' DBNull amounts are shown as empty text; the first-count Enter handler maps
					' empty text back to DBNull.
					txtFirstCount.Text = IIf(IsDBNull(.Current("firstAmount")), "", .Current("firstAmount"))
					txtSecondCount.Text = IIf(IsDBNull(.Current("secondamount")), "", .Current("secondamount"))
					txtThirdCount.Text = IIf(IsDBNull(.Current("ThirdAmount")), "", .Current("ThirdAmount"))
					txtStock.Text = .Current("stock")
				End If
			End If

		End With


	End Sub

	Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click

		Dim rsIns As DataTable
		Dim rsPr As DataTable
		Dim wh As String
		Dim IsDateFrom As Integer

		If txtFinancYear.Text = "" Then
			MsgBox("سال مالي را وارد كنيد. ")

		ElseIf dcmInvCode.SelectedIndex = -1 Then
			MsgBox("انبار را انتخاب كنيد. ")

		Else


			' whh matches the selection only where VfyRDNo is set. Month is the list index plus
			' one, so index 11 becomes month 12.
			Dim whh As String = "FinancYear = '" & Replace(txtFinancYear.Text, "'", "''") & "' AND Month = " & Month_Renamed.SelectedIndex + 1 & " AND InvCode = " & dcmInvCode.SelectedValue & " AND VfyRDNo IS not  NULL "
			Dim wh1 As String = "FinancYear = '" & Replace(txtFinancYear.Text, "'", "''") & "' AND Month = " & Month_Renamed.SelectedIndex + 1 & " AND InvCode = " & dcmInvCode.SelectedValue
			rsIns = UseX("I_InvVerify", whh, Nothing, "", 0, 200, False, 3600)
			rsPr = UseX("I_InvVerify", wh1, Nothing, "", 0, 200, False, 3600)
			' Stops before any controls are enabled, so the form stays in selection mode.
			If rsIns.Rows.Count > 0 Then
				MsgBox("امکان شمارش نداريد چون رسيد و تحويل صادر شده است ")
				Exit Sub
			End If

			Cursor = System.Windows.Forms.Cursors.WaitCursor
			Frame2.Enabled = True
			txtGoodCode.ReadOnly = False
			' The fiscal year goes through Val here, so non-numeric text becomes 0, while whh
			' quotes the raw text.
			wh = " I.FinancYear = " & Val(txtFinancYear.Text)
			wh = wh & " AND I.InvCode = " & dcmInvCode.SelectedValue



			' Only rows flagged with CountFlag = 1 are loaded for counting.
			wh = wh & " AND CountFlag = 1 "
			wh = wh & " AND Month = " & Month_Renamed.SelectedIndex + 1
			wh = wh & IIf(GoodCategory.SelectedIndex <> -1, " AND CatCode = " & GoodCategory.SelectedValue, "")

			Dim wh2 As String

			wh2 = " AND ThirdAmount IS NOT NULL "

			' If any selected row has a ThirdAmount, the third round is active; otherwise the
			' second round is checked next.
			rsIns = SelectX(" SELECT *  " & _
						   " FROM I_vwInvVerify I " & _
						   " WHERE " & wh & wh2, Nothing, "", True, 0, 200, False, False, 3600)
			If rsIns.Rows.Count > 0 Then
				Option1(2).Checked = True
				txtFirstCount.Enabled = False
				txtSecondCount.Enabled = False
				txtThirdCount.Enabled = True
				' Unless Show All is checked, a row is kept only when neither earlier count equals
				' stock or one of them is missing. For example, stock 10 with first 10 and second
				' 8 is dropped.
				If Not (chkShowAll.CheckState = CheckState.Checked) Then
					wh = wh & " and ((FirstAmount <> Stock and SecondAmount <> Stock) or(FirstAmount is null) or (SecondAmount is null))"
				End If
			Else
				' Any SecondAmount present means the second round is active.
				wh2 = " AND SecondAmount IS NOT NULL "

				rsIns = SelectX(" SELECT *  " & _
						   " FROM I_vwInvVerify I " & _
						   " WHERE " & wh & wh2, Nothing, "TagNo", True, 0, 200, False, False, 3600)
				If rsIns.Rows.Count > 0 Then
					If Not (chkShowAll.CheckState = CheckState.Checked) Then
						' For example, stock 10 with a first count of 9 or no first count stays
						' listed, and a first count of 10 is hidden.
						wh = wh & " and (FirstAmount <> Stock or firstAmount is null)"

					End If
					Option1(1).Checked = True
					txtFirstCount.Enabled = False
					txtSecondCount.Enabled = True
					txtThirdCount.Enabled = True
				Else
					' When no second or third amounts exist, the first round is active and the
					' first and second boxes are open.
					txtFirstCount.Enabled = True
					txtSecondCount.Enabled = True
					txtThirdCount.Enabled = False
					Option1(0).Checked = True

				End If

			End If




			' Only the first returned ToDate is used. When there are no rows, 99999 is passed to
			' I_toDateStock instead.
			rsIns = SelectX("SELECT DISTINCT  ToDate " + _
						   "From I_InvVerify I " + _
						   "WHERE  FinancYear = " & Val(txtFinancYear.Text) & " AND Month = " & Month_Renamed.SelectedIndex + 1 & " AND InvCode = " & dcmInvCode.SelectedValue, Nothing, "", True, 0, 200, False, False, 3600)

			If rsIns.Rows.Count > 0 Then
				IsDateFrom = rsIns.Rows(0).Item("ToDate")
			Else
				IsDateFrom = 99999
			End If

			With Me.adcInvVerifySource
				' The inner join drops any count row that has no matching stock row for the same
				' GoodCode and InvCode.
				.DataSource = SelectX("select I.* , S.stock as Stock " & _
									  "from I_vwInvVerify I " & _
									  "	inner join I_toDateStock(" & Val(txtFinancYear.Text) & " , " & IsDateFrom & " ) s on s.GoodCode = i.GoodCode and s.invCode = i.InvCode " & _
									  "where " & wh, Nothing, "TagNo", True, 0, 200, False, False, 3600)
			End With
			' This locks the selection frame, so the user cannot change the filters while the
			' loaded rows are being edited.
			FraMain.Enabled = False
			Cursor = System.Windows.Forms.Cursors.Default
		End If
	End Sub

	Private Sub Command3_Click()

		Me.Close()
	End Sub

	''' <summary>
	''' Disables editing, so a new inventory choice has to be reloaded through Command1_Click.
	''' </summary>
	Private Sub dcmInvCode_Change(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		Frame2.Enabled = False

	End Sub

	Private Sub frmInvVerify_Ins_single_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		' The modifier bits of KeyData are shifted down: Shift gives 1, Ctrl 2 and Alt 4, so
		' Ctrl+Shift gives 3.
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		MoveHandle(KeyCode)

	End Sub

	Private Sub frmInvVerify_Ins_single_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		CFP(Me)
		Frame2.Enabled = False

		' Defaults to the fiscal year held in Pub1.objYear.
		txtFinancYear.Text = Pub1.objYear.Financyear

		GoodCategory.DataSource = UseX("GoodCategory", "catType = 1", Nothing, "", 0, 200, False, 3600)
		dcmInvCode.DataSource = UseX("InventoryI")

		' Index 11 becomes month 12 in the queries, because they add one to the index.
		Month_Renamed.SelectedIndex = 11


		' RetrieveFields must run before fields can be looked up by name. BeginUpdate and
		' EndUpdate group the area changes into one layout pass.
		myPivotGridControl1.BeginUpdate()
		myPivotGridControl1.DataSource = CreateDataSource()
		myPivotGridControl1.RetrieveFields()
		myPivotGridControl1.Fields("RowField1").Area = PivotArea.RowArea
		myPivotGridControl1.Fields("ColumnField1").Area = PivotArea.ColumnArea
		myPivotGridControl1.Fields("DataField1").Area = PivotArea.DataArea
		myPivotGridControl1.Fields("DataField2").Area = PivotArea.DataArea

		myPivotGridControl1.EndUpdate()
	End Sub

	Private Sub frmInvVerify_Ins_single_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
		DevTools.stbMsg("")
	End Sub

	Private Sub txtFirstCount_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtFirstCount.Enter
		Dim stbMsg As String

		stbMsg = "Enter : ثبت ركورد و پرش به ركورد بعدي"
		DevTools.stbMsg(stbMsg)

	End Sub

	Private Sub txtFirstCount_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtFirstCount.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000

		' Nothing to write to until Command1_Click has bound the rows.
		If adcInvVerifySource.DataSource Is Nothing Then Exit Sub

		If KeyCode = System.Windows.Forms.Keys.Enter Then
			' Empty text is stored as DBNull, so the IS NULL and IS NOT NULL tests in
			' Command1_Click still treat the row as uncounted.
			adcInvVerifySource.Current("firstAmount") = IIf(txtFirstCount.Text = "", DBNull.Value, txtFirstCount.Text)

		End If


	End Sub

	Private Sub txtFirstCount_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtFirstCount.Leave
		DevTools.stbMsg("")

	End Sub


	Private Sub txtGoodCode_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtGoodCode.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000

		If KeyCode = System.Windows.Forms.Keys.Enter Then
			' Find returns -1 when no row matches. The position then resets to the first row, and
			' either way Tab moves focus to the next control.
			Dim foundPos As Integer = adcInvVerifySource.Find("Goodcode", txtGoodCode.Text)

			If foundPos = -1 Then
				MsgBox("کالا يدا نشد")

				adcInvVerifySource.MoveFirst()
			Else
				adcInvVerifySource.Position = foundPos
			End If

			SendKeys.Send("{Tab}")
		End If

	End Sub


	Private Sub txtSecondCount_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtSecondCount.Enter
		Dim stbMsg As String

		stbMsg = "Enter : ثبت ركورد و پرش به ركورد بعدي"
		DevTools.stbMsg(stbMsg)

	End Sub

	Private Sub txtSecondCount_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtSecondCount.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000

		If KeyCode = System.Windows.Forms.Keys.Enter Then

			If adcInvVerifySource.DataSource Is Nothing Then Exit Sub


		End If

	End Sub

	Private Sub txtSecondCount_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtSecondCount.Leave

		DevTools.stbMsg("")

	End Sub

	Private Sub txtTagNo_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtTagNo.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000

		If KeyCode = System.Windows.Forms.Keys.Enter Then
			' Same search as the good-code box, but keyed on TagNo.
			Dim foundPos As Integer = adcInvVerifySource.Find("TagNo", txtTagNo.Text)
			If foundPos = -1 Then
				MsgBox("تگ يدا نشد")
				adcInvVerifySource.MoveFirst()
			Else
				adcInvVerifySource.Position = foundPos
			End If
			SendKeys.Send("{Tab}")
		End If


	End Sub

	Private Sub txtThirdCount_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtThirdCount.Enter
		Dim stbMsg As String

		stbMsg = "Enter : ثبت ركورد و پرش به ركورد بعدي"
		DevTools.stbMsg(stbMsg)

	End Sub

	Private Sub txtThirdCount_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtThirdCount.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000

		If KeyCode = System.Windows.Forms.Keys.Enter Then

			If adcInvVerifySource.DataSource Is Nothing Then Exit Sub

		End If


	End Sub

	Private Sub txtThirdCount_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtThirdCount.Leave

		DevTools.stbMsg("")

	End Sub


	''' <summary>
	''' Five sample rows. DataField3 is null in the first three and is never given a pivot area.
	''' </summary>
	Private Function CreateDataSource() As DataTable
		Dim dt As DataTable = New DataTable()

		dt.Columns.Add("RowField1")
		dt.Columns.Add("ColumnField1")
		dt.Columns.Add("DataField1", GetType(Integer))
		dt.Columns.Add("DataField2", GetType(Integer))
		dt.Columns.Add("DataField3", GetType(Integer))

		dt.Rows.Add(1, 1, 1, 2, Nothing)
		dt.Rows.Add(2, 1, 2, 3, Nothing)
		dt.Rows.Add(3, 1, 3, 5, Nothing)
		dt.Rows.Add(4, 2, 1, 3, 5)
		dt.Rows.Add(5, 2, 2, 1, 4)

		Return dt
	End Function
End Class
