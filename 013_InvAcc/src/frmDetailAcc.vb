''' <summary>
''' Form for adding or editing one detail account record: its code, description, class, optional
''' group and optional ACode chosen from the A_Arz list. OutCall stores the requested state and the
''' account's current values in the P* fields and then opens the form modally; the Load handler
''' reads those fields to either propose the next free code for the class (add) or fill the controls
''' from the stored row (edit). Choosing a group, by typing its code or picking it from the combo,
''' runs groupCode_Validating, which resolves the group id into IntGroupid for the later save.
''' cmdOK_Click checks the inputs and, when adding, searches for duplicate or similar descriptions.
''' It then runs one insert or update inside a transaction on the shared connection, re-enables the
''' modify and delete buttons on the open frmDetailAccIdent form and closes.
''' </summary>
Public Class frmDetailAcc
	Dim GroupId As Short
    Dim Str1 As String
	''' <summary>
	''' Group id written by cmdOK_Click, set by groupCode_Validating; on insert a value of 0 or less
	''' is stored as Null, while an update writes it as it stands.
	''' </summary>
	Dim IntGroupid As Short
	''' <summary>
	''' Screen state and account values passed in by OutCall; they must be set before the form
	''' loads, because the Load handler reads them to choose between the add and edit paths.
	''' </summary>
	Dim PState As JMPUB.Pub1.enmScreenState
	Dim PDetailCode As Integer
	Dim PDetailDesc As String
	Dim PDetailClassCode As Short
	Dim PDetClassDesc As String

	''' <summary>
	''' The ACode combo is shown only while the box is ticked; an unticked box makes the save write
	''' ACode 0.
	''' </summary>
	Private Sub Check1_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Check1.CheckStateChanged
        If Check1.CheckState = System.Windows.Forms.CheckState.Checked Then
            dcbArz.Visible = True
        Else
            dcbArz.Visible = False
        End If
    End Sub

	''' <summary>
	''' Copies the chosen group code into the text box and runs the same validation as leaving that
	''' box, so IntGroupid follows the combo selection.
	''' </summary>
	Private Sub cmbGroupCode_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbGroupCode.TextChanged
		groupCode.Text= cmbGroupCode.SelectedValue
		Call groupCode_Validating(groupCode, New System.ComponentModel.CancelEventArgs(True))
	End Sub

	''' <summary>
	''' PrgKeyPress may set the key to 0, which means the keystroke is swallowed.
	''' </summary>
	Private Sub dcbArz_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dcbArz.KeyPress
		Dim KeyAscii As Short = Asc(e.KeyChar)
		Call JMPUB.Tools.PrgKeyPress(KeyAscii)
		If KeyAscii = 0 Then
			e.Handled = True
		End If
	End Sub

	Private Sub DetailAccCode_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DetailAccCode.KeyPress
		Dim KeyAscii As Short = CShort(AscW(eventArgs.KeyChar))
		eventArgs.KeyChar = ChrW(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	Private Sub DetailAccCode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DetailAccCode.Leave
		Call DetailAccCode_Valid()
	End Sub
	
	''' <summary>
	''' Lets the shared key filter restrict the description to character input; a key reset to 0 is
	''' discarded.
	''' </summary>
	Private Sub DetailAccDesc_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs)
		Dim KeyAscii As Short = CShort(Asc(eventArgs.KeyChar))
		Call JMPUB.Tools.PrgKeyPress(KeyAscii, JMPUB.mduRS.KeyMode.Chars)
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	''' <summary>
	''' In edit state the code box is disabled by Load, so focus goes to the description.
	''' </summary>
	Private Sub frmDetailAcc_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
		If PState = JMPUB.Pub1.enmScreenState.EditState Then
			DetailAccDesc.Focus()
		End If
	End Sub
	
	Private Sub frmDetailAcc_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim aux As DataTable
        Dim Dtt As DataTable
        Dim NewVal As Short
        Dim DtaAC As DataTable
        Dim QryStr As String
        Dim DtaDetGr As DataTable

        ' Both paths below fill the ACode combo from A_Arz first, so the edit path can select the
        ' stored ACode in it.
        Call JMPUB.Tools.CFP(Me)
        aux = JMPUB.SQLLib.SelectX("Select * from A_Arz")
        dcbArz.DataSource = aux
        If PState = JMPUB.Pub1.enmScreenState.AddState Then
            ' NewVal is the digit count of the class code, used below to match codes whose leading
            ' digits equal the class code; class 5 gives 1, class 12 gives 2.
            NewVal = Len(PDetailClassCode.ToString)
            QryStr = "select isnull(max(DetailAccCode),0) + 1 from A_DetailAccIdent where DetailClass = " & PDetailClassCode & "And Left(DetailAccCode," & CStr(NewVal) & ")=" & PDetailClassCode
            Dtt = JMPUB.SQLLib.SelectX(QryStr, , , , , , , True)
            ' A result of 1 means no code exists yet for the class (max defaults to 0), so a first
            ' code is built from the class plus a serial: class 5 gives "500001", class 12 gives
            ' "120001".
            If Dtt.Rows(0).Item(0) = 1 Then
                If PDetailClassCode < 10 Then
                    DetailAccCode.Text = PDetailClassCode & "00001"
                Else
                    DetailAccCode.Text = PDetailClassCode & "0001"
                End If
            Else
                ' Otherwise the next code is max + 1, e.g. 500007 becomes 500008; Str puts a
                ' leading space before positive numbers, which Trim removes.
                DetailAccCode.Text = Trim(Str(Dtt.Rows(0).Item(0)))

            End If
            DetailAccDesc.Text = ""
            DetailAccDesc.ReadOnly = False
        Else
            ' Edit path: reads the stored row for PDetailCode from its first row and fills the
            ' controls from it.
            DtaAC = JMPUB.SQLLib.UseX("A_DetailAccIdent", " DetailAccCode =" & CStr(PDetailCode))
            DetailAccCode.Text = CStr(DtaAC.Rows(0).Item("DetailAccCode"))
            DetailAccDesc.Text = CStr(DtaAC.Rows(0).Item("DetailAccDesc"))
            ' A non-null ACode ticks the box and selects that value in the combo; a null one hides
            ' the combo.
            If Not IsDBNull(DtaAC.Rows(0).Item("ACode")) Then
                dcbArz.Visible = True
                dcbArz.SelectedValue = DtaAC.Rows(0).Item("ACode")
                Check1.CheckState = System.Windows.Forms.CheckState.Checked
            Else
                dcbArz.Visible = False
                Check1.CheckState = System.Windows.Forms.CheckState.Unchecked
            End If
            ''GroupCode
            GroupId = 0
            ' The group is stored as an id, so its code is looked up in A_DetailGroup before being
            ' shown.
            If Not IsDBNull(DtaAC.Rows(0).Item("groupId")) Then
                DtaDetGr = JMPUB.SQLLib.UseX("A_DetailGroup", "groupId=" & DtaAC.Rows(0).Item("groupId"))
                If DtaDetGr.Rows.Count > 0 Then
                    groupCode.Text = DtaDetGr.Rows(0).Item("groupCode")
                End If
            End If
            DetailAccCode.Enabled = False
            DtaAC.Dispose()
        End If

        cmbClassCode.DataSource = JMPUB.SQLLib.SelectX("select classcode,classdesc from a_detailclass order by classcode")
        cmbGroupCode.DataSource = JMPUB.SQLLib.SelectX("select groupcode,groupname from a_detailgroup order by groupcode")

        ' Clears the selection that binding puts on the first group, so no group appears chosen
        ' until one is found below.
        cmbGroupCode.SelectedIndex = -1

        txtDetailClass.Text= CStr(PDetailClassCode)
        cmbClassCode.Text = PDetClassDesc
        ' An empty code text is replaced by 0 so the query stays valid; it then matches no row and
        ' the handler exits early.
        QryStr = "SELECT  AD.DetailClass, AD.DetailAccDesc ,AD.DetailAccCode , AD.groupId AS ADgroupID ,AG.groupCode, AG.groupName, AG.groupId" & _
                 " FROM A_DetailAccIdent AD LEFT OUTER JOIN A_detailGroup AG  ON AD.groupId = AG.groupId  where AD.DetailAccCode = " & IIf(DetailAccCode.Text = "", 0, DetailAccCode.Text)

        Dtt = JMPUB.SQLLib.SelectX(QryStr)
        If Dtt.Rows.Count = 0 Then Exit Sub
        groupCode.Text = IIf(IsDBNull(Dtt.Rows(0).Item("groupCode")), "", Dtt.Rows(0).Item("groupCode"))
        If groupCode.Text <> "" Then
            ' Selecting by value raises the combo's TextChanged, which re-runs group validation
            ' and sets IntGroupid from this code.
            cmbGroupCode.SelectedValue = CType(groupCode.Text, Short)
        End If
    End Sub
	
    ''' <summary>
    ''' True when any A_AccDocItems row references the current code; used to lock the description of
    ''' an account already used in documents.
    ''' </summary>
    Function DetailHasHistory() As Boolean
        Dim Dta As DataTable
        DetailHasHistory = False
        Dta = JMPUB.SQLLib.UseX("A_AccDocItems", "detailAccCode = " & Val(DetailAccCode.Text))
        If Dta.Rows.Count > 0 Then
            DetailHasHistory = True
        End If
        Dta.Dispose()
    End Function
	
	''' <summary>
	''' Runs when the code box is left or Enter is pressed in it; it rejects invalid or already
	''' stored codes and decides whether the entry is treated as new or existing.
	''' </summary>
	Private Sub DetailAccCode_Valid()
		If Len(DetailAccCode.Text) = 0 Then
		End If
		' An invalid code is cleared and focus moves to the description, leaving the user free to
		' enter a new code.
		If Not JMPUB.Tools.IsNormal(DetailAccCode.Text) Then
            Call JMPUB.Message.Msg("كد حساب تفصيل بايدعددصحيح بزرگتر از صفر باشد", MsgBoxStyle.OkOnly)
            DetailAccCode.Text = ""
            DetailAccDesc.ReadOnly = False
            cmdOk.Enabled = True
            DetailAccDesc.Focus()
            Exit Sub

        Else
            DetailAccDesc.ReadOnly = False
            cmdOk.Enabled = True

            If DetailAccCode.Text <> "" Then
                Dim dta As DataTable
                ' Exactly one stored row with this code shows its class and description in a
                ' warning, clears the code and stops.
                dta = JMPUB.SQLLib.SelectX("select DetailAccCode,DetailClass,DetailAccDesc from A_DetailAccident where DetailAcccode=" & Val(DetailAccCode.Text))
                If dta.Rows.Count = 1 Then
                    Dim hayat As String
                    hayat = "کد تفصيل فوق در طبقه " & dta.Rows(0).Item("DetailClass") & " با شرح " & dta.Rows(0).Item("DetailAccDesc")
                    hayat = hayat + "  " & vbCr + "               قبلا تعريف شده است"
                    MsgBox(hayat, MsgBoxStyle.OkOnly, "اخطار")
                    DetailAccCode.Text = ""
                    DetailAccCode.Focus()
                    Exit Sub
                End If
                dta.Dispose()
            End If

            ' Publishes the current code as a shared filter condition.
            JMPUB.Pub1.cond = " DetailAccCode = " & Val(DetailAccCode.Text)

            ' Looks the code up in the binding source of the open frmDetailAccIdent list form,
            ' sorting it by code before calling Find.
            Dim frmDA As frmDetailAccIdent = CType(System.Windows.Forms.Application.OpenForms("frmDetailAccIdent"), Global.InvAcc.frmDetailAccIdent)
            Dim CurrXPos As Integer
            If frmDA.adcdetSource.Count > 0 Then
                frmDA.adcdetSource.Sort = "DetailAccCode"
                CurrXPos = frmDA.adcdetSource.Find("DetailAccCode", Val(DetailAccCode.Text))
            End If

            ' Find returns -1 when the code is absent, and CurrXPos stays 0 when the list is
            ' empty; both cases set the shared state to 2 (add), while a positive position sets 3
            ' (edit).
            If CurrXPos <= 0 Then
                JMPUB.Pub1.TempState = 2 '' enmScreenState.AddState
                frmDetailAccIdent.det_state = 2
                DetailAccDesc.Focus()
            Else
                ' Existing entry: the code is frozen and the description reset to the value passed
                ' in.
                DetailAccCode.Enabled = False
                DetailAccDesc.Text = PDetailDesc
                frmDetailAccIdent.det_state = 3
                JMPUB.Pub1.TempState = 3

                ' The description stays editable only while no document item uses this code.
                If DetailHasHistory() Then
                    DetailAccDesc.ReadOnly = True
                Else
                    DetailAccDesc.ReadOnly = False

                End If

            End If
            DetailAccDesc.Focus()

        End If

    End Sub
	
	Private Sub DetailAccCode_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DetailAccCode.DoubleClick

	End Sub
	
	Private Sub DetailAccCode_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles DetailAccCode.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		' Shift holds the modifier bits of KeyData, shifted down by 16.
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		' Enter (13) validates the code; other keys go to the shared navigation helper.
		If KeyCode = 13 Then
			Call DetailAccCode_Valid()
		Else
			Call DevTools.MoveHandleKey((KeyCode))
		End If
		'F2
		If KeyCode = 113 Then
			Dim frmDes As New frmDescSearch
			Call frmDes.outcall(3, "")
			DetailAccCode.Text = Dsc_Srch.fvpCode
			DetailAccDesc.Text = Dsc_Srch.fvpDesc
			DetailAccCode.Focus()
		End If
	End Sub
	
	Private Sub DetailAccDesc_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		DetailAccDesc.SelectAll()
	End Sub
	
	Private Sub DetailAccDesc_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		cmdOk.Enabled = True
		cmdOk.Focus()
	End Sub

    Private Sub DetailAccDesc_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs)

        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000


        If KeyCode = 13 Then
            cmdOk.Enabled = True
            cmdOk.Focus()
        Else

        End If

    End Sub
	
	''' <summary>
	''' Saves the form: validation first, then duplicate checks for a new account, then one insert
	''' or update in a transaction.
	''' </summary>
	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
		Dim Starts, j As Short
		j = 1
		Dim Result, comp As Boolean
		Dim QryStr As String
		Dim DtaL, DtaA As DataTable
        Dim TmpDetDesc As String
		Dim DetCodeValue As Integer
		Dim DetClassValue As Short
		' The code must pass IsNormal and parse as an Integer; DetCodeValue is the number written
		' to the database.
		If Not JMPUB.Tools.IsNormal(DetailAccCode.Text) OrElse Not Integer.TryParse(Trim(DetailAccCode.Text), DetCodeValue) Then
            Call JMPUB.Message.Msg("كد حساب تفصيل بايدعددصحيح بزرگتر از صفر باشد", MsgBoxStyle.OkOnly)
            DetailAccCode.Focus()
            Exit Sub
        End If
		If Len(DetailAccDesc.Text) = 0 Then
			Call JMPUB.Message.Msg("شرح حساب تفصيل وارد نشده است")
			DetailAccDesc.Focus()
			Exit Sub
        End If
        ' Codes longer than 7 characters are rejected, matching the longest code Load can propose
        ' (a three-digit class plus four digits).
        If Len(Trim(DetailAccCode.Text)) > 7 Then
            Call JMPUB.Message.Msg(".كد تفصيل نمیتواند بیش از 7 رقم باشد")
            DetailAccCode.Focus()
            Exit Sub
        End If
        ' The class is taken from the text box that the class combo fills and must parse as a
        ' Short.
        If Not Short.TryParse(Trim(txtDetailClass.Text), DetClassValue) Then
            Call JMPUB.Message.Msg("طبقه تفصيل وارد نشده است")
            txtDetailClass.Focus()
            Exit Sub
        End If

        TmpDetDesc = ""
		If PState = JMPUB.Pub1.enmScreenState.AddState Then
			' Exact-match duplicate check on the trimmed description; single quotes are doubled so
			' the text stays inside the SQL literal.
			QryStr = " select detailAccCode from A_DetailAccIdent where ltrim(rtrim(detailAccDesc)) = '" & Replace(Trim(DetailAccDesc.Text), "'", "''") & "'"
            TmpDetDesc = JMPUB.Tools.ConvertArabicToFarsi(DetailAccDesc.Text)

			' When a Farsi-converted form exists, the check also matches that form and the mapped
			' column Map_DetailAccDesc against dbo.MapStr of the typed text.
			QryStr = QryStr & IIf(Trim(TmpDetDesc) <> "", " OR ltrim(rtrim(detailAccDesc)) = '" & Replace(Trim(TmpDetDesc), "'", "''") & "' OR Map_DetailAccDesc = dbo.MapStr('" & Replace(DetailAccDesc.Text, "'", "''") & "')", "")
			DtaA = JMPUB.SQLLib.SelectX(QryStr)
			If DtaA.Rows.Count > 0 Then
				Call JMPUB.Message.Msg("تفصيل " & DtaA.Rows(0).Item("DetailAccCode") & " با همين شرح ثبت شده است")
				DetailAccDesc.Focus()
                DtaA.Dispose()
                Exit Sub
            End If
            ' Second check: any stored description containing the typed text counts as similar.
            QryStr = " select detailAccCode,DetailAccDesc from A_DetailAccIdent WHERE  ltrim(rtrim(detailAccDesc)) LIKE " & "'%" & Replace(Trim(DetailAccDesc.Text), "'", "''") & "%'" & " "
            ' Persian and Arabic forms of ye and kaf (ی/ي, ک/ك) are swapped so a match is found
            ' whichever spelling was stored; text with neither form leaves TmpDetDesc empty and
            ' adds no OR clause.
            If InStr(1, DetailAccDesc.Text, "ی") Or InStr(1, DetailAccDesc.Text, "ک") Then
                TmpDetDesc = Replace(Replace(DetailAccDesc.Text, "ک", "ك"), "ی", "ي")
            ElseIf InStr(1, DetailAccDesc.Text, "ك") Or InStr(1, DetailAccDesc.Text, "ي") Then
                TmpDetDesc = Replace(Replace(DetailAccDesc.Text, "ك", "ک"), "ي", "ی")
            End If
            QryStr = QryStr & IIf(Trim(TmpDetDesc) <> "", " OR ltrim(rtrim(detailAccDesc)) LIKE " & "'%" & Replace(Trim(TmpDetDesc), "'", "''") & "%'", "")
            DtaA = JMPUB.SQLLib.SelectX(QryStr)
            If DtaA.Rows.Count > 0 Then
                Call JMPUB.Message.Msg(" تفضيل با شرح مشابه درسيستم ثبت شده است ")
                Dim frmX1 As New frmDetailLike
                ' frmDetailLike lists the similar accounts; a False result cancels the save, True
                ' continues.
                Result = frmX1.outcall(QryStr, DetailAccCode.Text, Trim(DetailAccDesc.Text), Nothing)
                If Not Result Then
                    DtaA.Dispose()
                    Exit Sub
                End If

			End If
            DtaA.Dispose()
            Str1 = " insert into A_DetailAccident (DetailAccCode ,DetailAccDesc ,  DetailClass ,Groupid ,ACode ) values ( "
			Str1 = Str1 & DetCodeValue & ",'" & Replace(Trim(DetailAccDesc.Text), "'", "''") & "'," & DetClassValue
			' A group id of 0 or less is stored as Null on insert.
			If IntGroupid > 0 Then
				Str1 = Str1 & "," & IntGroupid
			Else
				Str1 = Str1 & ",Null"
			End If
            ' When the currency box is unticked or no currency text is shown, ACode is written as 0.
            Str1 = Str1 & " , " + If(Check1.CheckState <> CheckState.Checked Or dcbArz.Text = "", "0", dcbArz.SelectedValue.ToString()) & ")"

        Else
            ' Update path: the code is the key and is never changed; description, class, group and
            ' ACode are rewritten.
            Str1 = "update A_DetailAccident set "

			Str1 = Str1 & "DetailAccDesc  =  '" + Replace(Trim(DetailAccDesc.Text), "'", "''")
			Str1 = Str1 & "' ,DetailClass = " & DetClassValue
			Str1 = Str1 & " , groupid = " & IntGroupid
			Str1 = Str1 & " , ACode = " & IIf(Check1.CheckState <> CheckState.Checked Or dcbArz.Text = "", "0", dcbArz.SelectedValue)
			Str1 = Str1 & " where  DetailAccCode = " & DetCodeValue
		End If
		
		' The statement runs in a transaction on the shared connection; Result marks the
		' transaction as still open, so the rollback below runs once at most.
		Dim DT1 As SqlClient.SqlTransaction = JMPUB.Pub1.MyCn.BeginTransaction
		Result = True
		Dim AfcRow As Integer = JMPUB.SQLLib.ExecuteX(Str1,,, , , j + 1, DT1)
		' A negative affected-row count is treated as failure: roll back and report through
		' QueryErrors.
		If AfcRow < 0 Then
			GoTo Ex
		End If

		DT1.Commit()
		Result = False
		' After a commit the list form's modify and delete buttons are enabled again before this
		' form closes.
		Dim frmDA As frmDetailAccIdent = CType(System.Windows.Forms.Application.OpenForms("frmDetailAccIdent"), Global.InvAcc.frmDetailAccIdent)
		frmDA.cmdDel.Enabled = True
		frmDA.cmdMod.Enabled = True
		Me.Close()
		Exit Sub
Ex: 
		If Result Then
			DT1.Rollback()
			Result = False
		End If
		Call DevTools.QueryErrors(False)
	End Sub
	
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		Me.Close()
	End Sub
	
	Private Sub groupCode_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles groupCode.Enter
		groupCode.SelectAll()
	End Sub
	
	Private Sub groupCode_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles groupCode.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
    End Sub
	
    ''' <summary>
    ''' Returns the class description for the given class code and shows it in the class combo; an
    ''' empty or unknown code returns "" and the unknown case also clears the combo.
    ''' </summary>
    Public Function DetailClassDesc(ByRef DetailClass_ As String) As String
        DetailClassDesc = ""

        If Trim(DetailClass_) = "" Then
            Exit Function
        End If

        Dim dta As DataTable

        dta = JMPUB.SQLLib.SelectX(" Select ClassDesc " & _
           " From    A_DetailClass " & _
           "Where ClassCode=" & Val(DetailClass_))

        If dta.Rows.Count > 0 Then
            DetailClassDesc = Trim(dta.Rows(0).Item("ClassDesc"))
            cmbClassCode.Text = Trim(dta.Rows(0).Item("ClassDesc"))
        Else
            cmbClassCode.Text = ""
            Exit Function
        End If

        dta.Dispose()

    End Function
	
	Private Sub GroupCode_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles groupCode.KeyPress
		Dim KeyAscii As Short = CShort(Asc(eventArgs.KeyChar))
		Call JMPUB.Tools.PrgKeyPress(KeyAscii, JMPUB.mduRS.KeyMode.Nums)
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
    ''' <summary>
    ''' Resolves the typed group code into IntGroupid and keeps the group combo in step with it.
    ''' </summary>
    Private Sub groupCode_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles groupCode.Validating
        Dim Cancel As Boolean = eventArgs.Cancel
        Dim sqlstr As String

        cmbGroupCode.SelectedValue = groupCode.Text

        Dim Dta As DataTable
        sqlstr = "select * from  A_DetailGroup where groupcode = " & Val(groupCode.Text)
        If groupCode.Text <> "" Then
            Dta = JMPUB.SQLLib.SelectX(sqlstr)
            ' Exactly one match sets IntGroupid; several matches show a message and jump to Err1,
            ' leaving IntGroupid unchanged.
            If Dta.Rows.Count <> 0 And Dta.Rows.Count < 2 Then
                IntGroupid = Dta.Rows(0).Item("GroupId")
            End If
            If Dta.Rows.Count > 1 Then
                MsgBox("چند رکورد بازيابي شد")
                GoTo Err1
            End If
        Else
            ' An empty group code falls back to the default group id in A_DetailGroupType, or 0
            ' when none is defined.
            sqlstr = " Select A_DetailGroupType.GIDDef from A_DetailGroupType   Where A_DetailGroupType.GIDDef IS NOT NULL "
            Dta = JMPUB.SQLLib.SelectX(sqlstr)
            If Dta.Rows.Count > 0 Then
                IntGroupid = Trim(Dta.Rows(0).Item("GIDDef"))
            Else
                IntGroupid = 0
            End If
        End If
        Exit Sub
