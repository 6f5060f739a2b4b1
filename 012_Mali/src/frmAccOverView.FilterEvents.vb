' Drives the filter panel of an account overview form: a date range, document type, system and
' operation code, and from/to ranges for total, assistant, detail and cost-center codes. In the
' range fields, Return moves focus to the next control, F4 opens a tree drop-down and F2 opens a
' code search. Leaving a field fills a blank with its default bound and clears text that IsNormal
' rejects. The book buttons pass these filters, narrowed to the focused grid row's account, to
' frmAccObservView. The print buttons turn the same filters into a parameter string for
' frmReportGenerator. SendReportGenerator_DocType is set by the document-type radio buttons and
' read by the print buttons, while ResetDef puts all of these filters back to their defaults.
Option Strict Off
Option Explicit On
Imports JMPUB.SQLLib
Imports JMPUB.Tools
Imports JMPUB.DateConvert
Imports JMPUB.Pub1
Imports System.Data.SqlClient
Imports DevExpress.XtraGrid
Imports DevExpress.XtraEditors
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraPrinting
Imports C1.Win.C1FlexGrid
Partial Friend Class frmAccOverView
    Inherits System.Windows.Forms.Form

#Region "Event"
    ''' <summary>
    ''' Converts the typed character to its code and back unchanged. Only a NUL character is marked
    ''' handled, so every other key reaches the date field as typed.
    ''' </summary>
    Private Sub SDocDate_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles SDocDate.KeyPress
        Dim KeyAscii As Short = AscW(eventArgs.KeyChar)
        eventArgs.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub
    Private Sub ssdoctype_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ssdoctype.CheckedChanged
        ' Option Strict Off allows late-bound access to Checked on the Object sender. Only the
        ' button being checked acts, so the button losing its check does not overwrite the value.
        If eventSender.Checked Then
            ' Index 0 maps to -1 and index 1 to 0. BtnAstBook and BtnDetailBook use the same
            ' mapping by reading _ssdoctype_0 directly.
            Select Case ssdoctype.GetIndex(eventSender)
                Case 0
                    SendReportGenerator_DocType = -1
                Case 1
                    SendReportGenerator_DocType = 0
            End Select
        End If
    End Sub
    Private Sub ssdoctype_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles ssdoctype.KeyPress
        Dim Index As Short = ssdoctype.GetIndex(eventSender)
        Dim KeyAscii As Short = AscW(eventArgs.KeyChar)
        ' Return is turned into a Tab keystroke, moving focus to the next control while the key
        ' itself still passes through.
        If KeyAscii = 13 Then SendKeys.Send("{TAB}")
        eventArgs.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub
    Private Sub cmdFieldRet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFieldRet.Click
        ' Calls the date field's KeyDown handler directly with Return, the same call ResetDef ends
        ' with. Because it is a direct call, the shared Return handler FinancYear_KeyDown does not
        ' run. Focus is moved to the grid afterwards so it ends there.
        EDocDate_KeyDown(EDocDate, New System.Windows.Forms.KeyEventArgs(Keys.Return))
        TotalGrid.Focus()
    End Sub

    Private Sub Cmdsearch_Click(sender As Object, e As EventArgs)
        Dim frm As New frmSearchDocument
        ' The fixed bounds passed after the dates are the same defaults ResetDef gives the
        ' assistant range (1 to 99999) and the detail range (0 to 99999999).
        frm.outcall(SDocDate.Text, EDocDate.Text, "1", "99999", "0", "99999999")
    End Sub

    Private Sub FromAsstant_DropDownOpened(ByVal sender As Object, ByVal e As System.EventArgs) Handles FromAsstant.DropDownOpened
        ' The class name is assigned before DropDownForm is read, and the form returned is then
        ' given its account level through _Type. The other three DropDownOpened handlers follow
        ' the same order.
        FromAsstant.DropDownFormClassName = "Sale.frmAccTreeview"
        Dim frm As frmAccTreeview = FromAsstant.DropDownForm
        frm._Type = EnmAccLevel.معین
    End Sub
    Private Sub FromAsstant_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles FromAsstant.Enter
        ' Requires frmMain to be open, since its status bar receives the F2 hint. ToTotal_Leave
        ' later replaces that text with Buyer_Company.
        Dim frm As frmMain = Application.OpenForms("frmMain")
        frm.SetsbMain("F2: حسابهاي معين")
        HelpFlag = 1
        FromAsstant.SelectAll()
    End Sub
    Private Sub FromAsstant_Formatting(ByVal sender As Object, ByVal e As C1.Win.C1Input.FormatEventArgs) Handles FromAsstant.Formatting
        ' Shows the raw value as the text, with no formatting applied. The same is done for
        ' ToAsstant, FromTotal and ToTotal.
        e.Text = e.Value
    End Sub
    Private Sub FromAsstant_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles FromAsstant.KeyDown
        Select Case e.KeyCode
            ' Nothing is done here for Enter because FinancYear_KeyDown also handles this field's
            ' KeyDown and moves focus on Return.
            Case Keys.Enter

            Case Keys.F4
                FromAsstant.OpenDropDown()
            Case Keys.F2
                Dsc_Srch.DscSrch(enmSearchCode.Moein, FromAsstant)
        End Select
    End Sub
    Private Sub FromAsstant_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles FromAsstant.Leave
        ' A blank field becomes the default lower bound of 1, the value ResetDef also uses. That
        ' value then goes through the IsNormal check below like any typed text.
        If Len(Trim(FromAsstant.Text)) = 0 Then
            FromAsstant.Text = 1
        End If
        ' Text that IsNormal rejects is cleared rather than restored to a default. An empty field
        ' is then concatenated into the print filters as an empty value.
        If Not (IsNormal(FromAsstant.Text)) Then
            FromAsstant.Text = ""
        Else
        End If
    End Sub

    Private Sub ToAsstant_DropDownOpened(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToAsstant.DropDownOpened
        ToAsstant.DropDownFormClassName = "Sale.frmAccTreeview"
        Dim frm As frmAccTreeview = ToAsstant.DropDownForm
        frm._Type = EnmAccLevel.معین
    End Sub
    Private Sub ToAsstant_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToAsstant.Enter
        HelpFlag = 1
        ToAsstant.SelectAll()
    End Sub
    Private Sub ToAsstant_Formatting(ByVal sender As Object, ByVal e As C1.Win.C1Input.FormatEventArgs) Handles ToAsstant.Formatting
        e.Text = e.Value
    End Sub
    Private Sub ToAsstant_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ToAsstant.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter

            Case Keys.F4
                ToAsstant.OpenDropDown()
            Case Keys.F2
                Dsc_Srch.DscSrch(enmSearchCode.Moein, ToAsstant)
        End Select
    End Sub
    Private Sub ToAsstant_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToAsstant.Leave
        ' A blank field becomes 99999, matching ResetDef, before the IsNormal check runs.
        If Len(Trim(ToAsstant.Text)) = 0 Then
            ToAsstant.Text = 99999
        End If
        If Not (IsNormal(ToAsstant.Text)) Then
            ToAsstant.Text = ""
        Else
        End If
    End Sub

    Private Sub FromTotal_DropDownOpened(ByVal sender As Object, ByVal e As System.EventArgs) Handles FromTotal.DropDownOpened
        FromTotal.DropDownFormClassName = "Sale.frmAccTreeview"
        Dim frm As frmAccTreeview = FromTotal.DropDownForm
        frm._Type = EnmAccLevel.كل
    End Sub
    Private Sub FromTotal_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles FromTotal.Enter
        HelpFlag = 1
        FromTotal.SelectAll()
    End Sub
    Private Sub FromTotal_Formatting(ByVal sender As Object, ByVal e As C1.Win.C1Input.FormatEventArgs) Handles FromTotal.Formatting
        e.Text = e.Value
    End Sub
    Private Sub FromTotal_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles FromTotal.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter

            Case Keys.F4
                FromTotal.OpenDropDown()
            Case Keys.F2
                Dsc_Srch.DscSrch(enmSearchCode.total, FromTotal)
        End Select
    End Sub
    Private Sub FromTotal_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles FromTotal.Leave
        ' A blank field becomes 1 and then goes through the same IsNormal check.
        If Len(Trim(FromTotal.Text)) = 0 Then
            FromTotal.Text = 1
        End If
        If Not (IsNormal(FromTotal.Text)) Then
            FromTotal.Text = ""
        Else

        End If
    End Sub

    Private Sub ToTotal_DropDownOpened(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToTotal.DropDownOpened
        ToTotal.DropDownFormClassName = "Sale.frmAccTreeview"
        Dim frm As frmAccTreeview = ToTotal.DropDownForm
        frm._Type = EnmAccLevel.كل
    End Sub
    Private Sub ToTotal_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToTotal.Enter
        HelpFlag = 1
        ToTotal.SelectAll()
    End Sub
    Private Sub ToTotal_Formatting(ByVal sender As Object, ByVal e As C1.Win.C1Input.FormatEventArgs) Handles ToTotal.Formatting
        e.Text = e.Value
    End Sub
    Private Sub ToTotal_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ToTotal.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter

            Case Keys.F4
                ToTotal.OpenDropDown()
            Case Keys.F2
                Dsc_Srch.DscSrch(enmSearchCode.total, ToTotal)
        End Select
    End Sub
    Private Sub ToTotal_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToTotal.Leave
        ' Puts Buyer_Company back in frmMain's status bar when leaving the last total-code field.
        ' As on entry to FromAsstant, frmMain must be open.
        Dim frm As frmMain = Application.OpenForms("frmMain")
        frm.SetsbMain(Buyer_Company)
        If Len(Trim(ToTotal.Text)) = 0 Then
            ' A blank field becomes 999, matching ResetDef.
            ToTotal.Text = 999
        End If
        If Not (IsNormal(ToTotal.Text)) Then
            ToTotal.Text = ""
        Else

        End If
    End Sub

    ''' <summary>
    ''' One handler serves all the listed fields: Return is suppressed and focus moves forward among
    ''' tab stops, wrapping from the last control to the first. Fields with their own KeyDown
    ''' handler get both handlers.
    ''' </summary>
    Private Sub FinancYear_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles FinancYear.KeyDown, SDocDate.KeyDown, EDocDate.KeyDown, FromTotal.KeyDown, ToTotal.KeyDown, FromAsstant.KeyDown, ToAsstant.KeyDown, FromDetail.KeyDown, ToDetail.KeyDown, FromCost.KeyDown, ToCost.KeyDown
        If e.KeyCode = Keys.Return Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        End If
    End Sub
    Private Sub FromCost_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles FromCost.KeyDown, ToCost.KeyDown
        Select Case e.KeyCode
            Case Keys.F2
                ' The sender is passed in, so one handler opens the cost-center search for
                ' whichever of the two fields raised it.
                Dsc_Srch.DscSrch(enmSearchCode.CostCenter, sender, , , , , , , DevTools.DataLoadType.Common)
        End Select
    End Sub
    Private Sub FromDetail_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles FromDetail.KeyDown, ToDetail.KeyDown
        Select Case e.KeyCode
            Case Keys.F2
                Dsc_Srch.DscSrch(enmSearchCode.Detail, sender, , , , , , , DevTools.DataLoadType.Common)
        End Select
    End Sub

    Private Sub FilterPanel_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles FilterPanel.GotFocus
        ' Focus given to the panel itself is passed on to the first filter field.
        FinancYear.Focus()
    End Sub

    Private Sub FromDetail_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles FromDetail.Leave
        ' A rejected detail start becomes "0", the ResetDef default, rather than being cleared.
        ' Blank text is not filled first and goes straight to IsNormal.
        If Not (IsNormal(FromDetail.Text)) Then
            FromDetail.Text = "0"
        End If
    End Sub
    Private Sub ToDetail_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToDetail.Leave
        ' A blank field becomes 99999999, matching ResetDef, before the IsNormal check.
        If Len(Trim(ToDetail.Text)) = 0 Then
            ToDetail.Text = 99999999
        End If
        If Not (IsNormal(ToDetail.Text)) Then
            ToDetail.Text = ""
        Else
        End If
    End Sub
    Private Sub FromCost_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles FromCost.Leave
        ' A rejected value falls back to TmpFcost, the same value ResetDef assigns.
        If Not (IsNormal(FromCost.Text)) Then
            FromCost.Text = TmpFcost
        End If
    End Sub
    Private Sub ToCost_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToCost.Leave
        ' A blank field takes TmpTcost, but text that IsNormal rejects afterwards is cleared.
        If Len(Trim(ToCost.Text)) = 0 Then
            ToCost.Text = TmpTcost
        End If
        If Not (IsNormal(ToCost.Text)) Then
            ToCost.Text = ""
        Else

        End If
    End Sub

    Private Sub cmdChap_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub BtnAstBook_Click(sender As Object, e As EventArgs) Handles BtnAstBook.Click
        ' state is set before the empty-grid check, so it changes even when no view opens.
        state = 2
        If AstView.RowCount <= 0 Then Exit Sub
        Dim frm As New frmAccObservView
        With frm
            ' Mode 2 passes the focused row's AccCode as both ends of the assistant range, so the
            ' view covers that one account. Check boxes are sent as 1 or 0, and the document type
            ' as -1 or 0.
            .outcall(Me, 2, FinancYear.Text, SDocDate.Text, EDocDate.Text, FromTotal.Text, ToTotal.Text, AstView.GetFocusedRowCellValue("AccCode"), AstView.GetFocusedRowCellValue("AccCode"), FromDetail.Text, ToDetail.Text, FromCost.Text, ToCost.Text, SystemID.SelectedValue, Opcode.SelectedValue, AstView.GetFocusedRowCellValue("AccDesc"), IIf(_ssdoctype_0.Checked, -1, 0), ArticleDesc.Text, DetailDesc.Text, IIf(ChkSodZian.CheckState = CheckState.Checked, 1, 0), IIf(ChkFirstDoc.CheckState = CheckState.Checked, 1, 0), IIf(ChkEndDoc.CheckState = CheckState.Checked, 1, 0))
        End With
    End Sub
    Private Sub BtnDetailBook_Click(sender As Object, e As EventArgs) Handles BtnDetailBook.Click
        state = 2
        If Detailview.RowCount <= 0 Then Exit Sub
        Dim frm As New frmAccObservView
        With frm
            ' Mode 3 keeps the assistant range from the fields and narrows the detail range to the
            ' focused row's AccCode. The other arguments are built as in BtnAstBook_Click.
            .outcall(Me, 3, FinancYear.Text, SDocDate.Text, EDocDate.Text, FromTotal.Text, ToTotal.Text, FromAsstant.Text, ToAsstant.Text, Detailview.GetFocusedRowCellValue("AccCode"), Detailview.GetFocusedRowCellValue("AccCode"), FromCost.Text, ToCost.Text, SystemID.SelectedValue, Opcode.SelectedValue, Detailview.GetFocusedRowCellValue("AccDesc"), IIf(_ssdoctype_0.Checked, -1, 0), ArticleDesc.Text, DetailDesc.Text, IIf(ChkSodZian.CheckState = CheckState.Checked, 1, 0), IIf(ChkFirstDoc.CheckState = CheckState.Checked, 1, 0), IIf(ChkEndDoc.CheckState = CheckState.Checked, 1, 0))
        End With
    End Sub

    Private Sub BtnAstChap_Click(sender As Object, e As EventArgs) Handles BtnAstChap.Click
        Dim frm As New frmReportGenerator
        Dim _filter As String = ""
        ' Builds name = value pairs joined by " and ". Dates pass through DtoN, and FirstDate and
        ' FDate both take the start date. Codes are inserted as unquoted field text, so ToAsstant
        ' = 99999 yields "@@TAstAcc =  99999".
        _filter = " @@FirstDate = " & DtoN(SDocDate.Text)
        _filter += " and @@FDate = " & DtoN(SDocDate.Text) & " and @@TDate = " & DtoN(EDocDate.Text)
        _filter += " and @@FDetailCode =  " & FromDetail.Text & " and @@ToDetailCode =  " & ToDetail.Text
        _filter += " and @@FCostCenter =  " & FromCost.Text & " and @@ToCostCenter =  " & ToCost.Text
        _filter += " and @@FTotAcCcode =  " & FromTotal.Text & " and @@TTotAccCode =  " & ToTotal.Text
        _filter += " and @@FAstAcc =  " & FromAsstant.Text & " and @@TAstAcc =  " & ToAsstant.Text & " and @@DocType = " & SendReportGenerator_DocType
        _filter += " and @@Num1 = 0 and @@num2 =  99999999 "
        ' outcall must come before RunRep, because outcall is the only place the report id, title
        ' and filter string are passed.
        frm.outcall(520006, True, "گزارش تراز معین", Me, _filter, True)
        frm.RunRep()
    End Sub
    Private Sub BtnDetailChap_Click(sender As Object, e As EventArgs) Handles BtnDetailChap.Click
        Dim frm As New frmReportGenerator
        Dim _filter As String = ""
        _filter = " @@FirstDate = " & DtoN(SDocDate.Text)
        ' Holds the same pairs as BtnAstChap_Click in a different order, plus the fixed Num1/num2
        ' bounds, and is sent with a different report id.
        _filter += " and @@FDate = " & DtoN(SDocDate.Text) & " and @@TDate = " & DtoN(EDocDate.Text) & " and @@DocType = " & SendReportGenerator_DocType
        _filter += " and @@FTotAcCcode =  " & FromTotal.Text & " and @@TTotAccCode =  " & ToTotal.Text
        _filter += " and @@FAstAcc =  " & FromAsstant.Text & " and @@TAstAcc =  " & ToAsstant.Text
        _filter += " and @@FCostCenter =  " & FromCost.Text & " and @@ToCostCenter =  " & ToCost.Text
        _filter += " and @@FDetailCode =  " & FromDetail.Text & " and @@ToDetailCode = " & ToDetail.Text
        _filter += " and @@Num1 = 0 and @@num2 =  99999999 "
        frm.outcall(520008, True, "گزارش تراز تفصیل", Me, _filter, True)
        frm.RunRep()
    End Sub

    Private Sub DetailDesc_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles DetailDesc.Enter
        DetailDesc.SelectAll()
    End Sub
    Private Sub DetailDesc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DetailDesc.KeyDown
        If e.KeyCode = Keys.Return Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        End If
    End Sub

    Private Sub SystemID_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles SystemID.KeyDown
        If e.KeyCode = Keys.Return Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        End If
    End Sub
    Private Sub SystemID_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SystemID.SelectedValueChanged
        ' No selection exists, for example while the list is still being bound, so the operation
        ' list is left as it is.
        If SystemID.SelectedIndex = -1 Then
            Exit Sub
        End If
        If SystemID.SelectedValue <> -1 Then
            ' Loads the operation codes for the chosen system. The union adds a row with OpCode -1
            ' so an all-operations entry is always present, which lets ResetDef select -1.
            Opcode.DataSource = SelectX("SELECT  OpCode, DocDesc FROM  BaseDoc WHERE sysId =  " & SystemID.SelectedValue & " And DocFlag = 1 " & " Union Select -1 as OpCode , 'همه' as DocDesc")
        Else
            ' A SystemID of -1 drops the system filter and lists operation codes for all systems,
            ' still limited to DocFlag = 1.
            Opcode.DataSource = SelectX("SELECT  OpCode, DocDesc FROM  BaseDoc where docflag = 1 Union Select -1 as OpCode , 'همه' as DocDesc")
        End If
    End Sub
    Private Sub Opcode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Opcode.KeyDown
        If e.KeyCode = Keys.Return Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        End If
    End Sub

    Private Sub ArticleDesc_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ArticleDesc.Enter
        ArticleDesc.SelectAll()
    End Sub
    Private Sub ArticleDesc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ArticleDesc.KeyDown
        If e.KeyCode = Keys.Return Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        End If
    End Sub

#End Region
    Public Sub ResetDef()
        ' The start date is the financial year's start. The end date is today if today is not past
        ' the year's end, otherwise the year's end. For example, if DtoN(curDate) is greater than
        ' objYear.EndDate, NtoD(objYear.EndDate) is used. IIf evaluates both branches either way.
        FinancYear.Text = Trim$(objYear.Financyear)
        SDocDate.Text = NtoD(objYear.StartDate)
        EDocDate.Text = IIf(DtoN(curDate) <= objYear.EndDate, curDate, NtoD(objYear.EndDate))
        ' Checking button 0 raises CheckedChanged only when its state actually changes, and that
        ' sets SendReportGenerator_DocType to -1.
        _ssdoctype_0.Checked = True
        _ssdoctype_1.Checked = False


        ' These bounds match the defaults the Leave handlers fill into blank fields.
        FromAsstant.Text = 1
        ToAsstant.Text = 99999
        FromTotal.Text = 1
        ToTotal.Text = 999
        FromDetail.Text = 0
        ToDetail.Text = 99999999
        FromCost.Text = TmpFcost
        ToCost.Text = TmpTcost
        ' If this changes the system, SelectedValueChanged reloads Opcode's list. Opcode is
        ' therefore set after it, so the reload cannot overwrite its selection. -1 is given in
        ' SysCode's type (smallint): Mono's ComboBox matches SelectedValue without converting.
        SystemID.SelectedValue = CShort(-1)
        Opcode.SelectedValue = -1
        ' The three check boxes default to checked and are passed as 1 to the book views.
        ChkEndDoc.Checked = True
        ChkFirstDoc.Checked = True
        ChkSodZian.Checked = True
        DetailDesc.Clear()
        ArticleDesc.Clear()
        ' Finishes the same way as cmdFieldRet_Click by running the end-date field's Return
        ' handling directly.
        EDocDate_KeyDown(EDocDate, New System.Windows.Forms.KeyEventArgs(Keys.Return))
    End Sub
    Private Sub CmdResetDef_Click(sender As Object, e As EventArgs) Handles CmdResetDef.Click
        ResetDef()
    End Sub

End Class
