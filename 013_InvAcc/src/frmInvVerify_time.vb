' Lets a user set or clear the stored end date in I_InvVerify for one financial year, month and
' inventory code. Load reads the user's access rights and fills DataCombo1. Choosing an inventory
' or leaving the month list loads the saved strtodate into mseToDate, or shows the empty mask when
' there is no row or the value is NULL. The OK button checks write rights, both selections and the
' date. It refuses if any matching row already has VfyRDType set, and otherwise updates strtodate
' and todate together.
Option Strict Off
Option Explicit On
Imports JMPUB
Friend Class frmInvVerify_time
	Inherits DevExpress.XtraEditors.XtraForm
	
	''' <summary>
	''' Filled once in Load with access code 11 and read by okbutton_Click before any update, so
	''' Load must run before OK can be pressed.
	''' </summary>
	Dim UserAcR As JMPUB.Pub1.typAccess
	
    Private Sub DataCombo1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataCombo1.TextChanged
        Dim strSql As String
        Dim rsQuery As DataTable
        ' TextChanged also fires while text is typed without a matching item, and a lookup then
        ' has no InvCode to filter on.
        If DataCombo1.SelectedIndex = -1 Then Exit Sub

        ' The month is SelectedIndex + 1, so the first list item is month 1 and the second is
        ' month 2.
        strSql = " Financyear =" & Trim(Financyear.Text) & " And month = " & Month_Renamed.SelectedIndex + 1 & " And invcode =  " & DataCombo1.SelectedValue

        rsQuery = JMPUB.SQLLib.UseX("i_invVerify", strSql)
        If rsQuery.Rows.Count > 0 Then
            ' "____/__/__" is the mask with nothing entered and means "no date" throughout;
            ' okbutton_Click turns it into NULL.
            If Not IsDBNull(rsQuery.Rows(0).Item("strtodate")) Then
                mseToDate.Text = rsQuery.Rows(0).Item("strtodate")
            Else
                mseToDate.Text = "____/__/__"
            End If
        Else
            mseToDate.Text = "____/__/__"
        End If
    End Sub

    Private Sub DataCombo1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DataCombo1.KeyPress
        ' The key code is passed as a computed value, so nothing PrgKeyPress does to it can change
        ' e.KeyChar.
        JMPUB.Tools.PrgKeyPress(AscW(e.KeyChar), JMPUB.mduRS.KeyMode.KeyEnter)
    End Sub

	Private Sub exitbutton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles exitbutton.Click
		' Hiding keeps the instance, with its UserAcR and selections, so the form can be shown
		' again without reloading.
		Me.Hide()
	End Sub
	
	Private Sub frmInvVerify_time_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
		
		' Runs on every activation, so the year is refreshed from the shared year object each time
		' the hidden form returns.
		Financyear.Text = JMPUB.Pub1.objYear.Financyear
	End Sub
	
	Private Sub frmInvVerify_time_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		UserAcR = JMPUB.UserAccess.AccessRight(CShort(JMPUB.Pub1.MyUserCode), JMPUB.Pub1.objConnect.SystemCode, 11)
		Financyear.Text = JMPUB.Pub1.objYear.Financyear
        DataCombo1.DataSource = JMPUB.SQLLib.UseX("InventoryI")
    End Sub
	
	Private Sub Month_Renamed_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Month_Renamed.KeyPress
		' PrgKeyPress may rewrite the code; it is copied back, and a result of 0 suppresses the
		' key entirely.
		Dim KeyAscii As Short = AscW(eventArgs.KeyChar)
		JMPUB.Tools.PrgKeyPress(KeyAscii, JMPUB.mduRS.KeyMode.KeyEnter)
		eventArgs.KeyChar = ChrW(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	Private Sub mseToDate_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles mseToDate.KeyPress
		Dim KeyAscii As Short = AscW(eventArgs.KeyChar)
		JMPUB.Tools.PrgKeyPress(KeyAscii, JMPUB.mduRS.KeyMode.KeyEnter)
		eventArgs.KeyChar = ChrW(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
    Private Sub okbutton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles okbutton.Click
        Dim rstemp As DataTable
        Dim strSql As String
        Dim StrMessage As String
        Dim STr As String

        If UserAcR.IsWrite = False Then
            StrMessage = "اجازه ثبت نداريد."
            JMPUB.Message.Msg(StrMessage)
            Exit Sub
        End If

        If DataCombo1.SelectedIndex = -1 Then
            MsgBox("انبار را انتخاب كنيد", , "خطا")
            Exit Sub
        End If

        If Month_Renamed.SelectedIndex = -1 Then
            MsgBox("ماه را انتخاب كنيد", , "خطا")
            Exit Sub
        End If

        ' An empty mask skips validation and later clears the date; any other text must convert
        ' through DtoN to a positive number.
        If mseToDate.Text <> "____/__/__" Then

            If JMPUB.DateConvert.DtoN(mseToDate.Text) <= 0 Then
                MsgBox("تاريخ  درست را وارد نماييد.")
                Exit Sub
            End If
        End If

        ' This filter covers the same year, month and inventory as the update below, and any row
        ' with a non-null VfyRDType blocks the change.
        strSql = "FinancYear='" & Financyear.Text & "' and [Month]=" & Month_Renamed.SelectedIndex + 1 & " and InvCode=" & Trim(DataCombo1.SelectedValue)
        '******************************************Rasid&Havale****************************************
        strSql = strSql & " AND VfyRDType IS NOT NULL   "
        STr = "Select InvCode From  dbo.I_InvVerify Where " & strSql
        rstemp = JMPUB.SQLLib.SelectX(STr)
        If rstemp.Rows.Count > 0 Then
            MsgBox(" رسید و تحویل انبارگردانی صادر شده برای تغییر در تاریخ انبار گردانی لطفا با مدیر سیستم هماهنگ فرمایید ")
            Exit Sub
        End If

        ' strtodate keeps the masked text and todate gets its DtoN number, so the two columns stay
        ' consistent, and both become NULL together.
        strSql = "update I_InvVerify set strtodate = " _
                    & IIf(mseToDate.Text = "____/__/__", "NULL", "'" & mseToDate.Text & "'") _
                    & " , todate = " _
                    & IIf(mseToDate.Text = "____/__/__", "NULL", JMPUB.DateConvert.DtoN(mseToDate.Text)) _
                    & " where  financYear = '" _
                    & LTrim(RTrim(Financyear.Text)) _
                    & "' And Invcode  = " & DataCombo1.SelectedValue _
                    & " And  Month = " & (Month_Renamed.SelectedIndex + 1)

        ' An update that matches no row (no tags for this year, month and warehouse) fails too.
        If JMPUB.SQLLib.ExecuteX(strSql) <= 0 Then
            MsgBox("عمليات انجام نشد ", , "خطا")
            Exit Sub
        End If

        ' Reached only when ExecuteX reports at least one updated row.
        MsgBox("عمليات انجام شد ")
    End Sub
	
    Private Sub Month_Renamed_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Month_Renamed.Leave


        Dim rsQuery As DataTable

        ' This is the same lookup as DataCombo1_TextChanged, so mseToDate shows the stored date
        ' whichever of the two controls changed last.
        Dim strSql As String = " Financyear =" & Trim(Financyear.Text) & " And month = " & Month_Renamed.SelectedIndex + 1 & " And invcode =  " & DataCombo1.SelectedValue

        rsQuery = JMPUB.SQLLib.UseX("i_invVerify", strSql)
        If rsQuery.Rows.Count > 0 Then
            If Not IsDBNull(rsQuery.Rows(0).Item("strtodate")) Then
                mseToDate.Text = rsQuery.Rows(0).Item("strtodate")
            Else
                mseToDate.Text = "____/__/__"
            End If
        Else
            mseToDate.Text = "____/__/__"
        End If


    End Sub
End Class
