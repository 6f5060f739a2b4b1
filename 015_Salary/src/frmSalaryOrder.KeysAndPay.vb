' Handles keyboard entry, lookups and pay-field filling on the salary order form. Enter, F2 and
' other keys are routed per control: Enter validates or recalculates, F2 opens a search dialog
' whose chosen code is read back from Dsc_Srch.fvpCode, and other keys go to MoveHandleKey.
' Leaving txtEmpLevel fills the pay boxes from P_BaseRate, but only for a person whose P_Personel
' row has EmpType 0. The handlers share the form's text boxes as state, and CalcTot is rerun after
' edits so the total follows them.
Option Strict Off
Option Explicit On
Imports JMPUB
Imports JMPUB.Pub1
Partial Friend Class frmSalaryOrder
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub Pcode_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Pcode.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' Modifier flags sit above the low 16 bits of KeyData, so this integer division yields 1
        ' for Shift, 2 for Control and 4 for Alt, summed when several are held.
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        Dim SrchObj As enmSearchCode
        Dim CallObj As CallTypeEnum
        If KeyCode = System.Windows.Forms.Keys.Enter Then
            ' The code is validated before CalcTot runs, so the total is computed after the
            ' person's data has been handled.
            Call pcode_valid()
            Call CalcTot()
        ElseIf KeyCode = System.Windows.Forms.Keys.F2 Then '**** Search On Name ******
            SrchObj = enmSearchCode.PersonnalCode
            CallObj = CallTypeEnum.FromForm
            ' Pcode and Family are passed so the dialog can work with them; a pick leaves its code
            ' in Dsc_Srch.fvpCode, and 0 means nothing was chosen, so the box is left as it was.
            Call Dsc_Srch.DscSrch(SrchObj, Pcode, Family, CallObj, "", enmSystemCode.None, 0, 0, DevTools.DataLoadType.Common)
            If Dsc_Srch.fvpCode <> 0 Then
                Pcode.Text = CStr(Dsc_Srch.fvpCode)
            End If
        Else
            Call MoveHandleKey(KeyCode)
        End If
    End Sub
    Private Sub Sal1_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Sal1.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If KeyCode = System.Windows.Forms.Keys.Enter Then
            ' On Enter, text that IsNormal rejects is blanked rather than reported; the same
            ' pattern repeats for the other Sal boxes below.
            If Not IsNormal((Sal1.Text)) Then Sal1.Text = ""
        End If
    End Sub
    Private Sub Sal4_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Sal4.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If KeyCode = System.Windows.Forms.Keys.Enter Then
            If Not IsNormal((Sal4.Text)) Then Sal4.Text = ""
        End If
    End Sub
    Private Sub Sal5_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Sal5.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If KeyCode = System.Windows.Forms.Keys.Enter Then
            If Not IsNormal((Sal5.Text)) Then Sal5.Text = ""
        End If
    End Sub
    Private Sub Sal6_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Sal6.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If KeyCode = System.Windows.Forms.Keys.Enter Then
            If Not IsNormal((Sal6.Text)) Then Sal6.Text = ""
        End If
    End Sub
    Private Sub Sal8_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Sal8.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If KeyCode = System.Windows.Forms.Keys.Enter Then
            If Not IsNormal((Sal8.Text)) Then Sal8.Text = ""
        End If
    End Sub
    Private Sub BlankFields()
        ' Resets every entry control for a new order; the order type is first deselected and then
        ' set to the item whose value is "0", if the list has one.
        Pcode.Text = "" : Family.Text = "" : CostCode.Text = "" : CostDesc.Text = "" : Depcode.Text = ""
        idOrderType.SelectedIndex = -1 : JobCode.Text = "" : JobDesc.Text = "" : DepDesc.Text = ""
        idOrderType.SelectedValue = "0" : salaryType.SelectedIndex = -1
        Sal1.Text = "" : Sal4.Text = "" : Sal5.Text = "" : Sal6.Text = "" : Sal12.Text = "" : Sal2.Text = "" : Sal3.Text = ""
        Sal8.Text = "" : Tot.Text = "" : Sal9.Text = "" : Sal10.Text = "" : Sal11.Text = "" : Sal7.Text = ""
        ' Date boxes get their mask placeholders back instead of an empty string, full dates as
        ' year/month/day and CalcDate as year/month only.
        Group.Text = "" : Base.Text = "" : OrderDate.Text = "____/__/__" : ExpireDateStr.Text = "____/__/__" : ActDate.Text = "____/__/__"
        CalcDate.Text = "____/__" : OrderDesc.Text = "" : OrderNo.Text = "" : AutoDelay.CheckState = System.Windows.Forms.CheckState.Unchecked
        txtEmpLevel.Text = ""
        txtPost.Text = "" : AstGroupCode.SelectedIndex = -1
    End Sub
    Private Sub Sal1_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Sal1.Leave
        ' Leaving Sal1, Sal9 or Sal11 recalculates the total so it follows the edited amount.
        CalcTot()
    End Sub
    Private Sub Sal9_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Sal9.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If KeyCode = System.Windows.Forms.Keys.Enter Then
            If Not IsNormal((Sal9.Text)) Then Sal9.Text = ""
        End If
    End Sub
    Private Sub Sal9_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Sal9.Leave
        CalcTot()
    End Sub
    Private Sub salaryType_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles salaryType.Enter
        ' Key preview is turned off while the salary type list has focus, so its keys reach the
        ' list before the form's own key handling; Leave turns it back on.
        Me.KeyPreview = False
    End Sub
    Private Sub salaryType_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles salaryType.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If KeyCode = System.Windows.Forms.Keys.Enter Then MoveHandle(KeyCode)
    End Sub
    Private Sub salaryType_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles salaryType.Leave
        Me.KeyPreview = True
    End Sub
    Private Sub Sal11_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Sal11.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If KeyCode = System.Windows.Forms.Keys.Enter Then
            If Not IsNormal((Sal11.Text)) Then Sal11.Text = ""
        End If
    End Sub
    Private Sub Sal11_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Sal11.Leave
        CalcTot()
    End Sub

    Private Sub txtEmpLevel_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles txtEmpLevel.Validating
        ' Cancel is read and written back unchanged, so Find_Pay never blocks focus from leaving
        ' txtEmpLevel.
        Dim Cancel As Boolean = eventArgs.Cancel
        Call Find_Pay()
        eventArgs.Cancel = Cancel
    End Sub
    Private Sub txtPost_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtPost.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        Select Case KeyCode
            Case System.Windows.Forms.Keys.Enter
                Call txtPost_valid()
            Case System.Windows.Forms.Keys.F2 '**** Search On Post Station********
                Call (New frmDescSearch).outcall(14, "")
                If Dsc_Srch.fvpCode <> 0 Then
                    ' The chosen code, description and tag are copied in, then txtPost_valid
                    ' re-queries the code and overwrites the description and tag from the database
                    ' row.
                    txtPost.Text = CStr(Dsc_Srch.fvpCode) : txtPoststr.Text = Dsc_Srch.fvpDesc : txtPost.Tag = Dsc_Srch.fvpTemp : Call txtPost_valid()
                End If
            Case Else
                Call MoveHandleKey(KeyCode)
        End Select
    End Sub

    Private Sub txtPost_valid()
        Dim MsgText As String
        Dim MsgStyle As MsgBoxStyle
        ' Three outcomes: an empty code shows a message and keeps focus here; a code IsNormal
        ' rejects is cleared with focus kept; a code with no matching row is cleared without
        ' moving focus.
        If Len(Trim(txtPost.Text)) = 0 Then
            MsgText = "کد پست سازماني را وارد کنيد" : MsgStyle = MsgBoxStyle.OkOnly : Call Msg(MsgText, MsgStyle)
            txtPost.Focus() : txtPoststr.Text = ""
        Else
            If Not IsNormal(txtPost.Text) Then
                MsgText = "كد پست سازماني بايد عدد صحيح بزرگتر از صفر باشد" : MsgStyle = MsgBoxStyle.OkOnly : Call Msg(MsgText, MsgStyle)
                txtPost.Text = "" : txtPoststr.Text = "" : txtPost.Focus() : Exit Sub
            Else
                ' cond and PIdJ are not declared in this method, so this lookup overwrites
                ' whatever they held for other code.
                cond = " idbase = " & txtPost.Text & "and BaseType=22 "
                PIdJ = UseX("p_base", cond, Nothing, "", 0, 200, False, 3600)
                If PIdJ.Rows.Count = 0 Then
                    MsgText = "كد پست سازماني معتبر را وارد كنيد" : MsgStyle = MsgBoxStyle.OkOnly : Call Msg(MsgText, MsgStyle)
                    txtPost.Text = ""
                    txtPoststr.Text = ""
                Else
                    ' Only the first matching row is used; its idbase is kept in Tag alongside the
                    ' shown description.
                    txtPoststr.Text = PIdJ.Rows(0).Item("baseDesc")
                    txtPost.Tag = PIdJ.Rows(0).Item("idbase")
                End If
            End If
        End If
    End Sub
    Private Sub Find_Pay()
        Dim DT As DataTable
        Dim Sal4Val As Integer, Sal3Val As Double
        ' Nothing is filled unless Is_Personel_Rasmi confirms the person, so the pay boxes keep
        ' what they held for anyone else.
        If Not Is_Personel_Rasmi() Then Exit Sub
        ' Calculate Base Salary
        DT = UseX("P_BaseRate", "[Group]=" & Val(Group.Text), Nothing, "", 0, 200, False, 3600)
        If DT.Rows.Count > 0 Then
            ' Amounts are daily rates times 30; a DaySalary of 1200 gives 36000, and a null rate
            ' gives 0.
            Sal1.Text = IIf(IsDBNull(DT.Rows(0).Item("DaySalary")), 0, DT.Rows(0).Item("DaySalary")) * 30
            ' The product is stored in an Integer, so fractions are rounded; RtbPrice 1000 at
            ' level 3 gives 1000 * 3 * 30 = 90000.
            Sal4Val = IIf(IsDBNull(DT.Rows(0).Item("RtbPrice")), 0, DT.Rows(0).Item("RtbPrice")) * Val(txtEmpLevel.Text) * 30
            ' A zero result keeps the box's existing text instead of writing 0, and the same holds
            ' for Sal3 below.
            Sal4.Text = IIf(Sal4Val = 0, Sal4.Text, Sal4Val)
            ' BasePrc 50 with Base 4 gives 50 * 4 * 30 = 6000.
            Sal3Val = IIf(IsDBNull(DT.Rows(0).Item("BasePrc")), 0, Val(DT.Rows(0).Item("BasePrc")) * Val(Base.Text) * 30)
            Sal3.Text = IIf(Sal3Val = 0, Sal3.Text, Sal3Val)
        End If
        DT.Dispose()
        DT = Nothing
    End Sub
    Private Function Is_Personel_Rasmi() As Boolean
        Is_Personel_Rasmi = False
        Dim DT As DataTable
        ' The person is looked up by the numeric value of Pcode, and only the first returned row
        ' is checked.
        DT = UseX("P_Personel", "pcode=" & Val(Pcode.Text), Nothing, "", 0, 200, False, 3600)
        If DT.Rows.Count = 0 Then Exit Function
        ' Returns True only when EmpType is 0; no matching person or any other type leaves the
        ' result False.
        If DT.Rows(0).Item("EmpType") = 0 Then Is_Personel_Rasmi = True
    End Function
End Class
