' Maintains child groups in the R_RpGroup table. Each group has a code, a description, a parent
' code and an RPCode of 1 or 2, picked with two option buttons. Browsing runs through
' adcRPTypeSource, which is loaded from the R_vwRpGroup view filtered to rows that have a parent;
' its CurrentChanged handler copies the current row into the text boxes. The cmdIns caption
' doubles as the mode: one caption means browsing, the other means entry, where the grid is hidden
' and the form shrinks. Saving checks whether the code exists, then issues an INSERT or UPDATE and
' reloads the list; deleting checks existence the same way before its DELETE.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Namespace RP
Friend Class frmSUseGroup
	Inherits DevExpress.XtraEditors.XtraForm

    Public RPCode As Byte
	''' <summary>
	''' Record count kept as text and changed with Str(Val(...) ± 1). "5" becomes " 4" after a
	''' delete, and Val ignores the leading space on the next change.
	''' </summary>
	Dim RecCount As String
    Public GroupCode As String
    ''' <summary>
    ''' True from Load until the first Activated, so the list is loaded on the first activation
    ''' only.
    ''' </summary>
    Dim FirstFloaded As Boolean
    ''' <summary>
    ''' Binding position saved on entering entry mode.
    ''' </summary>
    Dim Pos As Integer
	''' <summary>
	''' Set by option-button and parent-description changes and cleared after an insert;
	''' cmdExit_Click reads it to decide whether to ask before closing.
	''' </summary>
	Dim ModFlag As Boolean
	''' <summary>
	''' Rights fetched in Load; IsDel gates delete and IsWrite gates save.
	''' </summary>
	Dim UserAcR As JMPUB.Pub1.typAccess
	''' <summary>
	''' Code shown when entry mode began, used to reposition the list when entry is cancelled.
	''' </summary>
	Dim TempGroupCode As Short

    Private Sub cmdDel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDel.Click
		Dim cmd As String
		Dim rv As Integer
		Dim MOD_RS As DataView
		Dim HzCode As String

		If Not UserAcR.IsDel Then
			MsgBox("اجازه حذف ندارد")
			Exit Sub
        End If
		' Confirmation through message 3 comes before any database work.
		If JMPUB.message.Msg(3, MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
		Err.Clear()
		On Error GoTo Err1

        ' The condition is passed to UseX and also applied as RowFilter, so the row must exist
        ' before the DELETE runs. CDbl throws on non-numeric text, which jumps to Err1.
        JMPUB.Pub1.cond = "grpCode = " & Str(CDbl(txtGroupCode.Text))
        MOD_RS = New DataView(JMPUB.SQLLib.UseX("R_RpGroup", JMPUB.Pub1.cond))
        With MOD_RS
            .RowFilter = JMPUB.Pub1.cond
            If .Count > 0 Then
                cmd = "DELETE  FROM R_RpGroup" & " WHERE grpCode=" & Str(CDbl(txtGroupCode.Text))
                rv = JMPUB.SQLLib.ExecuteX(cmd)
                ' A negative result from ExecuteX is handled the same way as a raised error.
                If rv < 0 Then GoTo Err1
                RecCount = Str(Val(RecCount) - 1)
            End If
        End With

        ' Reloads the browse list. If it is empty, bindings are reset and the load is tried once
        ' more; only a second empty result switches the form into entry mode so a new group can be
        ' typed.
        adcRPTypeSource.DataSource = JMPUB.SQLLib.UseX("R_vwRpGroup", " grpParentCode IS NOT NULL ")
        If adcRPTypeSource.Count = 0 Then
            adcRPTypeSource.ResetBindings(False)
            adcRPTypeSource.DataSource = JMPUB.SQLLib.UseX("R_vwRpGroup", " grpParentCode IS NOT NULL ")
            If adcRPTypeSource.Count = 0 Then
                cmdIns_Click(cmdIns, New System.EventArgs())
            End If
        End If
		Exit Sub

Err1:
		' This one error number gets its own message, and the list is reloaded and repositioned on
		' the same code. Any other error only shows its number.
		If Err.Number = -2147217887 Then
			Call JMPUB.message.Msg("اين كد در سيستم استفاده شده است")
			HzCode = " grpCode = " & txtGroupCode.Text
			adcRPTypeSource.DataSource = JMPUB.SQLLib.UseX("R_vwRpGroup", " grpParentCode IS NOT NULL ")
			adcRPTypeSource.Position = adcRPTypeSource.Find("grpCode", Trim(txtGroupCode.Text))
		Else
			MsgBox(" Error " & Str(Err.Number) & "Occured.")
		End If
	End Sub

    Private Sub obRPCode_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles obRPCode.CheckedChanged
        ' Any selected option marks the form modified and enables Save. This also fires when
        ' CurrentChanged changes the selection while browsing.
        If eventSender.Checked Then
            Dim Index As Short = obRPCode.GetIndex(eventSender)
            cmdSave.Enabled = True

            ModFlag = True
        End If

    End Sub

    Private Sub txtGroupCode_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtGroupCode.TextChanged
        ' Any edit of the code re-enables both option buttons, which saving a new record disables.
        obRPCode(0).Enabled = True
        obRPCode(1).Enabled = True
    End Sub

    Private Sub txtGroupCode_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtGroupCode.Enter
        CType(System.Windows.Forms.Application.OpenForms.Item("frmMain"), frmMain).SetsbMain("F2:  جستجو روي شرح كالا")
    End Sub

    ''' <summary>
    ''' Looks up the typed code in the unfiltered view, so parents are included. A parent row is
    ''' refused and the field is cleared. A child row is loaded into the fields, and the form
    ''' returns to browse mode with the grid shown. Empty or non-integer input leaves everything
    ''' unchanged.
    ''' </summary>
    Private Sub GroupCode_Valid()
        Dim rvGroup As BindingSource
        GroupCode = Trim(txtGroupCode.Text)
        If Len(txtGroupCode.Text) = 0 OrElse Not Integer.TryParse(GroupCode, 0) Then Exit Sub
        rvGroup = New BindingSource()
        rvGroup.DataSource = JMPUB.SQLLib.UseX("R_vwRPGroup")

        JMPUB.Pub1.cond = " grpCode = " & GroupCode
        rvGroup.Position = rvGroup.Find("grpCode", GroupCode)

        With rvGroup
            ' Only a match at a position above zero is acted on; otherwise focus just moves on to
            ' the description.
            If .Position > 0 Then
                If IsDBNull(.Current("grpParentCode")) Then
                    MsgBox("اين كد از كدهاي پدر است و براي گروه قابل قبول نيست ")
                    txtGroupCode.Text = ""
                    txtGroupCode.Enabled = True
                    obRPCode(0).Enabled = True
                    obRPCode(1).Enabled = True
                    txtGroupCode.Focus()
                    Exit Sub
                Else
                    cmdIns.Text = "اضافه"
                    GroupCode = .Current("GrpCode")
                    txtRPGroupDsc.Text = .Current("grpDesc")
                    txtParentCode.Text = .Current("grpParentCode")
                    txtParentDesc.Text = .Current("grpParentDesc")
                    ' Converts to twips, adds the grid height and converts back, so the form grows
                    ' by exactly the grid height; cmdIns_Click shrinks it the same way.
                    Me.Height = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.Height) + VB6.PixelsToTwipsY(adcRPType.Height))
                    adcRPType.Visible = True
                    cmdSave.Enabled = False
                    txtGroupCode.Enabled = False
                    cmdDel.Enabled = True
                End If
            End If
        End With
        txtRPGroupDsc.Focus()
    End Sub

    Private Sub txtGroupCode_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtGroupCode.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' The high word of KeyData holds the Shift, Control and Alt flags, so dividing by &H10000
        ' isolates them.
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        Select Case KeyCode
            Case 13 'Enter is pressed
                GroupCode_Valid()

            Case 113
        End Select
    End Sub

    Private Sub adcRPTypeSource_CurrentChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles adcRPTypeSource.CurrentChanged
        With adcRPTypeSource
            If .Count > 0 Then
                ' RPCode 1 selects the first option and 2 the second; any other value leaves the
                ' buttons as they are.
                If .Current("RPCode") = 1 Then
                    obRPCode(0).Checked = True
                    obRPCode(1).Checked = False
                End If
                If .Current("RPCode") = 2 Then
                    obRPCode(1).Checked = True
                    obRPCode(0).Checked = False
                End If
                ' A row without a parent leaves the text boxes untouched.
                If IsDBNull(.Current("grpParentCode")) Then Exit Sub
                ' The code box is unlocked only while its text is set, then locked again. Setting
                ' the text also fires txtGroupCode_TextChanged, which re-enables the option
                ' buttons.
                Me.txtGroupCode.Enabled = True
                txtGroupCode.Text = .Current("GrpCode")
                txtRPGroupDsc.Text = .Current("grpDesc")
                txtParentCode.Text = .Current("grpParentCode")
                txtParentDesc.Text = .Current("grpParentDesc")
                Me.txtGroupCode.Enabled = False
            End If
        End With
    End Sub

    Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click
        If ModFlag Then
            ' When editing is not allowed, any pending edit is dropped before the confirmation
            ' through message 7. Answering No keeps the form open.
            If Not adcRPTypeSource.AllowEdit Then
                adcRPTypeSource.CancelEdit()
            End If
            If JMPUB.message.Msg(7, MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        End If
        Me.Close()
    End Sub

    Private Sub cmdIns_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdIns.Click
        ' The caption is the mode flag. In browse mode this branch clears the fields, hides the
        ' grid and unlocks the code for a new entry. Otherwise it restores browse mode and reloads
        ' the list at the remembered code.
        If cmdIns.Text = "اضافه" Then
            Pos = adcRPTypeSource.Position
            ' CShort throws on non-numeric text.
            If Len(Trim(txtGroupCode.Text)) > 0 Then TempGroupCode = CShort(txtGroupCode.Text)
            cmdIns.Text = "انصراف"
            txtGroupCode.Text = ""
            txtRPGroupDsc.Text = ""
            txtParentCode.Text = ""
            txtParentDesc.Text = ""
            Me.Height = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.Height) - VB6.PixelsToTwipsY(adcRPType.Height))
            adcRPType.Visible = False
            cmdSave.Enabled = True
            txtGroupCode.Enabled = True
            cmdDel.Enabled = False
            txtGroupCode.Focus()
        Else
            cmdIns.Text = "اضافه"
            Me.Height = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.Height) + VB6.PixelsToTwipsY(adcRPType.Height))
            adcRPType.Visible = True
            cmdSave.Enabled = False
            txtGroupCode.Enabled = False
            ' Delete is enabled only when the list has a current row.
            If adcRPTypeSource.Position >= 0 Then cmdDel.Enabled = True Else cmdDel.Enabled = False
            If Len(TempGroupCode) > 0 Then
                adcRPTypeSource.DataSource = JMPUB.SQLLib.UseX("R_vwRpGroup", " grpParentCode IS NOT NULL ")
                adcRPTypeSource.Position = adcRPTypeSource.Find("grpCode", Str(TempGroupCode))
                cmdIns.Focus()
            End If
        End If

    End Sub

    Private Sub frmSUseGroup_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        ' The first option is selected on every activation, before the first-time load.
        obRPCode(0).Checked = True
        If FirstFloaded Then
            adcRPTypeSource.DataSource = JMPUB.SQLLib.UseX("R_vwRPGroup", " grpParentCode IS NOT NULL ")
            If adcRPTypeSource.Count > 0 Then
                ' RecCount is taken from Count after the moves. An empty list instead zeroes the
                ' navigator text, disables delete and enters entry mode.
                adcRPTypeSource.MoveLast()
                RecCount = adcRPTypeSource.Count
                adcRPTypeSource.MoveFirst()
            Else
                adcRPType.Text = "0"
                cmdDel.Enabled = False
                cmdIns_Click(cmdIns, New System.EventArgs())
            End If
            FirstFloaded = False
        End If

    End Sub

	Private Sub frmSUseGroup_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Sets up the form through CFP, then reads the access rights for this form and applies
        ' them to its menu items. FirstFloaded defers loading the data to Activated.
        JMPUB.Tools.CFP(Me)
        UserAcR = JMPUB.UserAccess.AccessRight(0, 0, 4112)
		Call UserAcR.FindMenuItems(Me)
		ModFlag = False
		FirstFloaded = True
	End Sub
    Private Sub GroupCode_GotFocus()
        CType(System.Windows.Forms.Application.OpenForms.Item("frmMain"), frmMain).SetsbMain("F2:  جستجو روي شرح كالا")
    End Sub

    Private Sub GroupCode_LostFocus()
        CType(System.Windows.Forms.Application.OpenForms.Item("frmMain"), frmMain).SetsbMain(JMPUB.Pub1.Buyer_Company)
    End Sub

    Private Sub frmSUseGroup_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        ' Every key pressed on the form is passed to MoveHandle.
        Call JMPUB.Tools.MoveHandle(KeyCode)

    End Sub

	Private Sub RPDsc_GotFocus()

	End Sub
    Private Sub RPDsc_KeyPress(ByRef KeyAscii As Short)
        cmdSave.Enabled = True
    End Sub

    Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSave.Click
        Dim rs As DataView
        Dim cmd As String
        Dim rv As Integer
        Dim tmpCode As String

        If Not UserAcR.IsWrite Then
            MsgBox("اجازه ثبت ندارد")
            Exit Sub
        End If
        ' Fields are checked in this order: code, description, parent code, parent description.
        ' The first empty one shows its message and gets focus. An empty parent description is
        ' reported against the parent code.
        If Len(Trim(txtGroupCode.Text)) = 0 Then
            Call JMPUB.message.Msg(".كد گروه را واردكنيد")
            txtGroupCode.Focus()
            Exit Sub
        ElseIf Len(Trim(txtRPGroupDsc.Text)) = 0 Then
            Call JMPUB.message.Msg(".شرح گروه را وارد كنيد")
            txtRPGroupDsc.Focus()
            Exit Sub
        ElseIf Len(Trim(txtParentCode.Text)) = 0 Then
            Call JMPUB.message.Msg(".كد پدر را واردكنيد")
            txtParentCode.Focus()
            Exit Sub

        ElseIf Len(Trim(txtParentDesc.Text)) = 0 Then
            Call JMPUB.message.Msg(".كد پدر غير مجاز مي باشد")
            txtParentCode.Focus()
            Exit Sub
        End If
        ' Save is disabled before the database work, so a second click cannot repeat it.
        cmdSave.Enabled = False
        On Error GoTo Err1

        JMPUB.Pub1.cond = "grpCode = " & Str(CDbl(txtGroupCode.Text))
        rs = New DataView(JMPUB.SQLLib.UseX("R_RpGroup", JMPUB.Pub1.cond))
        With rs
            .RowFilter = JMPUB.Pub1.cond
            ' No row with this code means an insert. The count grows, the form returns to browse
            ' mode and the option buttons lock.
            If .Count = 0 Then 'New Record
                RecCount = Str(Val(RecCount) + 1)
                cmdDel.Enabled = True
                adcRPType.Visible = True
                txtGroupCode.Enabled = False
                obRPCode(0).Enabled = False
                obRPCode(1).Enabled = False
                Me.Height = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.Height) + VB6.PixelsToTwipsY(adcRPType.Height))
                ModFlag = False
                cmdIns.Text = "اضافه"
                ' Example: first option, code 12, description A'B and parent 3 give VALUES( 1,
                ' 12,'A''B',2, 3). Str puts a space before positive numbers, and quotes in the
                ' description are doubled. The level is always 2.
                cmd = " INSERT INTO R_RpGroup(RPCode,GrpCode,grpDesc,grpLevel,grpParentCode) VALUES( "
                If obRPCode(0).Checked Then cmd = cmd & "1,"
                If obRPCode(1).Checked Then cmd = cmd & "2,"
                cmd = cmd & Str(CDbl(txtGroupCode.Text)) & ","
                cmd = cmd & "'" & Replace(txtRPGroupDsc.Text, "'", "''") & "',"
                cmd = cmd & "2,"
                cmd = cmd & Str(Val(txtParentCode.Text)) & ")"

                rv = JMPUB.SQLLib.ExecuteX(cmd)
                If rv < 0 Then GoTo Err1
            Else 'Edit
                ' The UPDATE rewrites description, level, parent and RPCode, keyed on grpCode,
                ' which itself is never changed.
                cmd = " UPDATE R_RpGroup SET "
                cmd = cmd & " grpDesc ='" & Replace(txtRPGroupDsc.Text, "'", "''") & "',"
                cmd = cmd & " grpLevel =2,"
                cmd = cmd & " grpParentCode =" & Str(Val(txtParentCode.Text)) & ","
                cmd = cmd & " RPCode =" + IIf(obRPCode(0).Checked, "1", "2")
                cmd = cmd & " WHERE grpCode=" & Str(CDbl(txtGroupCode.Text))
                rv = JMPUB.SQLLib.ExecuteX(cmd)
                If rv < 0 Then GoTo Err1
            End If
        End With

        tmpCode = txtGroupCode.Text
        ' Reloads the list and moves to the saved code, so CurrentChanged refreshes the fields.
        adcRPTypeSource.DataSource = JMPUB.SQLLib.UseX("R_vwRpGroup", " grpParentCode IS NOT NULL ")
        JMPUB.Pub1.cond = "grpCode = " & tmpCode
        adcRPTypeSource.Position = adcRPTypeSource.Find("grpCode", Str(CDbl(txtGroupCode.Text)))
        cmdIns.Focus()
        Exit Sub

Err1:
        MsgBox("err ocured")
    End Sub

    Private Sub txtParentCode_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtParentCode.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        ' F2 and Enter run the same parent lookup, which fills the code and description; the last
        ' argument is True for F2 and False for Enter.
        If KeyCode = System.Windows.Forms.Keys.F2 Then
            Call Dsc_Srch.srchDescPublic(JMPUB.Pub1.enmSearchCode.RPSku, txtParentCode, txtParentDesc, True)
        End If
        If KeyCode = 13 Then
            Call Dsc_Srch.srchDescPublic(JMPUB.Pub1.enmSearchCode.RPSku, txtParentCode, txtParentDesc, False)
        End If
    End Sub

    Private Sub txtParentDesc_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtParentDesc.TextChanged
        ' With no group yet there is no current row to compare with: the first group is a change too.
        If adcRPTypeSource.Count = 0 OrElse txtParentDesc.Text <> adcRPTypeSource.Current("grpParentDesc") Then
            ModFlag = True
            cmdSave.Enabled = True
        End If
    End Sub

    Private Sub txtRPGroupDsc_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)

        ' Text that differs from the current row's grpDesc marks the form modified and enables
        ' Save.
        If txtRPGroupDsc.Text <> adcRPTypeSource.Current("grpDesc") Then
            ModFlag = True
            cmdSave.Enabled = True
        End If
	End Sub
End Class
End Namespace
