' Holds the parts of a company limit form that load a detail account and its company record by
' code, track edits and open the credit dialog. CompanyCode_Valid queries the detail account for
' the typed code, then the company record, and copies the values into the form's controls. The
' TextChanged handlers re-enable cmdSave on edits, and varDetailDescChangeFlag records whether the
' description was typed after the code last changed. Command1 opens the shared ChildFrm as a
' dialog, with its credit fields enabled according to userAcrCredit, and copies the values back
' only on OK.
Partial Friend Class frmCompanyLimit
    Inherits DevExpress.XtraEditors.XtraForm

    Public WithEvents Label2 As System.Windows.Forms.Label

    Private Sub CompanyCode_Valid()
        On Error GoTo err

        Dim rsTemp As DataView
        ' Val takes the leading number of the text, so "123abc" queries 123 and non-numeric text
        ' queries 0.
        rsTemp = New DataView(JMPub.SQLLib.selectX("select detailClass, a.*, groupCode, groupName " & _
        " from a_DetailAccIdent a left join a_detailGroup b " & _
        "on a.groupId = b.groupId where a.detailAccCode = " & Val(CompanyCode.Text)))
        ' With no detail account row, the company record is not read and the form keeps its
        ' current values.
        If rsTemp.Count <= 0 Then
            JMPub.Message.Msg("تفصيل جديد است")
            Exit Sub
        End If
        If Not IsDBNull(rsTemp.Item(0)("DetailAccDesc")) Then DetailAccDesc.Text = Trim(rsTemp.Item(0)("DetailAccDesc"))
        If Not IsDBNull(rsTemp.Item(0)("detailClass")) Then detailClass.SelectedValue = rsTemp.Item(0)("detailClass")
        If Not IsDBNull(rsTemp.Item(0)("GroupId")) Then
            ' A group with a null code shows 0.
            detailGroupCode.Text = IIf(IsDBNull(rsTemp.Item(0)("groupCode")), 0, rsTemp.Item(0)("groupCode"))
            detailGroupName.Text = IIf(IsDBNull(rsTemp.Item(0)("groupname")), "", rsTemp.Item(0)("groupname"))
        End If
        rsTemp.Dispose()

        Dim rsCompany As DataView
        ' The condition is kept in the shared JMPub.Pub1.cond and used both for the query and as
        ' the RowFilter, so only rows with this CompanyCode remain.
        JMPub.Pub1.cond = " CompanyCode = " & Val(CompanyCode.Text)
        rsCompany = New DataView(JMPub.SQLLib.UseX("CompanyPersonIdent", JMPub.Pub1.cond))
        rsCompany.RowFilter = JMPub.Pub1.cond

        If rsCompany.Count > 0 Then
            CompanyCode.Text = IIf(IsDBNull(rsCompany.Item(0)("CompanyCode")), "", rsCompany.Item(0)("CompanyCode"))
            Manager.Text = IIf(IsDBNull(rsCompany.Item(0)("Manager")), "", rsCompany.Item(0)("Manager"))
            If Not IsDBNull(rsCompany.Item(0)("ActArea")) Then
                If Trim(rsCompany.Item(0)("ActArea")) <> "" Then
                    ' A stored area "7" becomes Val 7 and selects the list item whose value is 7.
                    ActArea.SelectedValue = Val(IIf(IsDBNull(rsCompany.Item(0)("ActArea")), "", rsCompany.Item(0)("ActArea")))
                Else
                    ' A blank or null area clears the selection so the previous company's area
                    ' does not stay shown.
                    ActArea.SelectedIndex = -1
                End If
            Else
                ActArea.SelectedIndex = -1
            End If
            Tel.Text = IIf(IsDBNull(rsCompany.Item(0)("Tel")), "", rsCompany.Item(0)("Tel"))
            BranchCode.Text = IIf(IsDBNull(rsCompany.Item(0)("BranchCode")), "", rsCompany.Item(0)("BranchCode"))
            Fax.Text = IIf(IsDBNull(rsCompany.Item(0)("Fax")), "", rsCompany.Item(0)("Fax"))
            Address.Text = IIf(IsDBNull(rsCompany.Item(0)("Address")), "", rsCompany.Item(0)("Address"))
            EconomicCode.Text = IIf(IsDBNull(rsCompany.Item(0)("EconomicCode")), "", rsCompany.Item(0)("EconomicCode"))
            Dsc1.Text = IIf(IsDBNull(rsCompany.Item(0)("Dsc1")), "", rsCompany.Item(0)("Dsc1"))
            Dsc2.Text = IIf(IsDBNull(rsCompany.Item(0)("Dsc2")), "", rsCompany.Item(0)("Dsc2"))
            OtherSpec.Text = IIf(IsDBNull(rsCompany.Item(0)("OtherSpec")), "", rsCompany.Item(0)("OtherSpec"))
            FText1.Text = IIf(IsDBNull(rsCompany.Item(0)("EMail")), "", rsCompany.Item(0)("EMail"))
            FText2.Text = IIf(IsDBNull(rsCompany.Item(0)("Spec10")), "", rsCompany.Item(0)("Spec10"))
            FText3.Text = IIf(IsDBNull(rsCompany.Item(0)("Spec11")), "", rsCompany.Item(0)("Spec11"))
            FText4.Text = IIf(IsDBNull(rsCompany.Item(0)("Spec12")), "", rsCompany.Item(0)("Spec12"))
            FText5.Text = IIf(IsDBNull(rsCompany.Item(0)("Spec13")), "", rsCompany.Item(0)("Spec13"))
            FText6.Text = IIf(IsDBNull(rsCompany.Item(0)("Spec14")), "", rsCompany.Item(0)("Spec14"))
            FText7.Text = IIf(IsDBNull(rsCompany.Item(0)("Spec15")), "", rsCompany.Item(0)("Spec15"))
            ' A null Spec16 shows the empty date mask instead of a blank.
            FText8.Text = IIf(IsDBNull(rsCompany.Item(0)("Spec16")), "____/__/__", rsCompany.Item(0)("Spec16"))
            ' This must follow the field assignments, because their TextChanged handlers set
            ' cmdSave.Enabled back to True while the record loads.
            cmdSave.Enabled = False
            cmdDel.Enabled = True
            ' This screen's save leaves CreditDate null (the credit form of 012 sets it), so null shows the empty mask as FText8 does.
            StrDate.Text = IIf(IsDBNull(rsCompany.Item(0)("CreditDate")), "____/__/__", rsCompany.Item(0)("CreditDate"))
        End If

        rsCompany.Dispose()
        rsCompany = Nothing

        Exit Sub