Err1: 
        eventArgs.Cancel = Cancel
    End Sub
	
	Private Sub txtDetailClass_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtDetailClass.KeyPress
		Dim KeyAscii As Short = CShort(Asc(eventArgs.KeyChar))
		Call JMPUB.Tools.PrgKeyPress(KeyAscii, JMPUB.mduRS.KeyMode.Nums)
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
    Private Sub txtDetailClass_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles txtDetailClass.Validating

        Dim Cancel As Boolean = eventArgs.Cancel
        eventArgs.Cancel = Cancel
    End Sub

	
	''' <summary>
	''' Shows the group name for the given code in the group combo; empty text shows the default
	''' group from A_DetailGroupType, and an unknown code clears the combo.
	''' </summary>
	Public Function Groupcode_Find(ByRef GroupText As String) As String
		Dim Dta As DataTable
		Dim QryStr As String
		
		Groupcode_Find = ""
		
		If Trim(GroupText) = "" Then
			QryStr = " Select A_DetailGroupType.GIDDef,A_detailGroup.groupname from A_DetailGroupType " & " Left Outer Join A_detailGroup On A_DetailGroupType.GIDDef = A_detailGroup.groupId" & " Where A_DetailGroupType.GIDDef IS NOT NULL "
			Dta = JMPUB.SQLLib.SelectX(QryStr)
			If Dta.Rows.Count > 0 Then
				cmbGroupCode.Text = Trim(Dta.Rows(0).Item("groupname"))
			End If
		Else
			QryStr = " Select groupcode,groupname from a_detailgroup" & " Where groupCode=" & Val(GroupText)
			Dta = JMPUB.SQLLib.SelectX(QryStr)
			If Dta.Rows.Count > 0 Then
				cmbGroupCode.Text = Trim(Dta.Rows(0).Item("groupname"))
			Else
				cmbGroupCode.Text = ""
            End If

            Dta.Dispose()
		End If
	End Function
	
    ''' <summary>
    ''' Stores the requested state and the account values, then shows the form modally; ShowDialog
    ''' returns only after the form closes.
    ''' </summary>
    Overloads Sub OutCall(ByVal Detstate As JMPUB.Pub1.enmScreenState, ByVal DetCode As Integer, ByVal DetDesc As String, ByVal Detclass As Short, ByVal DetClassDesc As String)
        PState = Detstate

        PDetailCode = DetCode
        PDetailDesc = Trim(DetDesc)
        PDetailClassCode = Detclass
        PDetClassDesc = Trim(DetClassDesc)
        Me.ShowDialog()
    End Sub

    ''' <summary>
    ''' Keeps txtDetailClass holding the selected class code, the value cmdOK_Click parses and
    ''' saves.
    ''' </summary>
    Private Sub cmbClassCode_TextChanged(sender As Object, e As EventArgs) Handles cmbClassCode.TextChanged
        txtDetailClass.Text = cmbClassCode.SelectedValue
    End Sub

    Private Sub cmdOk_Click_1(sender As Object, e As EventArgs) Handles cmdOk.Click

    End Sub

    Private Sub DetailAccDesc_KeyDown1(sender As Object, e As KeyEventArgs) Handles DetailAccDesc.KeyDown
        Dim KeyCode As Short = e.KeyCode
        Dim Shift As Short = e.KeyData \ &H10000
        ' F2 (113) in the description runs the same search as in the code box, then returns focus
        ' to the description.
        If KeyCode = 113 Then
            Dim frmDes As New frmDescSearch
            Call frmDes.outcall(3, "")
            DetailAccCode.Text = Dsc_Srch.fvpCode
            DetailAccDesc.Text = Dsc_Srch.fvpDesc
            DetailAccDesc.Focus()
        End If
    End Sub
End Class
