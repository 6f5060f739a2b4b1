' Keeps the company form's input controls in step with the chosen detail class and with what the
' user edits. Load chooses which detail classes to offer from Pub1.objConnect.systemType, selects
' the first one, clears the form and disables cmdSave. A class change reloads the spec captions
' from the class row and refills six combo boxes with the distinct values already stored for that
' class. Almost every editable control enables cmdSave when it changes, and key-down handlers pass
' navigation keys to MoveHandle, with F2 opening a group picker or the help search. Group values
' chosen in the picker come back through Dsc_Srch when the form is activated again.
Imports JMPUB
Imports JMPUB.Pub1
Imports JMPUB.DateConvert
Imports JMPUB.mduRS
Imports JMPUB.mduString
Imports JMPUB.SQLLib
Imports JMPUB.Tools
Imports JMPUB.UserAccess
Partial Friend Class frmCompanyLimit
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Rebuilds the class-dependent parts of the form whenever the detail class text changes. The
    ''' nine flags are set back to True before anything else, even when the class text is empty.
    ''' </summary>
    Private Sub detailClass_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles detailClass.TextChanged

        ' Any error goes to Err_Renamed, which shows the message and resumes at the next
        ' statement, so one failing query does not stop the rest of the refresh.
        On Error GoTo Err_Renamed
        Dim Cmd As String
        Dim i As Short

        Dim rs As DataTable
        SpecFlag1 = True
        SpecFlag2 = True
        SpecFlag3 = True
        SpecFlag4 = True
        SpecFlag5 = True
        SpecFlag6 = True
        ActAreaFlag = True
        DscFlag = True
        Dsc2Flag = True
        ' With no class text, nothing below runs, and the captions and lists keep whatever they
        ' held before.
        If detailClass.Text <> "" Then
            ' Only row 0 of this result is read below, so the selected class is expected to return
            ' at least one row.
            rs = UseX("A_DetailClass", "ClassCode=" & detailClass.SelectedValue)
            ' SpecDesc1..SpecDesc17 map onto lblDesc(0)..lblDesc(16) with an offset of one; for
            ' example, i = 5 reads SpecDesc5 into lblDesc(4).
            For i = 1 To 17
                Cmd = "SpecDesc" & CStr(i)
                ' A caption is shown, with a leading colon, only when the trimmed column value is
                ' non-empty and not DBNull; a blank or whitespace-only value leaves the label
                ' empty.
                If Len(Trim(NullCheck(rs.Rows(0)(Cmd), ""))) > 0 And Not IsDBNull(rs.Rows(0)(Cmd)) Then
                    lblDesc(i - 1).Text = ":" & Trim(CStr(rs.Rows(0)(Cmd)))
                Else
                    lblDesc(i - 1).Text = ""
                End If
            Next
            ' SpecDesc18 goes to Label17 rather than to an lblDesc slot, and when it is empty
            ' Label17 gets a fixed default caption instead of being blanked.
            If Len(Trim(NullCheck(rs.Rows(0)("SpecDesc18"), ""))) > 0 And Not IsDBNull(rs.Rows(0)("SpecDesc18")) Then
                Label17.Text = ":" & Trim(CStr(rs.Rows(0)("SpecDesc18")))
            Else
                Label17.Text = "گروه:"
            End If

            ' SpecDesc19 fills lblDesc(18) and also decides whether lblDesc(18) and BranchCode are
            ' shown, so a class without this caption hides both; lblDesc(17) is not set in this
            ' loop or here.
            If Len(Trim(NullCheck(rs.Rows(0)("SpecDesc19"), ""))) > 0 And Not IsDBNull(rs.Rows(0)("SpecDesc19")) Then
                lblDesc(18).Text = ":" & Trim(CStr(rs.Rows(0)("SpecDesc19")))
                lblDesc(18).Visible = True
                BranchCode.Visible = True
            Else
                lblDesc(18).Text = ""
                lblDesc(18).Visible = False
                BranchCode.Visible = False
            End If
            ' FrmHeight is called only after the BranchCode visibility for this class has been
            ' settled.
            FrmHeight()
            ' FText1 through FText6 each get the distinct non-empty values of one A_vwFillSpec
            ' column for this class: EMail, then Spec10 to Spec14. These lists are unordered; the
            ' click handlers re-query them with Order By.
            rs = SelectX("Select distinct  EMail From A_vwFillSpec Where Len(EMail)>0 And DetailClass=" & detailClass.SelectedValue)
            FText1.DataSource = rs
            FText1.DisplayMember = "EMail"
            ' Clearing the text after binding leaves no value preselected, but it raises
            ' FText1_TextChanged, which enables cmdSave whenever the text actually changes.
            FText1.Text = ""

            rs = SelectX("Select distinct Spec10 From A_vwFillSpec Where Len(Spec10)>0 And DetailClass=" & detailClass.SelectedValue)
            FText2.DataSource = rs
            FText2.DisplayMember = "Spec10"
            FText2.Text = ""

            rs = SelectX("Select distinct Spec11 From A_vwFillSpec Where Len(Spec11)>0 And DetailClass=" & detailClass.SelectedValue)
            FText3.DataSource = rs
            FText3.DisplayMember = "Spec11"
            FText3.Text = ""

            rs = SelectX("Select distinct Spec12 From A_vwFillSpec Where Len(Spec12)>0 And DetailClass=" & detailClass.SelectedValue)
            FText4.DataSource = rs
            FText4.DisplayMember = "Spec12"
            FText4.Text = ""

            rs = SelectX("Select distinct Spec13 From A_vwFillSpec Where Len(Spec13)>0 And DetailClass=" & detailClass.SelectedValue)
            FText5.DataSource = rs
            FText5.DisplayMember = "Spec13"
            FText5.Text = ""

            rs = SelectX("Select distinct Spec14 From A_vwFillSpec Where Len(Spec14)>0 And DetailClass=" & detailClass.SelectedValue)
            FText6.DataSource = rs
            FText6.DisplayMember = "Spec14"
            FText6.Text = ""

            ' The ActArea list does not depend on the class: it uses a fixed groupid filter and is
            ' sorted by description. Its DisplayMember and ValueMember are set in frmCompany_Load,
            ' and index -1 leaves nothing selected.
            rs = SelectX("SELECT DetailAccCode,DetailAccDesc FROM dbo.A_DetailAccIdent WHERE  groupid = 153  Order By DetailAccDesc")
            ActArea.DataSource = rs
            ActArea.SelectedIndex = -1
        End If
        Exit Sub

