' Edits one employee's stored salary-related values in the P_Personel table. Load reads the table
' into pid. Pressing Enter in Pcode runs pcode_valid, which replaces pid with that employee's row
' and fills the boxes. cmdSave_Click writes the boxes back only when pid's first row matches the
' code still typed in Pcode. CallType decides which boxes Frmvalue_Activated lets the user edit.
Imports JMPUB
Imports Microsoft.VisualBasic.Compatibility

Friend Class Frmvalue
    Inherits DevExpress.XtraEditors.XtraForm
	Dim FLoad As Boolean
	''' <summary>
	''' Holds P_Personel rows. After Load it holds the whole table; after a lookup in pcode_valid it
	''' holds the looked-up employee's rows. cmdSave_Click reads only Rows(0).
	''' </summary>
	Dim pid As DataTable
    Dim Cstate As Short
	''' <summary>
	''' Frmvalue_Activated tests only for the value 1; every other value gives the opposite set of
	''' editable boxes.
	''' </summary>
	Public CallType As Short 'call type :0 report , 1 :Add/edit
    ''' <summary>
    ''' Filled in Load and checked by cmdSave_Click before anything is written.
    ''' </summary>
    Private UserAcR As Pub1.typAccess
    Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdsave.Click
		Dim rowaffect As Long
		Dim q As String
		Dim msg As String
        Dim style As MsgBoxStyle

        If Not UserAcR.IsWrite Then
            Call JMPUB.Message.eMsg(JMPUB.Message.enmMssg.M14_NoPermission, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' Pub1.cond is shared state, so this overwrites whatever condition was set there before.
        Pub1.cond = " Pcode = " & Pcode.Text
        If pid.Rows.Count = 0 Then Exit Sub
        If Not IsNumeric(Pcode.Text) Then Exit Sub
        ' Saving needs a lookup of the typed code first. For example, after looking up 17 and then
        ' typing 25 without pressing Enter, Rows(0) still holds 17, so the save stops without a
        ' message.
        If CDbl(pid.Rows(0).Item("Pcode")) <> CDbl(Pcode.Text) Then Exit Sub
		' A field left blank fails IsNumeric, so the save stops
		' until it is filled in.
		If Not IsNumeric(txtnowrnd.Text) Then
			msg = "! بايستي مقدار صحيح  باشد"
			style = MsgBoxStyle.OkOnly
            Call JMPUB.Message.Msg(msg, style)
			txtnowrnd.Focus()
			Exit Sub
		End If
		If Not IsNumeric(txtrvac.Text) Then
			msg = "! بايستي مقدار صحيح  باشد"
			style = MsgBoxStyle.OkOnly
            Call JMPUB.Message.Msg(msg, style)
			txtrvac.Focus()
			Exit Sub
		End If
		If Not IsNumeric(TxtLastVac.Text) Then
			msg = "! بايستي مقدار صحيح  باشد"
			style = MsgBoxStyle.OkOnly
            Call JMPUB.Message.Msg(msg, style)
			TxtLastVac.Focus()
			Exit Sub
		End If
		If Not IsNumeric(txtumonth.Text) Then
			msg = "! بايستي مقدار صحيح باشد"
			style = MsgBoxStyle.OkOnly
            Call JMPUB.Message.Msg(msg, style)
			txtumonth.Focus()
			Exit Sub
		End If
		If Not IsNumeric(txtutaxincom.Text) Then
			msg = "! بايستي مقدار صحيح باشد"
			style = MsgBoxStyle.OkOnly
            Call JMPUB.Message.Msg(msg, style)
			txtutaxincom.Focus()
			Exit Sub
		End If
		If Not IsNumeric(txtutax.Text) Then
			msg = "! بايستي مقدار صحيح باشد"
			style = MsgBoxStyle.OkOnly
            Call JMPUB.Message.Msg(msg, style)
			txtutax.Focus()
			Exit Sub
		End If
		If Not IsNumeric(txtuwork.Text) Then
			msg = "! بايستي مقدار صحيح باشد"
			style = MsgBoxStyle.OkOnly
            Call JMPUB.Message.Msg(msg, style)
			txtuwork.Focus()
			Exit Sub
		End If
		If Not IsNumeric(txtudisease.Text) Then
			msg = "! بايستي مقدار صحيح باشد"
			style = MsgBoxStyle.OkOnly
            Call JMPUB.Message.Msg(msg, style)
			txtudisease.Focus()
			Exit Sub
		End If
		If Not IsNumeric(txtTotalWork.Text) Then
			msg = "! بايستي مقدار صحيح باشد"
			style = MsgBoxStyle.OkOnly
            Call JMPUB.Message.Msg(msg, style)
			txtTotalWork.Focus()
			Exit Sub
		End If
		If Not IsNumeric(txtBuyWork.Text) Then
			msg = "! بايستي مقدار صحيح باشد"
			style = MsgBoxStyle.OkOnly
            Call JMPUB.Message.Msg(msg, style)
			txtBuyWork.Focus()
			Exit Sub
		End If
		'********************************
		If Val(txtumonth.Text) > 12 Then
			msg = "تعدادماه كاركرد نميتواند بيشتر از 12 باشد."
			style = MsgBoxStyle.OkOnly
            Call JMPUB.Message.Msg(msg, style)
			txtumonth.Focus()
			Exit Sub
		End If

		' Every value goes through SqlNumber, and the ten boxes above have all passed IsNumeric,
		' so CDbl inside SqlNumber has a numeric string to parse.
		q = " UPDATE P_Personel SET NowRnd="
		q = q & SqlNumber(txtnowrnd.Text)
		q = q & ", RVac =" & SqlNumber(txtrvac.Text)
		q = q & ", LastVac =" & SqlNumber(TxtLastVac.Text)
		q = q & ", UMonth =" & SqlNumber(txtumonth.Text)
		q = q & ", UTaxIncome =" & SqlNumber(txtutaxincom.Text)
		q = q & ", UTax =" & SqlNumber(txtutax.Text)
		q = q & ", UWork =" & SqlNumber(txtuwork.Text)
		q = q & ", UDisease =" & SqlNumber(txtudisease.Text)
		q = q & ", TotalWork =" & SqlNumber(txtTotalWork.Text)
		q = q & ", totalBuyWork =" & SqlNumber(txtBuyWork.Text)
		q = q & " WHERE Pcode=" & SqlNumber(Pcode.Text)
		' A negative result counts as failure. A zero or positive result is not checked further.
		rowaffect = SQLLib.ExecuteX(q, False, 200, False, True, 0, Nothing)
		If rowaffect < 0 Then
			MsgBox("ERROR")
		End If
		Pcode.Focus()
	End Sub

	''' <summary>
	''' CDbl parses with the current culture, and "R" with the invariant culture always writes '.'
	''' as the decimal point. For example, "2.50" becomes 2.5 and is written as "2.5", so the SQL
	''' text does not depend on regional settings.
	''' </summary>
	Private Function SqlNumber(ByVal value As String) As String
		Return CDbl(value).ToString("R", System.Globalization.CultureInfo.InvariantCulture)
	End Function

	''' <summary>
	''' Runs on every activation, not only the first. Each box gets the opposite state in the two
	''' branches, so exactly one of the two sets of boxes is editable.
	''' </summary>
	Private Sub Frmvalue_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
		If CallType = 1 Then 'call from add/edit menu 
			txtumonth.Enabled = False
			txtutaxincom.Enabled = False
			txtutax.Enabled = False
			txtuwork.Enabled = True
			txtudisease.Enabled = True
			txtnowrnd.Enabled = False
			txtrvac.Enabled = True
			TxtLastVac.Enabled = True
			txtTotalWork.Enabled = False
			txtBuyWork.Enabled = False
		Else
			txtumonth.Enabled = True
			txtutaxincom.Enabled = True
			txtutax.Enabled = True
			txtuwork.Enabled = False
			txtudisease.Enabled = False
			txtnowrnd.Enabled = True
			txtrvac.Enabled = False
			TxtLastVac.Enabled = False
			txtTotalWork.Enabled = True
			txtBuyWork.Enabled = True
		End If
	End Sub

	Private Sub Frmvalue_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		' Only the key code is passed on; Shift is computed but not used.
		Tools.MoveHandle(KeyCode)
	End Sub
	Private Sub Frmvalue_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' The access check uses the current user, the connection's system code and the fixed value
        ' 802.
        UserAcR = UserAccess.AccessRight(CInt(Pub1.MyUserCode), Pub1.objConnect.SystemCode, 802)
        Call Tools.CntFrm(Me)
        ' Until a code is looked up, pid holds the whole table. Rows(0) is then simply its first
        ' row, so the Pcode comparison in cmdSave_Click still decides whether a save goes ahead.
        pid = SQLLib.UseX("P_Personel", "", Nothing, "", 0, 200, False, 3600) ' read all data from DB


        Cstate = 1
	End Sub
	Private Sub pcode_valid()
		Dim TpSalType As DataTable
		Dim TpintPernel As String
		Dim TpExtPersnel As String

		Status.Text = ""

		' An empty or blank code gives a message and stops before any query runs.
		If Len(Trim(Pcode.Text)) = 0 Then
			Call JMPUB.Message.Msg("كد پرسنلي را وارد كنيد", MsgBoxStyle.OkOnly)
			Pcode.Focus()
			Exit Sub
		End If
		' A code that fails Tools.IsNormal is cleared, so the next Enter hits the empty check
		' above.
		If Not Tools.IsNormal(Pcode.Text) Then
			Call JMPUB.Message.Msg("!كد پرسنل بايستي مقدار صحيح بزرگتر از صفر باشد", MsgBoxStyle.OkOnly)
			Pcode.Text = ""
			Pcode.Focus()
			Exit Sub
		End If

		Pub1.cond = " PCode = " & Pcode.Text
		' Replacing pid here is what later lets cmdSave_Click accept a save for this code.
		pid = SQLLib.UseX("P_Personel", Pub1.cond, Nothing, "", 0, 200, False, 3600)

		If pid.Rows.Count = 0 Then
			Call JMPUB.Message.Msg("كد پرسنلي موجود نيست", MsgBoxStyle.OkOnly)
			Pcode.Text = ""
			Pcode.Focus()
			Exit Sub
		End If
		fLname.Text = Trim(pid.Rows(0).Item("lname")) & " " & Trim(pid.Rows(0).Item("Fname"))
		IdNo.Text = IIf(IsDBNull(pid.Rows(0).Item("IdNo")), " ", pid.Rows(0).Item("IdNo"))
		TpintPernel = "رسمي"
		TpExtPersnel = "قراردادي"
		' An EmpType of 0 gives the first label; any other value gives the second.
		EmpType.Text = IIf(pid.Rows(0).Item("EmpType") = 0, TpintPernel, TpExtPersnel)
		' A stored date of 0 shows the empty date pattern instead of going through
		' DateConvert.NtoD.
		EmployDate.Text = IIf(pid.Rows(0).Item("EmployDate") = 0, "____/__/__", DateConvert.NtoD(pid.Rows(0).Item("Employdate")))
        ' The status label depends only on whether idLeaveCause is null.
        Status.Text = IIf(IsDBNull(pid.Rows(0).Item("idLeaveCause")), "درحال خدمت", "قطع خدمت")

        txtnowrnd.Text = IIf(IsDBNull(pid.Rows(0).Item("NowRnd")), 0, pid.Rows(0).Item("NowRnd"))
        ' Zero gets its own branch so it shows as 0 instead of going through the "####.##" mask.
        ' Other values show at most two decimals.
        If (pid.Rows(0).Item("Rvac") = 0) Then
            txtrvac.Text = 0
        Else
            txtrvac.Text = VB6.Format(pid.Rows(0).Item("RVac"), "####.##")
        End If

        If (pid.Rows(0).Item("Lastvac") = 0) Then
            TxtLastVac.Text = 0
        Else
            TxtLastVac.Text = VB6.Format(pid.Rows(0).Item("LastVac"), "####.##")
        End If

        txtumonth.Text = IIf(IsDBNull(pid.Rows(0).Item("Umonth")), 0, pid.Rows(0).Item("Umonth"))
        txtutaxincom.Text = IIf(IsDBNull(pid.Rows(0).Item("UTaxIncome")), 0, pid.Rows(0).Item("UTaxIncome"))
        txtutax.Text = IIf(IsDBNull(pid.Rows(0).Item("UTax")), 0, pid.Rows(0).Item("UTax"))
		' These four columns are rounded to two decimals, for example 3.456 shows as 3.46. No null
		' check is made on them.
		txtuwork.Text = Math.Round(pid.Rows(0).Item("UWork"), 2)
        txtudisease.Text = Math.Round(pid.Rows(0).Item("UDisease"), 2)
        txtTotalWork.Text = Math.Round(pid.Rows(0).Item("TotalWork"), 2)
        txtBuyWork.Text = Math.Round(pid.Rows(0).Item("totalBuyWork"), 2)

        TpSalType = SQLLib.UseX("P_SalaryOrderLast", " Pcode = " & Pcode.Text, Nothing, "", 0, 200, False, 3600)

        ' When the employee has no salary order row, the type shows as unknown instead of failing.
        If TpSalType.Rows.Count = 0 Then
            SalType.Text = "نا مشخص"
        Else
            SalType.Text = IIf(TpSalType.Rows(0).Item("SalaryType") = 0, "ماهيانه", "ساعتي")
        End If

        cmdsave.Enabled = True
    End Sub

    Private Sub m_exit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles m_exit.Click
        Me.Close()
    End Sub

    Private Sub Pcode_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Pcode.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        ' Key code 13 (Enter) runs the lookup. Key code 113 (F2) opens the search form.
        If KeyCode = 13 Then
            Call pcode_valid()
        ElseIf (KeyCode = 113) Then
            Call (New frmDescSearch).outcall(CType(10, Short), "")
            ' A search result of 0 leaves Pcode unchanged. A chosen code is only placed in the
            ' box, so Enter is still needed to look it up before saving.
            If Dsc_Srch.fvpCode = 0 Then Exit Sub
            Pcode.Text = Dsc_Srch.fvpCode
        Else
            DevTools.MoveHandleKey(KeyCode)
        End If
    End Sub
End Class
