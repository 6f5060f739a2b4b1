' Keeps identification records for companies and persons that are tied to detail accounts. The
' user enters a numeric code, and the form looks it up in a_DetailAccIdent and CompanyPersonIdent
' and fills the description, class, group, contact, identity, lawyer and bank fields. Saving first
' updates or inserts the detail-account row. It then builds the CompanyPersonIdent row in a
' DataView, writes it with a parameterized insert or update, clears the form and proposes the next
' code. PType picks the visible panel (0 shows frameReal, 1 shows frameNonReal), and the rights
' read at load decide whether saving, deleting and the credit dialog are allowed.
Option Strict Off
Option Explicit On
Imports JMPUB
Friend Class frmCompanyPersonIdent
	Inherits DevExpress.XtraEditors.XtraForm
	Dim FirstFloaded As Boolean
	Dim ModFlag, RepositionFlag, AddMark As Boolean
	Dim TempCompanyCode As String
	''' <summary>
	''' Kept as text. It is increased through Str(Val(RecCount) + 1) each time a new
	''' CompanyPersonIdent row is saved, so an empty value gives " 1" with Str's leading space.
	''' </summary>
	Dim RecCount As String
	Dim Pos As Integer
	''' <summary>
	''' Filled in frmCompanyPersonIdent_Load. cmdSave_Click checks IsWrite on it and cmdDel_Click
	''' checks IsDel.
	''' </summary>
	Dim UserAcR As Pub1.typAccess
	''' <summary>
	''' Set True by edits to DetailAccDesc and reset to False whenever CompanyCode's text changes.
	''' </summary>
	Dim varDetailDescChangeFlag As Boolean

    ''' <summary>
    ''' Created once with this form and reused by Command1_Click. Its StrDate text is copied into
    ''' CreditDate on every save, even when the dialog was never opened.
    ''' </summary>
    Dim ChildFrm As New Sale.frmCreditCompany
    ''' <summary>
    ''' Filled at load. Command1_Click needs IsRead to open the credit dialog and IsWrite to make
    ''' its fields editable.
    ''' </summary>
    Dim userAcrCredit As Pub1.typAccess

	''' <summary>
	''' Fills the form for the code in CompanyCode. The detail-account row (with its group through
	''' the left join) must exist; otherwise a message is shown and the CompanyPersonIdent part is
	''' skipped. Callers run clearForm first, so any column that is null here leaves its field
	''' blank.
	''' </summary>
	Private Sub CompanyCode_Valid()
		Dim rs1, rs As DataView

		' The code text is put straight into the SQL, so it relies on CompanyCode_Leave having
		' checked it with isDetailCodeValid.
		rs1 = New DataView(SQLLib.SelectX("select detailClass, a.*, groupCode, groupName  from a_DetailAccIdent a left join a_detailGroup b on a.groupId = b.groupId where a.detailAccCode = " & CompanyCode.Text, Nothing, "", True, 0, 200, False, False, 3600))
		If rs1.Count > 0 Then
			If Not IsDBNull(rs1(0)("DetailAccDesc")) Then
				DetailAccDesc.Text = rs1(0)("DetailAccDesc")
			End If
			If Not IsDBNull(rs1(0)("detailClass")) Then
				detailClass.SelectedValue = rs1(0)("detailClass")
			End If
			' The group code and name are read only when GroupId is non-null, because the left
			' join gives null group columns when the account has no group.
			If Not IsDBNull(rs1(0)("GroupId")) Then
				detailGroupCode.Text = rs1(0)("groupCode")
				detailGroupName.Text = rs1(0)("groupname")
			End If
		Else
			JMPUB.Message.Msg("تفصيل جديد است", MsgBoxStyle.OkOnly)
			Exit Sub
		End If
		Pub1.cond = " CompanyCode = " & CompanyCode.Text
		' The same condition is used both for the fetch and as RowFilter on the view, so row 0 is
		' the record for this code when Count > 0.
		rs = New DataView(SQLLib.UseX("CompanyPersonIdent", Pub1.cond, Nothing, "", 0, 200, False, 3600))
		With rs
			.RowFilter = Pub1.cond
			If .Count > 0 Then
				CompanyCode.Text = rs(0)("CompanyCode")
				Tel.Text = rs(0)("Tel")
				Fax.Text = rs(0)("Fax")
				Address.Text = rs(0)("Address")
				' The two person types share columns: for PType 1 the register number is kept in
				' IdNo and the register date in BDate.
				If rs(0)("PType") = 0 Then
					Option1.Checked = True
					Option2.Checked = False
					frameReal.Visible = True
					frameNonReal.Visible = False
					txtIdNo.Text = Tools.NullCheck(rs(0)("IdNo"), "")
					txtBPlace.Text = Tools.NullCheck(rs(0)("BPlace"), "")
					' Dates are stored as numbers. A null BDate becomes 0 before DateConvert.NtoD
					' turns it into display text.
					BDate.Text = DateConvert.NtoD(Tools.NullCheck(rs(0)("BDate"), 0))
					txtFatherName.Text = Tools.NullCheck(rs(0)("FatherName"), "")
					txtIssuePlace.Text = Tools.NullCheck(rs(0)("IssuePlace"), "")
				ElseIf rs(0)("PType") = 1 Then 
					Option2.Checked = True
					Option1.Checked = False
                    frameReal.Visible = False
                    frameNonReal.Visible = True

					txtRegisterNo.Text = Tools.NullCheck(rs(0)("IdNo"), "")
					msRegisterDate.Text = DateConvert.NtoD(Tools.NullCheck(rs(0)("BDate"), 0))
				End If
				If Not IsDBNull(rs(0)("LawyerCode")) Then 
					txtLawyerCode.Text = rs(0)("LawyerCode")
					' Calls the Leave handler directly so that txtLawyerName is filled from the
					' lawyer's detail account.
					txtLawyerCode_Leave(txtLawyerCode, New System.EventArgs())
				Else
					txtLawyerCode.Text = ""
				End If

				If Not IsDBNull(rs(0)("StockMarketCode")) Then 
					txtStockMarketCode.Text = rs(0)("StockMarketCode")
				End If
				
				
				If Not IsDBNull(rs(0)("BankName")) Then 
					txtBankName.Text = rs(0)("BankName")
				End If

				If Not IsDBNull(rs(0)("Account")) Then 
					txtAccount.Text = rs(0)("Account")
				End If

				' Comes after all the assignments above, because each Text assignment fires a
				' TextChanged handler that enables cmdSave again. A freshly loaded record
				' therefore starts with Save disabled.
				cmdSave.Enabled = False
				cmdDel.Enabled = True
			End If
			.Dispose()
		End With
	End Sub
	
	Private Sub ActArea_Change()
		cmdSave.Enabled = True
	End Sub
	
	
	Private Sub Address_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Address.TextChanged
		cmdSave.Enabled = True
	End Sub
	
    Private Sub BDate_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BDate.TextChanged
        cmdSave.Enabled = True
    End Sub
	
	
	''' <summary>
	''' Like the other KeyDown handlers, this passes the key code to Tools.MoveHandle, which handles
	''' keyboard movement between fields.
	''' </summary>
	Private Sub BDate_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles BDate.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		Tools.MoveHandle(KeyCode)
	End Sub
	
	
	''' <summary>
	''' Proposes the next code in the selected class: the highest detailAccCode in that class plus
	''' one, so a maximum of 1045 gives 1046. If the class has no accounts, CompanyCode is blanked
	''' instead.
	''' </summary>
	Private Sub cmdMaxDet_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdMaxDet.Click
		' With nothing selected, SelectedValue is Nothing and CStr gives "", so no query is run.
		If CStr(detailClass.SelectedValue) <> "" Then
			Dim rs As DataView
			rs = New DataView(SQLLib.SelectX("select max(detailAccCode) as DetailAccCode from A_detailAccIdent where detailClass = " & detailClass.SelectedValue, Nothing, "", True, 0, 200, False, False, 3600))
			If rs.Count = 0 Or IsDBNull(rs(0)("DetailAccCode")) Then
				CompanyCode.Text = ""
				' clearForm does not touch CompanyCode, so the proposed code stays while the other
				' fields are emptied.
				clearForm()
				CompanyCode.Focus()
			Else
                CompanyCode.Text = rs(0)("DetailAccCode") + 1
                clearForm()
                CompanyCode.Focus()
            End If
		End If
	End Sub
	
	Private Sub cmdMaxDet_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cmdMaxDet.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		Tools.MoveHandle(KeyCode)
	End Sub

	Private Sub cmdPersonel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPersonel.Click
		Dim fm As New frmCompanyPersonels
		fm.Show()
	End Sub
	
	''' <summary>
	''' Opens the reused credit dialog. Without read rights it does not open; with read rights only,
	''' its date and description fields are disabled, and write rights enable them.
	''' </summary>
	Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
		
		If userAcrCredit.IsRead Then
            ChildFrm.Dsc3.Enabled = False
            ChildFrm.Dsc4.Enabled = False
            ChildFrm.StrDate.Enabled = False
		Else
			JMPUB.Message.Msg("اجازه خواندن نداريد.", MsgBoxStyle.OkOnly)
			Exit Sub
		End If
		
		If userAcrCredit.IsWrite Then
            ChildFrm.Dsc3.Enabled = True
            ChildFrm.Dsc4.Enabled = True
            ChildFrm.StrDate.Enabled = True
		End If

        ' A form shown with ShowDialog is hidden, not disposed, when it closes. The same ChildFrm
        ' and its StrDate value can therefore be reopened and read later by cmdSave_Click.
        ChildFrm.ShowDialog()

    End Sub
	
    Private Sub CompanyCode_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CompanyCode.TextChanged
        varDetailDescChangeFlag = False
    End Sub
	
	Private Sub DetailAccDesc_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DetailAccDesc.TextChanged
		varDetailDescChangeFlag = True
		cmdSave.Enabled = True
	End Sub
	
	Private Sub DetailAccDesc_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles DetailAccDesc.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		Tools.MoveHandle(KeyCode)
	End Sub
	


    Private Sub detailClass_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles detailClass.TextChanged
        cmdSave.Enabled = True
    End Sub
	
    Private Sub detailClass_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles detailClass.KeyDown
        Dim KeyCode As Short = e.KeyCode
        Tools.MoveHandle(KeyCode)
    End Sub
	
	Private Sub detailGroupCode_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles detailGroupCode.TextChanged
		cmdSave.Enabled = True
	End Sub
	
	Private Sub detailGroupCode_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles detailGroupCode.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		
		' F2 on the group code returns before Tools.MoveHandle, so focus stays in place.
		If KeyCode = System.Windows.Forms.Keys.F2 Then
			Exit Sub
		End If
		Tools.MoveHandle(KeyCode)
	End Sub
	
	Private Sub detailGroupName_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles detailGroupName.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		Tools.MoveHandle(KeyCode)
	End Sub
	
	''' <summary>
	''' Checks the group code when focus leaves. A non-numeric code, an unknown code or a group
	''' without a name clears both the code and the name; otherwise the name is shown.
	''' </summary>
	Private Sub detailGroupCode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles detailGroupCode.Leave
		Dim rs As DataView
		If IsNumeric(detailGroupCode.Text) Then
			rs = New DataView(SQLLib.UseX("A_DetailGroup", "groupCode= " & detailGroupCode.Text, Nothing, "", 0, 200, False, 3600))
			If rs.Count = 0 OrElse IsDBNull(rs(0)("groupname")) Then
				detailGroupCode.Text = ""
				detailGroupName.Text = ""
			Else
                detailGroupName.Text = rs(0)("groupname")
            End If
		Else
            detailGroupCode.Text = ""
			detailGroupName.Text = ""
		End If
	End Sub
	
    Private Sub Dsc1_Change()
		cmdSave.Enabled = True
	End Sub
	
	Private Sub Dsc2_Change()
		cmdSave.Enabled = True
	End Sub
	
	Private Sub Dsc3_Change()
		cmdSave.Enabled = True
	End Sub
	
	Private Sub Dsc4_Change()
		cmdSave.Enabled = True
	End Sub
	
	Private Sub EconomicCode_Change()
		cmdSave.Enabled = True
	End Sub
	

	Private Sub Fax_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Fax.TextChanged
		cmdSave.Enabled = True
	End Sub
	
	Private Sub Fax_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Fax.Enter
		Fax.SelectAll()
	End Sub
	
	Private Sub Fax_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Fax.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		Tools.MoveHandle(KeyCode)
	End Sub
	
	Private Sub Fax_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Fax.KeyPress
		' The character goes through AscW and back through ChrW unchanged. The key is marked
		' handled only when its code is 0, and every key press enables Save.
		Dim KeyAscii As Short = AscW(eventArgs.KeyChar)

        cmdSave.Enabled = True
        eventArgs.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
	
	Private Sub msRegisterDate_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles msRegisterDate.TextChanged
		cmdSave.Enabled = True
	End Sub
	
	Private Sub msRegisterDate_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles msRegisterDate.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		Tools.MoveHandle(KeyCode)
	End Sub
	
	''' <summary>
	''' eventSender is late-bound under Option Strict Off. Only the newly checked option changes the
	''' panels, so the uncheck event of the other option does nothing.
	''' </summary>
	Private Sub Option1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Option1.CheckedChanged
		If eventSender.Checked Then
			frameReal.Visible = True
			frameNonReal.Visible = False
		End If
	End Sub
	
	Private Sub Option1_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Option1.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		Tools.MoveHandle(KeyCode)
	End Sub
	
	
	Private Sub Option2_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Option2.CheckedChanged
        If eventSender.Checked Then
            frameReal.Visible = False
            frameNonReal.Visible = True
        End If
    End Sub
	
	Private Sub Option2_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Option2.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		Tools.MoveHandle(KeyCode)
	End Sub
	
	Private Sub Tel_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Tel.TextChanged
		cmdSave.Enabled = True
	End Sub
	
	Private Sub Tel_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Tel.Enter
		Tel.SelectAll()
	End Sub
	
	
	''' <summary>
	''' Reads both access rights, binds the class combo to detail classes of classType 2 or 3, and
	''' starts in the real-person layout with Save disabled.
	''' </summary>
	Private Sub frmCompanyPersonIdent_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Dim rs, rs1 As DataView
		UserAcR = UserAccess.AccessRight(0, 0, 105)
        userAcrCredit = UserAccess.AccessRight(0, 0, 203)

		rs = New DataView(SQLLib.UseX("CompanyPersonIdent", "", Nothing, "", 0, 200, False, 3600))
		rs1 = New DataView(SQLLib.UseX("A_DetailClass", "classType=2 or classType=3 ", Nothing, "", 0, 200, False, 3600))
        detailClass.DataSource = rs1

        ' Display and value members are set only when classes were found. With an empty list,
        ' SelectedValue yields nothing and the class-dependent code paths treat it as "".
        If rs1.Count > 0 Then
            detailClass.DisplayMember = "ClassDesc"
            detailClass.ValueMember = "ClassCode"
        End If
        Tools.CFP(Me)
        ' Comes after the combo binding, because binding can change the combo's text and fire
        ' detailClass_TextChanged, which enables Save.
        cmdSave.Enabled = False
        RepositionFlag = True
		ModFlag = True
		AddMark = True
		FirstFloaded = True
        Option1.Checked = True
        Option2.Checked = False
        frameReal.Visible = True
        frameNonReal.Visible = False
    End Sub
	
	Private Sub CompanyCode_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CompanyCode.Enter
		' Looks up the main form among the open forms by the name "frmMain" and puts an F2 search
		' hint in its status bar.
		Dim frmMain As frmMain = System.Windows.Forms.Application.OpenForms.Item("frmMain")
		frmMain.SetsbMain("F2:  جستجو روي شرح تفصيل")

    End Sub
	
	Private Sub CompanyCode_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles CompanyCode.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		
		' F2 opens the detail-account search, which fills CompanyCode and DetailAccDesc. The key
		' is not passed on for navigation.
		If KeyCode = System.Windows.Forms.Keys.F2 Then
			cmdhelp_Click()
			Exit Sub
		End If
		Tools.MoveHandle(KeyCode)
	End Sub
	
	''' <summary>
	''' A numeric code that exists loads the record. A numeric code that does not exist keeps the
	''' code and clears the rest, ready for a new entry. Any other text blanks the code.
	''' </summary>
	Private Sub CompanyCode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CompanyCode.Leave
        If isDetailCodeValid(CompanyCode.Text) Then
            If isDetailAccExist(CompanyCode.Text) Then
                clearForm()
                ' Clears the class selection so that a class from the previous record is not kept
                ' when the loaded account has a null detailClass.
                detailClass.SelectedIndex = -1
                CompanyCode_Valid()
            Else
                clearForm()
            End If
        Else
            CompanyCode.Text = ""
        End If
    End Sub
	
	Private Sub Tel_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Tel.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		Tools.MoveHandle(KeyCode)
	End Sub
	
	Private Sub Address_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Address.Enter
		Address.SelectAll()
	End Sub
	
	Private Sub Address_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Address.KeyPress
		Dim KeyAscii As Short = AscW(eventArgs.KeyChar)

        cmdSave.Enabled = True
        eventArgs.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
	
	Private Sub Address_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Address.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		Tools.MoveHandle(KeyCode)
	End Sub
	
	''' <summary>
	''' Checks run in this order: write right, a non-empty numeric code, then a non-blank
	''' description. Only when all pass does it write to the database.
	''' </summary>
	Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSave.Click
		If Not UserAcR.IsWrite Then
			JMPUB.Message.Msg("اجازه ثببت نداريد", MsgBoxStyle.OkOnly)
		ElseIf Len(Trim(CompanyCode.Text)) = 0 OrElse Not isDetailCodeValid(CompanyCode.Text) Then 
			JMPUB.Message.Msg(".كد تفصيل را واردكنيد", MsgBoxStyle.OkOnly)
			CompanyCode.Focus()
		ElseIf Trim(DetailAccDesc.Text) = "" Then 
			MsgBox("نام تفصيل را وارد كنيد")
			DetailAccDesc.Focus()
		Else
			cmdSave.Enabled = False
			Dim rs, rsGroup, rs1 As DataView
			Dim temp1, temp2 As String
			' Whether the account row already exists decides between the UPDATE and the INSERT
			' built below.
			rs = New DataView(SQLLib.UseX("a_detailAccIdent", "detailAccCode=" & CompanyCode.Text, Nothing, "", 0, 200, False, 3600))
			If rs.Count > 0 Then
				' Single quotes in the description are doubled so they stay inside the SQL string
				' literal.
				temp1 = "UPDATE A_DetailAccIdent SET DetailAccDesc = '" & Replace(Trim(DetailAccDesc.Text), "'", "''") & "' "
				If CStr(detailClass.SelectedValue) <> "" Then
					temp1 = temp1 & ", detailClass = " & detailClass.SelectedValue
				Else
					temp1 = temp1 & ", detailClass = null"
				End If
				' The typed group code is turned into its groupId through a_detailGroup. A blank,
				' non-numeric or unknown code stores NULL.
				If Trim(detailGroupCode.Text) <> "" And IsNumeric(detailGroupCode.Text) Then
					rsGroup = New DataView(SQLLib.UseX("a_detailGroup", "groupCode = " & detailGroupCode.Text, Nothing, "", 0, 200, False, 3600))
					If rsGroup.Count > 0 Then
						temp1 = temp1 & ", groupId = " & rsGroup(0)("GroupId")
					Else
						temp1 = temp1 & ", groupId = NULL"
					End If
				Else
					temp1 = temp1 & ", groupId = NULL"
				End If

                temp1 = temp1 & " WHERE DetailAccCode = " & CompanyCode.Text & ""
                SQLLib.ExecuteX(temp1, False, 200, False, True, 0, Nothing)
            Else
                ' Builds the column values in the order code, description, class, group. Each
                ' branch below adds its value followed by ", " or ")" to complete the list.
                temp2 = "insert into A_DetailAccIdent(detailAccCode, detailAccDesc, detailClass, groupId) values( " & CompanyCode.Text & ", '" & Replace(DetailAccDesc.Text, "'", "''") & "', "
                If CStr(detailClass.SelectedValue) <> "" Then
                    temp2 = temp2 & detailClass.SelectedValue & ", "
                Else
                    temp2 = temp2 & " null, "
                End If
				If Trim(detailGroupCode.Text) <> "" And IsNumeric(detailGroupCode.Text) Then
					rsGroup = New DataView(SQLLib.UseX("a_detailGroup", "groupCode = " & detailGroupCode.Text, Nothing, "", 0, 200, False, 3600))
					If rsGroup.Count > 0 Then
						temp2 = temp2 & rsGroup(0)("GroupId") & ")"
					Else
						temp2 = temp2 & " null )"
					End If
				Else
					temp2 = temp2 & " null )"
                End If
                SQLLib.ExecuteX(temp2, False, 200, False, True, 0, Nothing)
            End If
            ' Second stage: the CompanyPersonIdent row for the same code is edited in memory and
            ' then written with cmdRow.
            Pub1.cond = " CompanyCode = " & CompanyCode.Text
            rs1 = New DataView(SQLLib.UseX("CompanyPersonIdent", Pub1.cond, Nothing, "", 0, 200, False, 3600))
            With rs1
                ' Captured before AddNew, because after AddNew the view holds one row and Count is
                ' no longer 0.
                Dim IsNew As Boolean = .Count = 0
                If .Count = 0 Then
                    RecCount = Str(Val(RecCount) + 1)
                    cmdDel.Enabled = True
                    AddMark = True
                    ModFlag = True

                    ' The view was empty, so the added row becomes rs1(0) and the assignments
                    ' below fill it.
                    .AddNew()
                    rs1(0)("CompanyCode") = CompanyCode.Text
                End If
                rs1(0)("Fax") = Fax.Text
                rs1(0)("Tel") = Tel.Text
                rs1(0)("Address") = Address.Text

                rs1(0)("CreditDate") = Me.ChildFrm.StrDate.Text

                ' If neither option is checked, PType and the identity columns are not assigned
                ' and keep their current values (null on a new row).
                If Option1.Checked Then
                    rs1(0)("PType") = 0
                    rs1(0)("BPlace") = txtBPlace.Text
                    rs1(0)("IdNo") = txtIdNo.Text
                    rs1(0)("BDate") = DateConvert.DtoN(BDate.Text)
                    rs1(0)("FatherName") = Trim(txtFatherName.Text)
                    rs1(0)("IssuePlace") = txtIssuePlace.Text
                ElseIf Option2.Checked Then
                    rs1(0)("PType") = 1
                    rs1(0)("IdNo") = txtRegisterNo.Text
                    rs1(0)("BDate") = DateConvert.DtoN(msRegisterDate.Text)
                End If

                ' A lawyer code is stored only when it is numeric and names an existing detail
                ' account. Any other text stores NULL.
                If isDetailCodeValid(txtLawyerCode.Text) Then
                    If isDetailAccExist(txtLawyerCode.Text) Then
                        If IsNumeric(txtLawyerCode.Text) Then
                            rs1(0)("LawyerCode") = Val(txtLawyerCode.Text)
                        Else
                            rs1(0)("LawyerCode") = DBNull.Value
                        End If
                    Else
                        rs1(0)("LawyerCode") = DBNull.Value
                    End If
                Else
                    rs1(0)("LawyerCode") = DBNull.Value
                End If


                rs1(0)("StockMarketCode") = txtStockMarketCode.Text

                rs1(0)("BankName") = txtBankName.Text
                rs1(0)("Account") = txtAccount.Text
                ' The row set above is written to the table (it was only kept in memory): inserted when new, rewritten otherwise.
                Dim Flds() As String = {"Fax", "Tel", "Address", "CreditDate", "PType", "BPlace", "IdNo", "BDate", "FatherName", "IssuePlace", "LawyerCode", "StockMarketCode", "BankName", "Account"}
                ' Parameter names match the column names. For example, the update reads "Update
                ' CompanyPersonIdent Set Fax = @Fax, Tel = @Tel, ... Where CompanyCode =
                ' @CompanyCode", and the insert puts CompanyCode first. The command runs on
                ' Pub1.MyCn, which must already be open.
                Dim cmdRow As New SqlClient.SqlCommand(If(IsNew, "Insert Into CompanyPersonIdent (CompanyCode, " & String.Join(", ", Flds) & ") Values (@CompanyCode, @" & String.Join(", @", Flds) & ")",
                    "Update CompanyPersonIdent Set " & String.Join(", ", Flds.Select(Function(F) F & " = @" & F)) & " Where CompanyCode = @CompanyCode"), Pub1.MyCn)
                ' Adds one parameter per listed column plus CompanyCode, each taking its value
                ' from the in-memory row. DBNull values go to the database as NULL.
                For Each F As String In Flds.Concat({"CompanyCode"})
                    cmdRow.Parameters.AddWithValue("@" & F, rs1(0)(F))
                Next
                cmdRow.ExecuteNonQuery()
                ' The row has already been written through cmdRow, so the changes are accepted and
                ' the table is reset rather than saved again through the DataView.
                .Table.AcceptChanges()
                .Table.Reset()
                .Dispose()
            End With
            clearForm()
            CompanyCode.Text = ""
            ' After saving, the form is emptied and the next code in the same class is proposed,
            ' ready for the next entry.
            cmdMaxDet_Click(cmdMaxDet, New System.EventArgs())
            CompanyCode.Focus()
        End If
    End Sub
	
	''' <summary>
	''' Empties every input except CompanyCode, the class combo and the option buttons. The masked
	''' date fields go back to their template text. Each assignment fires a TextChanged handler,
	''' which enables cmdSave.
	''' </summary>
	Private Sub clearForm()
		detailGroupCode.Text = ""
		detailGroupName.Text = ""
		Address.Text = ""
		Tel.Text = ""
		Fax.Text = ""
		DetailAccDesc.Text = ""
		txtIdNo.Text = ""
		txtBPlace.Text = ""
		BDate.Text = "13__/__/__"
		txtFatherName.Text = ""
		txtLawyerCode.Text = ""
		txtIssuePlace.Text = ""
		txtStockMarketCode.Text = ""
		txtBankName.Text = ""
		txtAccount.Text = ""
		txtRegisterNo.Text = ""
		msRegisterDate.Text = "13__/__/__"
		txtLawyerName.Text = ""
	End Sub
	
	''' <summary>
	''' Needs delete rights and a Yes answer to the confirmation. It removes only the
	''' CompanyPersonIdent row; the a_DetailAccIdent row stays.
	''' </summary>
	Private Sub cmdDel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDel.Click
		Dim StrErr, RecAffected As Integer
		If Not UserAcR.IsDel Then 
			JMPUB.Message.Msg("اجازه حذف نداريد", MsgBoxStyle.OkOnly)
			Exit Sub
		End If
		If JMPUB.Message.Msg(3, MsgBoxStyle.YesNo) = MsgBoxResult.No Then
			Exit Sub
		End If
		' Errors jump to ErrHand. Error 3200 shows a message, 3426 is passed over silently, and
		' Resume Next then continues after the failing line.
		On Error GoTo ErrHand
        ' The code must be numeric and exist as a detail account before the delete is run.
        If isDetailCodeValid(CompanyCode.Text) AndAlso isDetailAccExist(CompanyCode.Text) Then
            RecAffected = SQLLib.ExecuteX("delete from CompanyPersonIdent where companyCode = " & CompanyCode.Text, False, 200, False, True, 0, Nothing)
            If RecAffected = 0 Then
                clearForm()
                CompanyCode.Text = ""
            End If
            CompanyCode.Focus()
        End If
		Exit Sub
ErrHand: 
		Select Case Err.Number
			Case 3200
				JMPUB.Message.Msg("اين كد در سيستم استفاده شده است", MsgBoxStyle.OkOnly)
			Case 3426
		End Select
		Resume Next
	End Sub
	
	Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click
        ' Closes only after the user answers Yes to the confirmation message.
        If JMPUB.Message.Msg(7, MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
       Me.Close()
    End Sub
	
	''' <summary>
	''' Opens the detail-account search. It writes the chosen code and description into CompanyCode
	''' and DetailAccDesc.
	''' </summary>
	Private Sub cmdhelp_Click()
        Dsc_Srch.DscSrch(Pub1.enmSearchCode.enmDetailAcc, Me.CompanyCode, Me.DetailAccDesc, Pub1.CallTypeEnum.InForm, "", 0, 0, 0, DevTools.DataLoadType.Common)
	End Sub
	
	''' <summary>
	''' Sets save to True for Action 6 or 7 and False otherwise. Assigned to a Short, True becomes
	''' -1 and False becomes 0.
	''' </summary>
	Private Sub adcCompanyPersonIdent_Validate(ByRef Action As Short, ByRef save As Short)
		Select Case Action
			Case 6
				save = True
			Case 7
				save = True
			Case Else

                save = False
        End Select
	End Sub
	
	''' <summary>
	''' True when any a_DetailAccIdent row has this code. The code goes straight into the SQL, so
	''' every caller checks it with isDetailCodeValid first.
	''' </summary>
	Private Function isDetailAccExist(ByVal DetailCode As String) As Boolean
		Dim rs As DataView
		isDetailAccExist = False
		rs = New DataView(SQLLib.SelectX("select * from a_DetailAccIdent where detailAccCode = " & DetailCode, Nothing, "", True, 0, 200, False, False, 3600))
		If rs.Count > 0 Then
			isDetailAccExist = True
		End If
	End Function
	
	''' <summary>
	''' Only IsNumeric is used, so "12" and " 25" pass, "1.5" also passes, and "" and "ab" fail.
	''' </summary>
	Private Function isDetailCodeValid(ByVal DetailCode As String) As Boolean
		isDetailCodeValid = False
		If IsNumeric(DetailCode) Then
			isDetailCodeValid = True
		End If
	End Function
	
	Private Sub Text4_Change()
		
	End Sub
	

	Private Sub txtAccount_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtAccount.TextChanged
		cmdSave.Enabled = True
	End Sub
	
	Private Sub txtAccount_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtAccount.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		Tools.MoveHandle(KeyCode)
	End Sub
	
	Private Sub txtBankName_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtBankName.TextChanged
		cmdSave.Enabled = True
	End Sub
	
	Private Sub txtBankName_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtBankName.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		Tools.MoveHandle(KeyCode)
	End Sub
	
	Private Sub txtBPlace_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtBPlace.TextChanged
		cmdSave.Enabled = True
	End Sub
	
	Private Sub txtBPlace_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtBPlace.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		Tools.MoveHandle(KeyCode)
	End Sub
	
	Private Sub txtFatherName_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtFatherName.TextChanged
		cmdSave.Enabled = True
	End Sub
	
	Private Sub txtFatherName_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtFatherName.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		Tools.MoveHandle(KeyCode)
	End Sub
	
	Private Sub txtIdNo_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtIdNo.TextChanged
		cmdSave.Enabled = True
	End Sub
	
	Private Sub txtIdNo_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtIdNo.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		Tools.MoveHandle(KeyCode)
	End Sub
	
	Private Sub txtIssuePlace_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtIssuePlace.TextChanged
		cmdSave.Enabled = True
	End Sub
	
	Private Sub txtIssuePlace_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtIssuePlace.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		Tools.MoveHandle(KeyCode)
	End Sub
	
	Private Sub txtLawyerCode_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtLawyerCode.TextChanged
        cmdSave.Enabled = True
    End Sub
	
	''' <summary>
	''' Enter checks the lawyer code. When its account exists and has a description, that
	''' description fills txtLawyerName. An unknown numeric code is left as typed, and non-numeric
	''' text is cleared.
	''' </summary>
	Private Sub txtLawyerCode_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtLawyerCode.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		Dim rs As DataView
		
		Select Case KeyCode
			Case System.Windows.Forms.Keys.Enter
				If isDetailCodeValid(txtLawyerCode.Text) Then
					If isDetailAccExist(txtLawyerCode.Text) Then
						rs = New DataView(SQLLib.SelectX("select  a.* from a_DetailAccIdent a left join a_detailGroup b on a.groupId = b.groupId where a.detailAccCode = " & txtLawyerCode.Text, Nothing, "", True, 0, 200, False, False, 3600))
						If rs.Count > 0 Then
							If Not IsDBNull(rs(0)("DetailAccDesc")) Then
								txtLawyerName.Text = rs(0)("DetailAccDesc")
							End If
						Else
							txtLawyerCode.Text = ""
							txtLawyerName.Text = ""
							' Leaves the Select before Tools.MoveHandle, so focus stays on the
							' cleared lawyer code.
							Exit Select
						End If
					End If
				Else
					txtLawyerCode.Text = ""
					txtLawyerName.Text = ""
				End If
				Tools.MoveHandle(KeyCode)
			' F2 runs the search. When a code is chosen (fvpCode not 0), Str writes it with a
			' leading space, for example " 25", and IsNumeric still accepts that text.
			Case System.Windows.Forms.Keys.F2
				Dsc_Srch.DscSrch(Pub1.enmSearchCode.enmDetailAcc, Me.txtLawyerCode, Me.txtLawyerName, Pub1.CallTypeEnum.InForm, "", 0, 0, 0, DevTools.DataLoadType.Common)
				If Dsc_Srch.fvpCode <> 0.0# Then
					txtLawyerCode.Text = Str(Dsc_Srch.fvpCode)
					txtLawyerName.Text = Dsc_Srch.fvpDesc
				End If
		End Select
	End Sub
	
	''' <summary>
	''' Same lookup as the Enter key, run when focus leaves. A numeric code that is not an existing
	''' account is left untouched, and non-numeric text clears both the code and the name.
	''' </summary>
	Private Sub txtLawyerCode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtLawyerCode.Leave
		Dim rs1 As DataView
		
		If isDetailCodeValid(txtLawyerCode.Text) Then
			If isDetailAccExist(txtLawyerCode.Text) Then
				rs1 = New DataView(SQLLib.SelectX("select  a.* from a_DetailAccIdent a left join a_detailGroup b on a.groupId = b.groupId where a.detailAccCode = " & txtLawyerCode.Text, Nothing, "", True, 0, 200, False, False, 3600))
				If rs1.Count = 0 Then
					JMPUB.Message.Msg("تفصيل جديد است", MsgBoxStyle.OkOnly)
					Exit Sub
				End If
				If Not IsDBNull(rs1(0)("DetailAccDesc")) Then
					txtLawyerName.Text = rs1(0)("DetailAccDesc")
				End If
			End If
		Else
			txtLawyerCode.Text = ""
			txtLawyerName.Text = ""
		End If
	End Sub
	
	Private Sub txtRegisterNo_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtRegisterNo.TextChanged
		cmdSave.Enabled = True
	End Sub
	
	Private Sub txtRegisterNo_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtRegisterNo.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		Tools.MoveHandle(KeyCode)
	End Sub
	
	Private Sub txtStockMarketCode_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtStockMarketCode.TextChanged
		cmdSave.Enabled = True
	End Sub
	
	Private Sub txtStockMarketCode_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtStockMarketCode.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		Tools.MoveHandle(KeyCode)
	End Sub

 End Class
