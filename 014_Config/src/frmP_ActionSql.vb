' Loads the P_Actionsql table into a binding source when the form opens and shows the current row
' in one text box per column. Clicking the update button writes every box back with a single
' UPDATE statement. Load must bind datPrimaryRS before loadingdata runs, because the boxes read
' from datPrimaryRS.Current. The column names read in loadingdata and those written in
' cmdUpdate_Click must stay in step, so adding a column means adding it in both places and on the
' form. Every value is sent as quoted text, whatever the column's type.
Option Strict Off
Option Explicit On
Friend Class frmP_ActionSql
	Inherits DevExpress.XtraEditors.XtraForm

    Private Sub frmP_ActionSql_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' The result of UseX becomes the data source, and loadingdata then fills the boxes from
        ' whatever row is current right after binding.
        datPrimaryRS.DataSource = JMPUB.SQLLib.UseX("P_Actionsql", "", Nothing, "", 0, 200, False, 3600)
        loadingdata()
    End Sub

	Private Sub frmP_ActionSql_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Resets the mouse cursor to the default as the form closes.
        Cursor.Current = Cursors.Default
	End Sub
	
    ''' <summary>
    ''' Copies the current row into the boxes by column name. These names must match those in the
    ''' UPDATE. With no rows, Current is Nothing and the boxes are left as they are.
    ''' </summary>
    Private Sub loadingdata()
        If datPrimaryRS.Current Is Nothing Then Exit Sub
        Yeeaar.Text = Convert.ToString(datPrimaryRS.Current("Yeeaar"))
        Moonth.Text = Convert.ToString(datPrimaryRS.Current("Moonth"))
        Pcode.Text = Convert.ToString(datPrimaryRS.Current("Pcode"))
        Work.Text = Convert.ToString(datPrimaryRS.Current("Work"))
        Over.Text = Convert.ToString(datPrimaryRS.Current("Over"))
        Night.Text = Convert.ToString(datPrimaryRS.Current("Night"))
        DefWork.Text = Convert.ToString(datPrimaryRS.Current("DefWork"))
        VacWiths.Text = Convert.ToString(datPrimaryRS.Current("VacWiths"))
        VacNons.Text = Convert.ToString(datPrimaryRS.Current("VacNons"))
        Absence.Text = Convert.ToString(datPrimaryRS.Current("Absence"))
        Friday.Text = Convert.ToString(datPrimaryRS.Current("Friday"))
        Disease.Text = Convert.ToString(datPrimaryRS.Current("Disease"))
        Trafic.Text = Convert.ToString(datPrimaryRS.Current("Trafic"))
        Lunch.Text = Convert.ToString(datPrimaryRS.Current("Lunch"))
        DefLunch.Text = Convert.ToString(datPrimaryRS.Current("DefLunch"))
        Mision.Text = Convert.ToString(datPrimaryRS.Current("Mision"))
        PrePay.Text = Convert.ToString(datPrimaryRS.Current("PrePay"))
        Shift.Text = Convert.ToString(datPrimaryRS.Current("Shift"))
        Seek.Text = Convert.ToString(datPrimaryRS.Current("Seek"))
        IsCalc.Text = Convert.ToString(datPrimaryRS.Current("IsCalc"))
        OverHoliday.Text = Convert.ToString(datPrimaryRS.Current("OverHoliday"))
        ShiftTime.Text = Convert.ToString(datPrimaryRS.Current("ShiftTime"))
        NCOther1.Text = Convert.ToString(datPrimaryRS.Current("NCOther1"))
        NCOther2.Text = Convert.ToString(datPrimaryRS.Current("NCOther2"))
        NCOther3.Text = Convert.ToString(datPrimaryRS.Current("NCOther3"))

    End Sub
	
    Private Sub cmdUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdate.Click

        ' Any runtime error while building or running the statement jumps to Errh and shows the
        ' failure message instead of raising an exception.
        On Error GoTo Errh
        On Error GoTo Errh
        ' The statement has no WHERE clause, so the box values are written to every row of
        ' P_Actionsql.
        Dim strSql As String = "UPDATE P_Actionsql SET "
        ' Each value is trimmed and each single quote doubled before it goes inside quotes; for
        ' example, "  O'Neil " becomes 'O''Neil'.
        strSql = strSql & "Yeeaar ='" & Replace(Trim(Yeeaar.Text), "'", "''") & "',"
        strSql = strSql & "Moonth ='" & Replace(Trim(Moonth.Text), "'", "''") & "',"
        strSql = strSql & "Pcode ='" & Replace(Trim(Pcode.Text), "'", "''") & "',"
        ' Work and Over are bracketed so the server reads them as column names rather than SQL
        ' keywords.
        strSql = strSql & "[Work] ='" & Replace(Trim(Work.Text), "'", "''") & "',"
        strSql = strSql & "[Over] ='" & Replace(Trim(Over.Text), "'", "''") & "',"
        strSql = strSql & "Night ='" & Replace(Trim(Night.Text), "'", "''") & "',"
        strSql = strSql & "DefWork ='" & Replace(Trim(DefWork.Text), "'", "''") & "',"
        strSql = strSql & "VacWiths ='" & Replace(Trim(VacWiths.Text), "'", "''") & "',"
        strSql = strSql & "VacNons ='" & Replace(Trim(VacNons.Text), "'", "''") & "',"
        strSql = strSql & "Absence ='" & Replace(Trim(Absence.Text), "'", "''") & "',"
        strSql = strSql & "Friday ='" & Replace(Trim(Friday.Text), "'", "''") & "',"
        strSql = strSql & "Disease ='" & Replace(Trim(Disease.Text), "'", "''") & "',"
        strSql = strSql & "Trafic ='" & Replace(Trim(Trafic.Text), "'", "''") & "',"
        strSql = strSql & "Lunch ='" & Replace(Trim(Lunch.Text), "'", "''") & "',"
        strSql = strSql & "DefLunch ='" & Replace(Trim(DefLunch.Text), "'", "''") & "',"
        strSql = strSql & "Mision ='" & Replace(Trim(Mision.Text), "'", "''") & "',"
        strSql = strSql & "PrePay ='" & Replace(Trim(PrePay.Text), "'", "''") & "',"
        strSql = strSql & "Shift ='" & Replace(Trim(Shift.Text), "'", "''") & "',"
        strSql = strSql & "Seek ='" & Replace(Trim(Seek.Text), "'", "''") & "',"
        strSql = strSql & "IsCalc ='" & Replace(Trim(IsCalc.Text), "'", "''") & "',"
        strSql = strSql & "OverHoliday ='" & Replace(Trim(OverHoliday.Text), "'", "''") & "',"
        strSql = strSql & "ShiftTime ='" & Replace(Trim(ShiftTime.Text), "'", "''") & "',"
        strSql = strSql & "NCOther1 ='" & Replace(Trim(NCOther1.Text), "'", "''") & "',"
        strSql = strSql & "NCOther2 ='" & Replace(Trim(NCOther2.Text), "'", "''") & "',"
        ' The last assignment has no trailing comma, so the SET list ends without a dangling
        ' separator.
        strSql = strSql & "NCOther3 ='" & Replace(Trim(NCOther3.Text), "'", "''") & "'"
        ' A result of zero or more counts as success: it shows the success message and exits
        ' before Errh. A negative result falls through to the failure message.
        If JMPUB.SQLLib.ExecuteX(strSql, False, 200, False, True, 0, Nothing) >= 0 Then
            MsgBox("ثبت انجام شد")
            Exit Sub
        End If
' Reached both by a runtime error and by a negative ExecuteX result, so both cases show the same
' message.
Errh:

        MsgBox("ثبت انجام نشد")
    End Sub
	
	''' <summary>
	''' Closing the form raises FormClosed, which resets the cursor.
	''' </summary>
	Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()

    End Sub

End Class
