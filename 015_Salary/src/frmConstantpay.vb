' Shows the one row of the P_constant table in editable fields and writes the fields back with one
' UPDATE statement. Load reads the table and the user's access rights. The first Activated then
' copies row 0 into the fields, turning zero numbers and DBNull text into empty boxes. Save checks
' write access, builds the UPDATE from the field texts and, on success, stores the entered year in
' Pub1.CurYear and changes which controls are enabled. The pconstShown flag keeps later
' activations from overwriting the user's edits.
Option Strict Off
Option Explicit On
Imports JMPUB
Friend Class frmConstantpay
	Inherits DevExpress.XtraEditors.XtraForm
	''' <summary>
	''' Filled in Load and read only on the first activation, where row 0 is taken as the settings
	''' row.
	''' </summary>
	Dim pconst As DataTable
    Dim UserAcR As Pub1.typAccess
    ''' <summary>
    ''' Set on the first activation so that later activations skip the refill.
    ''' </summary>
    Private pconstShown As Boolean
    ''' <summary>
    ''' Runs on every activation, not once. It fills the fields from pconst as loaded in Load on the
    ''' first activation only, and re-enables m_save after a save has disabled it.
    ''' </summary>
    Private Sub frmConstantpay_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        If pconstShown Then
            m_save.Enabled = True
            Exit Sub
        End If
        pconstShown = True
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
            motto.Text = ""
        Else
            ' A stored zero shows as an empty box, so a Cyear of 0 gives empty text.
            CYear.Text = IIf(pconst.Rows(0)("Cyear") = 0, "", pconst.Rows(0)("Cyear"))
            CoeOver.Text = IIf(pconst.Rows(0)("coeover") = 0, "", pconst.Rows(0)("coeover"))
            CoeFriday.Text = IIf(pconst.Rows(0)("CoeFriday") = 0, "", pconst.Rows(0)("CoeFriday"))
            CoeNight.Text = IIf(pconst.Rows(0)("coenight") = 0, "", pconst.Rows(0)("coenight"))
            CoeAbsence.Text = IIf(pconst.Rows(0)("coeabsence") = 0, "", pconst.Rows(0)("coeabsence"))

            MaxYearGift.Text = IIf(pconst.Rows(0)("maxyeargift") = 0, "", pconst.Rows(0)("maxyeargift"))
            OfficeAdd.Text = IIf(IsDBNull(pconst.Rows(0)("OfficeAdd")), "", pconst.Rows(0)("OfficeAdd"))
            motto.Text = IIf(IsDBNull(pconst.Rows(0)("motto")), "", pconst.Rows(0)("motto"))
        End If
        m_save.Enabled = True
    End Sub

    Private Sub frmConstantpay_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyAscii As Short = eventArgs.KeyCode
        Dim nShift As Short = eventArgs.KeyData \ &H10000
        ' Enter is passed to Tools.MoveHandle, and this handler ignores other keys.
        If KeyAscii = System.Windows.Forms.Keys.Return Then Call Tools.MoveHandle(KeyAscii)
    End Sub
    Private Sub frmConstantpay_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Call Tools.CntFrm(Me)
        ' The rights for item 803 decide, in Save, whether the user may write.
        UserAcR = UserAccess.AccessRight(MyUserCode, objConnect.SystemCode, 803)
        pconst = SQLLib.UseX("P_constant")
    End Sub


    Private Sub m_exit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles m_exit.Click
        Me.Close()
    End Sub


    Private Sub m_Save_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles m_save.Click
        If Not UserAcR.IsWrite Then
            Call Message.eMsg(Message.enmMssg.Notallowed2)
            Exit Sub
        End If
        Dim SqlSelect As String

        SqlSelect = " Update P_constant" & _
                                    " SET Cyear =" & IIf(Len(Trim(CYear.Text)) = 0, 0, Val(CYear.Text))

        SqlSelect = SqlSelect & ", coeover =" & IIf(Len(Trim(CoeOver.Text)) = 0, 0, Val(CoeOver.Text))
        SqlSelect = SqlSelect & ", CoeFriday =" & IIf(Len(Trim(CoeFriday.Text)) = 0, 0, Val(CoeFriday.Text))
        SqlSelect = SqlSelect & ", coenight =" & IIf(Len(Trim(CoeNight.Text)) = 0, 0, Val(CoeNight.Text))
        SqlSelect = SqlSelect & ", coeabsence =" & IIf(Len(Trim(CoeAbsence.Text)) = 0, 0, Val(CoeAbsence.Text))
        ' Single quotes are doubled so the text stays inside the SQL string literal, so it's
        ' becomes it''s.
        SqlSelect = SqlSelect & ", OfficeAdd ='" & Replace(OfficeAdd.Text, "'", "''") & "'"
        SqlSelect = SqlSelect & ", motto =" & IIf(Len(Trim(motto.Text)) = 0, "''", "'" & Replace(Trim(motto.Text), "'", "''") & "'")

        ' A negative result from ExecuteX counts as failure, and the form then stays as it was.
        If SQLLib.ExecuteX(SqlSelect) < 0 Then
            MsgBox("ثبت انجام نشد")
            Exit Sub
        End If

        ' The saved year becomes the program-wide current year.
        Pub1.CurYear = (Val(CYear.Text))
        L2.Enabled = False
        L3.Enabled = False
        L4.Enabled = False
        Manager.Enabled = False
        OfficeAdd.Enabled = False
        L6.Enabled = True

        ' Save stays disabled until the form is activated again, and Activated then re-enables it.
        m_save.Enabled = False
        m_exit.Enabled = True
        m_exit.Focus()
    End Sub

End Class