' Shows the error text, then Resume Next continues with the statement after the one that failed.
Err_Renamed:
        MsgBox(Err.Description)

        Resume Next
    End Sub
    ''' <summary>
    ''' Passes the key code of the class box to MoveHandle for navigation.
    ''' </summary>
    Private Sub detailClass_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles detailClass.KeyDown
        Dim KeyCode As Short = e.KeyCode
        MoveHandle(KeyCode)

    End Sub
    ''' <summary>
    ''' Any edit to the group code marks the form as changed.
    ''' </summary>
    Private Sub detailGroupCode_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles detailGroupCode.TextChanged
        cmdSave.Enabled = True
    End Sub
    ''' <summary>
    ''' F2 opens frmdetailGroup modally with Command1 visible, setting WhichOpenForm to 2 before
    ''' ShowDialog. When this form is reactivated, frmCompany_Activated copies the Dsc_Srch values
    ''' back into the group boxes. Every other key goes to MoveHandle.
    ''' </summary>
    Private Sub detailGroupCode_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles detailGroupCode.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        Select Case KeyCode
            Case Keys.F2
                With New frmdetailGroup
                    .Command1.Visible = True
                    WhichOpenForm = 2
                    .ShowDialog()
                End With
            Case Else
                MoveHandle(KeyCode)
        End Select
    End Sub
    ''' <summary>
    ''' The group name box only passes its keys on to MoveHandle.
    ''' </summary>
    Private Sub detailGroupName_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles detailGroupName.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        MoveHandle(KeyCode)
    End Sub
    ''' <summary>
    ''' Non-numeric text clears both the group code and the group name. Numeric text is looked up in
    ''' A_DetailGroup by groupCode: the first match supplies the name, and no match clears both
    ''' boxes. For example, "12" with no matching row leaves both empty.
    ''' </summary>
    Private Sub detailGroupCode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles detailGroupCode.Leave
        If IsNumeric(detailGroupCode.Text) Then

            Dim dv As DataView
            dv = New DataView(UseX("A_DetailGroup", "groupCode= " & detailGroupCode.Text, Nothing, "", 0, 200, False, 3600))
            If dv.Count <> 0 Then
                detailGroupName.Text = CStr(dv(0)("groupname"))
            Else
                detailGroupCode.Text = ""
                detailGroupName.Text = ""
            End If
            ' The view is disposed as soon as the name has been read, since it is used only for
            ' this lookup.
            dv.Dispose()
            dv = Nothing
        Else
            detailGroupCode.Text = ""
            detailGroupName.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' Each description box, along with EconomicCode, Fax, Tel, Manager and OtherSpec, enables
    ''' cmdSave when its text changes.
    ''' </summary>
    Private Sub Dsc1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Dsc1.TextChanged
        cmdSave.Enabled = True
    End Sub
    Private Sub Dsc2_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Dsc2.TextChanged
        cmdSave.Enabled = True
    End Sub
    Private Sub Dsc3_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Dsc3.TextChanged
        cmdSave.Enabled = True
    End Sub
    Private Sub Dsc4_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Dsc4.TextChanged
        cmdSave.Enabled = True
    End Sub
    Private Sub EconomicCode_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EconomicCode.TextChanged
        cmdSave.Enabled = True
    End Sub
    Private Sub Fax_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Fax.TextChanged
        cmdSave.Enabled = True
    End Sub
    ''' <summary>
    ''' Selecting all on entry means that typing replaces the whole fax number instead of inserting
    ''' into it.
    ''' </summary>
    Private Sub Fax_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Fax.Enter
        Fax.SelectAll()
    End Sub
    ''' <summary>
    ''' Routes the key through MoveHandle by way of the copy t1.
    ''' </summary>
    Private Sub Fax_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Fax.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        Dim t1 As Short = KeyCode
        MoveHandle(t1)
        KeyCode = t1
    End Sub
    ''' <summary>
    ''' Every keystroke enables save. The character is written back unchanged, so Handled is set
    ''' only when the typed character is itself code 0.
    ''' </summary>
    Private Sub Fax_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Fax.KeyPress
        Dim KeyAscii As Short = AscW(eventArgs.KeyChar)
        cmdSave.Enabled = True
        eventArgs.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub
    ''' <summary>
    ''' Select-all on entry, as for Fax.
    ''' </summary>
    Private Sub EconomicCode_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EconomicCode.Enter
        EconomicCode.SelectAll()

    End Sub
    Private Sub EconomicCode_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles EconomicCode.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        MoveHandle(KeyCode)
    End Sub
    ''' <summary>
    ''' Same keystroke pattern as Fax_KeyPress: save is enabled and a code 0 character is swallowed.
    ''' </summary>
    Private Sub EconomicCode_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles EconomicCode.KeyPress
        Dim KeyAscii As Short = AscW(eventArgs.KeyChar)
        cmdSave.Enabled = True
        eventArgs.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub
    ''' <summary>
    ''' The Dsc1 to Dsc4 boxes share one pattern: select-all on entry, MoveHandle on key-down, and
    ''' enabling save on key-press.
    ''' </summary>
    Private Sub Dsc1_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Dsc1.Enter
        Dsc1.SelectAll()
    End Sub
    Private Sub Dsc1_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Dsc1.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        MoveHandle(KeyCode)
    End Sub
    Private Sub Dsc1_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Dsc1.KeyPress
        Dim KeyAscii As Short = AscW(eventArgs.KeyChar)
        cmdSave.Enabled = True
        eventArgs.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub
    Private Sub Dsc2_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Dsc2.Enter
        Dsc2.SelectAll()
    End Sub
    Private Sub Dsc2_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Dsc2.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        MoveHandle(KeyCode)
    End Sub
    Private Sub Dsc2_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Dsc2.KeyPress
        Dim KeyAscii As Short = AscW(eventArgs.KeyChar)
        cmdSave.Enabled = True
        eventArgs.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub
    Private Sub Dsc3_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Dsc3.Enter
        Dsc3.SelectAll()
    End Sub
    Private Sub Dsc3_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Dsc3.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        MoveHandle(KeyCode)
    End Sub
    Private Sub Dsc3_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Dsc3.KeyPress
        Dim KeyAscii As Short = AscW(eventArgs.KeyChar)
        cmdSave.Enabled = True
        eventArgs.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub
    Private Sub Dsc4_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Dsc4.Enter
        Dsc4.SelectAll()
    End Sub
    Private Sub Dsc4_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Dsc4.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        MoveHandle(KeyCode)
    End Sub
    Private Sub Dsc4_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Dsc4.KeyPress
        Dim KeyAscii As Short = AscW(eventArgs.KeyChar)
        cmdSave.Enabled = True
        eventArgs.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub
    ''' <summary>
    ''' Runs on every activation, including the return from the frmdetailGroup dialog. A nonzero
    ''' fvpCode and a non-empty fvpDesc overwrite the group boxes, and the code assignment in turn
    ''' enables save through detailGroupCode_TextChanged.
    ''' </summary>
    Private Sub frmCompany_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        If Dsc_Srch.fvpCode <> 0 Then detailGroupCode.Text = (Dsc_Srch.fvpCode)
        If Dsc_Srch.fvpDesc <> "" Then detailGroupName.Text = (Dsc_Srch.fvpDesc)
        Exit Sub
    End Sub
    Private Sub FText1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FText1.TextChanged
        cmdSave.Enabled = True
    End Sub
    ''' <summary>
    ''' Re-queries the EMail list, now ordered, as a DataView. The typed text is saved first and
    ''' restored after rebinding, because binding a new DataSource can replace the box's text.
    ''' Restoring it raises TextChanged, which enables save again.
    ''' </summary>
    Private Sub FText1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FText1.Click
        Dim txt As String
        Dim dv As DataView
        txt = FText1.Text
        ' The selection length is reset before rebinding, so no old highlight carries over into
        ' the restored text.
        FText1.SelectionLength = 0
        dv = New DataView(SelectX("Select distinct EMail From A_vwFillSpec Where Len(EMail)>0 And DetailClass=" & detailClass.SelectedValue & " Order By EMail"))
        FText1.DataSource = dv
        FText1.DisplayMember = "EMail"
        FText1.Text = txt
    End Sub
    ''' <summary>
    ''' KeyAscii is passed to PrgKeyPress in Character mode, and the value it holds after the call
    ''' replaces the typed character; a 0 cancels the key.
    ''' </summary>
    Private Sub FText1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles FText1.KeyPress
        Dim KeyAscii As Integer = AscW(e.KeyChar)
        PrgKeyPress(KeyAscii, KeyMode.Character)
        e.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub
    Private Sub FText2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FText2.TextChanged
        cmdSave.Enabled = True
    End Sub
    ''' <summary>
    ''' Same re-query and text restore as FText1_Click, for Spec10, except that the selection length
    ''' is not reset.
    ''' </summary>
    Private Sub FText2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FText2.Click
        Dim txt As String
        Dim dv As DataView
        txt = FText2.Text
        dv = New DataView(SelectX("Select Distinct Spec10 From A_vwFillSpec Where Len(Spec10)>0 And DetailClass=" & detailClass.SelectedValue & " Order By Spec10"))
        FText2.DataSource = dv
        FText2.DisplayMember = "Spec10"
        FText2.Text = txt
    End Sub
    ''' <summary>
    ''' Same key filtering as FText1_KeyPress.
    ''' </summary>
    Private Sub FText2_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles FText2.KeyPress
        Dim KeyAscii As Integer = AscW(e.KeyChar)
        PrgKeyPress(KeyAscii, KeyMode.Character)
        e.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If

    End Sub
    Private Sub FText3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FText3.TextChanged
        cmdSave.Enabled = True
    End Sub
    ''' <summary>
    ''' Same re-query and text restore as FText2_Click, for Spec11.
    ''' </summary>
    Private Sub FText3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FText3.Click
        Dim txt As String
        Dim dv As DataView
        txt = FText3.Text
        dv = New DataView(SelectX("Select Distinct Spec11 From A_vwFillSpec Where Len(Spec11)>0 And DetailClass=" & detailClass.SelectedValue & " Order By Spec11"))
        FText3.DataSource = dv
        FText3.DisplayMember = "Spec11"
        FText3.Text = txt
    End Sub
    Private Sub FText3_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles FText3.KeyPress
        Dim KeyAscii As Integer = AscW(e.KeyChar)
        PrgKeyPress(KeyAscii, KeyMode.Character)
        e.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If

    End Sub
    Private Sub FText4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FText4.TextChanged
        cmdSave.Enabled = True
    End Sub
    ''' <summary>
    ''' Same re-query and text restore, for Spec12.
    ''' </summary>
    Private Sub FText4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FText4.Click
        Dim txt As String
        Dim dv As DataView
        txt = FText4.Text
        dv = New DataView(SelectX("Select Distinct Spec12 From A_vwFillSpec Where Len(Spec12)>0 And DetailClass=" & detailClass.SelectedValue & " Order By Spec12"))
        FText4.DataSource = dv
        FText4.DisplayMember = "Spec12"
        FText4.Text = txt
    End Sub
    Private Sub FText4_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles FText4.KeyPress
        Dim KeyAscii As Integer = AscW(e.KeyChar)
        PrgKeyPress(KeyAscii, KeyMode.Character)
        e.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If

    End Sub
    Private Sub FText5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FText5.TextChanged
        cmdSave.Enabled = True
    End Sub
    ''' <summary>
    ''' Same re-query and text restore, for Spec13.
    ''' </summary>
    Private Sub FText5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FText5.Click
        Dim txt As String
        Dim dv As DataView
        txt = FText5.Text
        dv = New DataView(SelectX("Select Distinct Spec13 From A_vwFillSpec Where Len(Spec13)>0 And DetailClass=" & detailClass.SelectedValue & " Order By Spec13"))
        FText5.DataSource = dv
        FText5.DisplayMember = "Spec13"
        FText5.Text = txt
    End Sub
    Private Sub FText5_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles FText5.KeyPress
        Dim KeyAscii As Integer = AscW(e.KeyChar)
        PrgKeyPress(KeyAscii, KeyMode.Character)
        e.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If

    End Sub
    Private Sub FText6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FText6.TextChanged
        cmdSave.Enabled = True
    End Sub
    ''' <summary>
    ''' Same re-query and text restore, for Spec14.
    ''' </summary>
    Private Sub FText6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FText6.Click
        Dim txt As String
        Dim dv As DataView
        txt = FText6.Text
        dv = New DataView(SelectX("Select Distinct Spec14 From A_vwFillSpec Where Len(Spec14)>0 And DetailClass=" & detailClass.SelectedValue & " Order By Spec14"))
        FText6.DataSource = dv
        FText6.DisplayMember = "Spec14"
        FText6.Text = txt
    End Sub
    Private Sub FText6_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles FText6.KeyPress
        Dim KeyAscii As Integer = AscW(e.KeyChar)
        PrgKeyPress(KeyAscii, KeyMode.Character)
        e.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If

    End Sub
    ''' <summary>
    ''' FText7 and FText8 have no value list; they only enable save on change and filter keys
    ''' through PrgKeyPress.
    ''' </summary>
    Private Sub FText7_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles FText7.TextChanged
        cmdSave.Enabled = True
    End Sub
    Private Sub FText7_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles FText7.KeyPress
        Dim KeyAscii As Short = AscW(eventArgs.KeyChar)
        PrgKeyPress(KeyAscii, KeyMode.Character)
        eventArgs.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub
    Private Sub FText8_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles FText8.TextChanged
        cmdSave.Enabled = True
    End Sub
    Private Sub FText8_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles FText8.KeyPress
        Dim KeyAscii As Short = AscW(eventArgs.KeyChar)
        PrgKeyPress(KeyAscii, KeyMode.Character)
        eventArgs.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub
    ''' <summary>
    ''' An empty box or the bare mask placeholder is accepted as is. Any other text whose DtoN
    ''' result is negative shows a message and resets the box to the empty mask. Cancel is copied
    ''' and written back unchanged, so focus is still allowed to leave.
    ''' </summary>
    Private Sub FText8_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles FText8.Validating
        Dim Cancel As Boolean = eventArgs.Cancel
        If FText8.Text <> "" And FText8.Text <> "____/__/__" Then
            If DtoN(FText8.Text) < 0 Then
                MsgBox("تاريخ وارده نا معتبر است")
                FText8.Text = "____/__/__"
            End If
        End If
        eventArgs.Cancel = Cancel
    End Sub
    ''' <summary>
    ''' Manager edits enable save.
    ''' </summary>
    Private Sub Manager_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Manager.TextChanged
        cmdSave.Enabled = True
    End Sub

    ''' <summary>
    ''' OtherSpec edits enable save, and its key-down goes through MoveHandle.
    ''' </summary>
    Private Sub OtherSpec_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OtherSpec.TextChanged
        cmdSave.Enabled = True
    End Sub
    Private Sub OtherSpec_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles OtherSpec.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        MoveHandle(KeyCode)
    End Sub
    ''' <summary>
    ''' Tel enables save on change and selects all of its text on entry.
    ''' </summary>
    Private Sub Tel_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Tel.TextChanged
        cmdSave.Enabled = True
    End Sub
    Private Sub Tel_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Tel.Enter
        Tel.SelectAll()
    End Sub
    ''' <summary>
    ''' Reads access rights 105 and 203 into the user fields, then filters the detail classes by
    ''' system type: type 2 lists classTypes 2, 5 and 8, type 1 lists 2 and 11, and any other type
    ''' lists every class.
    ''' </summary>
    Private Sub frmCompany_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim rs As DataTable
        UserAcR = AccessRight(0, 0, 105)
        userAcrCredit = AccessRight(0, 0, 203)
        If Pub1.objConnect.systemType = 2 Then
            rs = UseX("A_DetailClass", "classType in ( 2 , 5 , 8 ) ")
        Else
            If Pub1.objConnect.systemType = 1 Then
                rs = UseX("A_DetailClass", "classType in ( 2 , 11 ) ")
            Else
                rs = UseX("A_DetailClass", "")
            End If
        End If
        detailClass.DataSource = rs
        ' Row 0 of the class list becomes the starting selection, so at least one class row is
        ' expected.
        detailClass.SelectedValue = rs.Rows(0)("ClassCode")
        clearForm()
        ' Save is disabled only after the class binding and clearForm, because those steps can
        ' raise TextChanged handlers that enable it; the form therefore opens unchanged.
        cmdSave.Enabled = False
        RepositionFlag = True
        ModFlag = True
        AddMark = True
        FirstFloaded = True
        ' The ActArea members are set after the class list is bound, so they apply to any list
        ' that the class change has already attached.
        ActArea.DisplayMember = "DetailAccDesc"
        ActArea.ValueMember = "DetailAccCode"
        ActArea.SelectedIndex = -1
    End Sub

    ''' <summary>
    ''' Shows the F2 search hint in the status ribbon while the code box has focus.
    ''' </summary>
    Private Sub CompanyCode_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CompanyCode.Enter
        DevTools.RearangeStatusRibbon("F2:  جستجو روي شرح تفصيل")
    End Sub
    ''' <summary>
    ''' F2 runs cmdhelp_Click, and every other key goes to MoveHandle.
    ''' </summary>
    Private Sub CompanyCode_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles CompanyCode.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        Select Case KeyCode
            Case Keys.F2
                Call cmdhelp_Click()
            Case Else
                MoveHandle(KeyCode)
        End Select
    End Sub
    ''' <summary>
    ''' A code that fails isDetailCodeValid is erased. A valid code that already exists clears the
    ''' form first and then CompanyCode_Valid runs, so no old values remain. A valid code that is
    ''' not found clears the form but keeps the code.
    ''' </summary>
    Private Sub CompanyCode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CompanyCode.Leave
        If isDetailCodeValid(CompanyCode.Text) Then
            If isDetailAccExist(CompanyCode.Text) Then
                clearForm()
                CompanyCode_Valid()
            Else
                clearForm()
            End If
        Else
            CompanyCode.Text = ""
        End If
    End Sub
    Private Sub Manager_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Manager.Enter
        Manager.SelectAll()
    End Sub
    ''' <summary>
    ''' Manager filters keys through PrgKeyPress but does not enable save here; Manager_TextChanged
    ''' does that.
    ''' </summary>
    Private Sub Manager_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Manager.KeyPress
        Dim KeyAscii As Short = AscW(eventArgs.KeyChar)
        PrgKeyPress(KeyAscii, KeyMode.Character)
        eventArgs.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub

    ''' <summary>
    ''' Only keyboard input in ActArea enables save here; this file has no handler that does so when
    ''' an item is picked with the mouse.
    ''' </summary>
    Private Sub ActArea_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ActArea.KeyPress
        cmdSave.Enabled = True
    End Sub
    ''' <summary>
    ''' Routes the key through MoveHandle by way of t1, as in Fax_KeyDown.
    ''' </summary>
    Private Sub ActArea_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ActArea.KeyDown
        Dim KeyCode As Short = e.KeyCode
        Dim Shift As Short = e.KeyData \ &H10000
        Dim t1 As Short = KeyCode
        MoveHandle(t1)
        KeyCode = t1
    End Sub


End Class
