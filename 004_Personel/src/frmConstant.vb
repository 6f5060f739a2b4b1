' Lets the user view and edit one row of settings in the P_constant table: a year, several numeric
' coefficients, a yearly gift ceiling, an office address and a motto. Load reads the access rights
' and the table into pconst, and every activation copies that row into the text boxes. Saving
' checks write access and updates the table from the boxes. It then reloads pconst, copies the
' year to CurYear and locks the editing controls.
Imports JMPUB
Friend Class frmConstant

    ''' <summary>
    ''' Holds the P_constant rows. Only row 0 is shown or edited.
    ''' </summary>
    Dim pconst As DataTable

    Dim UserAcR As Pub1.typAccess


	Private Sub frmConstant_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated


        ' With no row, the boxes are blanked; saving will then refuse to write.
        If pconst.Rows.Count = 0 Then
            CYear.Text = ""
            CoeFriday.Text = ""
            CoeNight.Text = ""
            CoeAbsence.Text = ""
            CoeShift1.Text = ""
            CoeShift2.Text = ""
            CoeShift3.Text = ""
            CoeShift4.Text = ""
            MaxYearGift.Text = ""
            Manager.Text = ""

        Else
            ' Runs on every activation and refills from pconst, which is read in Load and after each save. A
            ' stored 0 shows as blank, and saving writes a blank back as 0.
            CYear.Text = CStr(IIf(pconst.Rows(0).Item("Cyear") = 0, "", pconst.Rows(0).Item("Cyear")))
            CoeOver.Text = CStr(IIf(pconst.Rows(0).Item("coeover") = 0, "", pconst.Rows(0).Item("coeover")))
            CoeFriday.Text = CStr(IIf(pconst.Rows(0).Item("CoeFriday") = 0, "", pconst.Rows(0).Item("CoeFriday")))
            CoeNight.Text = CStr(IIf(pconst.Rows(0).Item("coenight") = 0, "", pconst.Rows(0).Item("coenight")))
            CoeAbsence.Text = CStr(IIf(pconst.Rows(0).Item("coeabsence") = 0, "", pconst.Rows(0).Item("coeabsence")))
            MaxYearGift.Text = CStr(IIf(pconst.Rows(0).Item("maxyeargift") = 0, "", pconst.Rows(0).Item("maxyeargift")))
            OfficeAdd.Text = CStr(IIf(IsDBNull(pconst.Rows(0).Item("OfficeAdd")), "", pconst.Rows(0).Item("OfficeAdd")))
            motto.Text = CStr(IIf(IsDBNull(pconst.Rows(0).Item("motto")), "", pconst.Rows(0).Item("motto")))
        End If
        ' Saving disables this menu item, so it stays off only until the form is next activated.
        m_save.Enabled = True
    End Sub


	Private Sub frmConstant_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		' Enter (key code 13) goes to MoveHandle; all other keys are ignored here.
		If KeyCode = 13 Then MoveHandle(KeyCode)
	End Sub

    Private Sub frmConstant_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim Frm As Windows.Forms.Form = Me
        CntFrm(Frm)

        ' The resulting rights are checked only when saving, where IsWrite decides whether the
        ' update may run.
        UserAcR = UserAccess.AccessRight(MyUserCode, objConnect.SystemCode, 803)

        ' Must run before Activated, which reads pconst.Rows.
        pconst = SQLLib.UseX("P_constant", "")

    End Sub

    Private Sub m_exit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles m_exit.Click

        Me.Close()

    End Sub

    Private Sub m_Save_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles m_save.Click
        Dim sSQL As String
        If Not UserAcR.IsWrite Then
            Message.eMsg(Message.enmMssg.NotAccess, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        If pconst.Rows.Count > 0 Then

            ' The UPDATE has no WHERE clause, so it rewrites every row of P_constant. A blank box
            ' becomes 0. Otherwise Val keeps the leading number, so "12abc" gives 12 and "abc"
            ' gives 0.
            sSQL = " Update P_constant SET Cyear =" & CStr(IIf(Len(Trim(CYear.Text)) = 0, 0, Val(CYear.Text)))

            sSQL = sSQL & ", coeover =" & CStr(IIf(Len(Trim(CoeOver.Text)) = 0, 0, Val(CoeOver.Text)))


            sSQL = sSQL & ", CoeFriday =" & CStr(IIf(Len(Trim(CoeFriday.Text)) = 0, 0, Val(CoeFriday.Text)))

            sSQL = sSQL & ", coenight =" & CStr(IIf(Len(Trim(CoeNight.Text)) = 0, 0, Val(CoeNight.Text)))

            sSQL = sSQL & ", coeabsence =" & CStr(IIf(Len(Trim(CoeAbsence.Text)) = 0, 0, Val(CoeAbsence.Text)))
            sSQL = sSQL & ", MaxYearGift =" & CStr(IIf(Len(Trim(MaxYearGift.Text)) = 0, 0, Val(MaxYearGift.Text)))

            ' Single quotes are doubled so the text stays inside the SQL string literal; OfficeAdd
            ' keeps its spaces while motto is trimmed.
            sSQL = sSQL & ", OfficeAdd ='" & Replace(OfficeAdd.Text, "'", "''") & "'"
            sSQL = sSQL & ", motto =" & CStr(IIf(Len(Trim(motto.Text)) = 0, "''", "'" & Replace(Trim(motto.Text), "'", "''") & "'"))


            If SQLLib.ExecuteX(sSQL, False, 200) < 0 Then
                MsgBox("ثبت انجام نشد")
            End If
            ' Reloaded even if the update failed, so the next activation shows what the table
            ' holds.
            pconst = SQLLib.UseX("P_constant", "")
        Else
            MsgBox("ثبت انجام نشد")
            Exit Sub
        End If
        ' A blank year box gives CurYear "0"; "1402" stays "1402".
        CurYear = CStr(Val(CYear.Text))

        ' Editing is locked after a save; the user can only leave through m_exit.
        L2.Enabled = False
        L3.Enabled = False
        L4.Enabled = False
        Manager.Enabled = False
        OfficeAdd.Enabled = False
        motto.Enabled = False
        L6.Enabled = True
        m_save.Enabled = False
        m_exit.Enabled = True
        m_exit.Focus()

    End Sub


End Class