' Any error in the load shows its number and description, and the rest of the load is skipped.
err:
        MsgBox(Err.Number & " : " & Err.Description, MsgBoxStyle.Critical)
    End Sub

    Private Sub ActArea_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ActArea.TextChanged
        ' Every edited field re-enables save, so a loaded record can only be saved again after a
        ' change.
        cmdSave.Enabled = True
    End Sub

    Private Sub ActArea_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ActArea.Click

    End Sub

    Private Sub Address_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Address.TextChanged
        cmdSave.Enabled = True
    End Sub

    Private Sub BranchCode_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BranchCode.TextChanged
        cmdSave.Enabled = True
    End Sub

    Private Sub BranchCode_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles BranchCode.KeyPress
        ' The key is passed to the shared key routine as a numeric code, and the result is written
        ' back as the typed character.
        Dim KeyAscii As Short = AscW(eventArgs.KeyChar)
        Call JMPub.Tools.PrgKeyPress(KeyAscii)
        eventArgs.KeyChar = ChrW(KeyAscii)
        ' A code of 0 after the call marks the key handled, so the character is not entered.
        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub


    ''' <summary>
    ''' Asks the database function for a new code in the selected class, then clears the form and
    ''' focuses the code box.
    ''' </summary>
    Private Sub cmdMaxDet_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        If detailClass.SelectedIndex = -1 Then Exit Sub
        Dim rs As DataTable
        rs = JMPub.SQLLib.selectX("Select dbo.A_fnNewPersonINGroup(" & detailClass.SelectedValue & ") as DetailAccCode ")
        ' No row or a null result leaves the code empty, so the user must type one.
        If rs.Rows.Count = 0 Or IsDBNull(rs.Rows.Item(0)("DetailAccCode")) Then
            CompanyCode.Text = ""
            Call clearForm()
            CompanyCode.Focus()
        Else
            CompanyCode.Text = rs.Rows.Item(0)("DetailAccCode")
            Call clearForm()
            CompanyCode.Focus()
        End If
        rs.Dispose()
        rs = Nothing
    End Sub

    Private Sub cmdMaxDet_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs)
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        Call JMPub.Tools.MoveHandle(KeyCode)

    End Sub

    Private Sub cmdPersonel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPersonel.Click
        ' A new, non-modal instance opens on each click.
        Dim newForm As New frmCompanyPersonels
        newForm.Show()
    End Sub

    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        ' Without read permission the dialog is not shown, and read-only users see the credit
        ' fields disabled.
        If userAcrCredit.IsRead Then
            ChildFrm.Dsc3.Enabled = False
            ChildFrm.Dsc4.Enabled = False
            ChildFrm.StrDate.Enabled = False
        Else
            JMPub.Message.Msg("اجازه خواندن نداريد.")
            Exit Sub
        End If
        ' Write permission runs after the read-only step and enables the fields again.
        If userAcrCredit.IsWrite Then
            ChildFrm.Dsc3.Enabled = True
            ChildFrm.Dsc4.Enabled = True
            ChildFrm.StrDate.Enabled = True
        End If

        ' The dialog starts from this form's current credit values.
        ChildFrm.Dsc3.Text = Dsc3.Text
        ChildFrm.Dsc4.Text = Dsc4.Text
        ChildFrm.StrDate.Text = StrDate.Text

        ' Only OK copies the edited values back; closing any other way discards them.
        If ChildFrm.ShowDialog() = DialogResult.OK Then
            Dsc3.Text = ChildFrm.Dsc3.Text : Dsc4.Text = ChildFrm.Dsc4.Text : StrDate.Text = ChildFrm.StrDate.Text
        End If
    End Sub

    Private Sub CompanyCode_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CompanyCode.TextChanged
        ' A new code resets the flag, so only a description typed afterwards counts as changed.
        varDetailDescChangeFlag = False
    End Sub

    Private Sub CompanyCode_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles CompanyCode.Validating
        Dim Cancel As Boolean = eventArgs.Cancel

        eventArgs.Cancel = Cancel
    End Sub

    Private Sub DetailAccDesc_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DetailAccDesc.TextChanged
        ' Assigning the description in CompanyCode_Valid also sets this flag, not just typing.
        varDetailDescChangeFlag = True
        cmdSave.Enabled = True
    End Sub

    Private Sub DetailAccDesc_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles DetailAccDesc.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' KeyData divided by &H10000 keeps the modifier bits: Shift+A gives &H10041 \ &H10000 = 1.
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        ' The key code goes to the shared routine that moves between controls.
        Call JMPub.Tools.MoveHandle(KeyCode)

    End Sub
End Class
