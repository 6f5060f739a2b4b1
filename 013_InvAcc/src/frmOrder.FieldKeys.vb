' Routes keyboard events from the order form's entry fields to the shared DownKey and UpKey
' routines, passing each one only the key code. Six code boxes (OrderDetail, PCompanyCode,
' POpenBankCode, PShortCutCompanyCode, tCompanyCode and tLeaveCompany) also react to two keys on
' KeyDown. F2 (key code 113) calls Dsc_Srch.DscSrch with the code box and its paired description
' box, then puts focus back on the code box. Enter (13) passes the whole-number code and the
' description text to RetDetailDesc. In those handlers this work finishes before DownKey sees the
' same key, and PArzType also copies its SelectedValue into txtPArzType whenever its text changes.
Imports JMPUB.Pub1
Imports JMPUB.Tools

Partial Friend Class frmOrder
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' This code box is paired with POpenBankDesc. WithEvents is what lets the Handles clauses on
    ''' POpenBankCode_KeyDown and POpenBankCode_KeyUp attach, so removing it stops those handlers
    ''' from compiling.
    ''' </summary>
    Public WithEvents POpenBankCode As System.Windows.Forms.TextBox
    ''' <summary>
    ''' This is the description box for POpenBankCode. The control itself is handed to DscSrch on
    ''' F2, and its Text is handed to RetDetailDesc on Enter.
    ''' </summary>
    Public WithEvents POpenBankDesc As System.Windows.Forms.TextBox
    ''' <summary>
    ''' This code box is paired with PCompanyDesc. Like the other code boxes here, it must stay
    ''' WithEvents for its Handles clauses to work.
    ''' </summary>
    Public WithEvents PCompanyCode As System.Windows.Forms.TextBox
    ''' <summary>
    ''' This is the description box for PCompanyCode. It has no key handlers of its own in this
    ''' file.
    ''' </summary>
    Public WithEvents PCompanyDesc As System.Windows.Forms.TextBox
    ''' <summary>
    ''' This is a code box whose F2 search and Enter lookup both use DetailAccDesc as the
    ''' description box.
    ''' </summary>
    Public WithEvents OrderDetail As System.Windows.Forms.TextBox
    ''' <summary>
    ''' This is the description box for tLeaveCompany. It receives the Dsc_Srch call on F2 and
    ''' supplies its Text to RetDetailDesc on Enter.
    ''' </summary>
    Public WithEvents tLeaveCompanyname As System.Windows.Forms.TextBox
    ''' <summary>
    ''' This code box is paired with tLeaveCompanyname. Only its KeyDown handler appears in this
    ''' file.
    ''' </summary>
    Public WithEvents tLeaveCompany As System.Windows.Forms.TextBox

#Region " **  ActiveX Include -- Customizations.vb"

    ''' <summary>
    ''' Most plain fields follow this pattern: KeyUp goes to UpKey and KeyDown goes to DownKey, each
    ''' called with the bare key code. Shift, Ctrl and Alt never reach those routines.
    ''' </summary>
    Private Sub lExpireDate7_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles lExpireDate7.KeyUp
        ' KeyCode is the Keys value without modifier bits, so Shift+Enter still gives 13. Every
        ' Keys code is below 256, so it fits in a Short.
        Dim KeyCode As Short = eventArgs.KeyCode
        ' KeyData holds the key code in its low 16 bits and the modifier flags above them. Integer
        ' division by &H10000 keeps only the flags: Shift is 1, Ctrl is 2 and Alt is 4. For
        ' Ctrl+Shift+F2, KeyData is &H30000 + 113 = 196721, and 196721 \ 65536 = 3.
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        UpKey(KeyCode)
    End Sub

    ''' <summary>
    ''' The KeyDown twin of lExpireDate8_KeyUp forwards the pressed key to DownKey. It does no
    ''' checks of its own.
    ''' </summary>
    Private Sub lExpireDate8_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles lExpireDate8.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        DownKey(KeyCode)
    End Sub

    ''' <summary>
    ''' The release of a key in lExpireDate8 goes to UpKey. This keeps each press and release
    ''' reaching the shared routines in the order the form raises them.
    ''' </summary>
    Private Sub lExpireDate8_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles lExpireDate8.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        UpKey(KeyCode)
    End Sub

    ''' <summary>
    ''' lExpireDate9 gets no F2 or Enter handling here, so any meaning for those keys comes only
    ''' from DownKey.
    ''' </summary>
    Private Sub lExpireDate9_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles lExpireDate9.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        DownKey(KeyCode)
    End Sub

    ''' <summary>
    ''' KeyUp for lExpireDate9 passes the key code unchanged to UpKey.
    ''' </summary>
    Private Sub lExpireDate9_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles lExpireDate9.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        UpKey(KeyCode)
    End Sub

    ''' <summary>
    ''' The lNumber1 to lNumber10 handlers all share one body: KeyDown forwards to DownKey and KeyUp
    ''' forwards to UpKey. A change to one field's key behaviour belongs in those shared routines,
    ''' or in a new branch here, and not in the copies.
    ''' </summary>
    Private Sub lNumber1_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles lNumber1.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        DownKey(KeyCode)
    End Sub

    ''' <summary>
    ''' The release of a key in lNumber1 goes to UpKey with the modifier flags dropped.
    ''' </summary>
    Private Sub lNumber1_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles lNumber1.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        UpKey(KeyCode)
    End Sub

    ''' <summary>
    ''' The pressed key in lNumber10 is forwarded to DownKey.
    ''' </summary>
    Private Sub lNumber10_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles lNumber10.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        DownKey(KeyCode)
    End Sub

    ''' <summary>
    ''' The released key in lNumber10 is forwarded to UpKey.
    ''' </summary>
    Private Sub lNumber10_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles lNumber10.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        UpKey(KeyCode)
    End Sub

    ''' <summary>
    ''' lNumber2 does no lookup, even on Enter. Its key code goes straight to DownKey.
    ''' </summary>
    Private Sub lNumber2_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles lNumber2.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        DownKey(KeyCode)
    End Sub

    ''' <summary>
    ''' KeyUp for lNumber2 hands the key code to UpKey.
    ''' </summary>
    Private Sub lNumber2_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles lNumber2.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        UpKey(KeyCode)
    End Sub

    ''' <summary>
    ''' KeyDown for lNumber3 has the same plain forwarding as the other numbered fields.
    ''' </summary>
    Private Sub lNumber3_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles lNumber3.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        DownKey(KeyCode)
    End Sub

    ''' <summary>
    ''' KeyUp for lNumber3 passes the released key to UpKey.
    ''' </summary>
    Private Sub lNumber3_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles lNumber3.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        UpKey(KeyCode)
    End Sub

    ''' <summary>
    ''' lNumber4 forwards each pressed key to DownKey.
    ''' </summary>
    Private Sub lNumber4_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles lNumber4.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        DownKey(KeyCode)
    End Sub

    ''' <summary>
    ''' lNumber4 forwards each released key to UpKey.
    ''' </summary>
    Private Sub lNumber4_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles lNumber4.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        UpKey(KeyCode)
    End Sub

    ''' <summary>
    ''' KeyDown for lNumber5 goes to DownKey. The Shift value computed below is not passed on.
    ''' </summary>
    Private Sub lNumber5_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles lNumber5.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        DownKey(KeyCode)
    End Sub

    ''' <summary>
    ''' KeyUp for lNumber5 goes to UpKey.
    ''' </summary>
    Private Sub lNumber5_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles lNumber5.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        UpKey(KeyCode)
    End Sub

    ''' <summary>
    ''' lNumber6 gets no key-specific branch, so F2 here reaches only DownKey.
    ''' </summary>
    Private Sub lNumber6_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles lNumber6.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        DownKey(KeyCode)
    End Sub

    ''' <summary>
    ''' The release of a key in lNumber6 is forwarded to UpKey.
    ''' </summary>
    Private Sub lNumber6_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles lNumber6.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        UpKey(KeyCode)
    End Sub

    ''' <summary>
    ''' The pressed key in lNumber7 is forwarded to DownKey.
    ''' </summary>
    Private Sub lNumber7_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles lNumber7.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        DownKey(KeyCode)
    End Sub

    ''' <summary>
    ''' The released key in lNumber7 is forwarded to UpKey.
    ''' </summary>
    Private Sub lNumber7_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles lNumber7.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        UpKey(KeyCode)
    End Sub

    ''' <summary>
    ''' KeyDown for lNumber8 uses the plain pattern: the key code goes to DownKey.
    ''' </summary>
    Private Sub lNumber8_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles lNumber8.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        DownKey(KeyCode)
    End Sub

    ''' <summary>
    ''' KeyUp for lNumber8 sends the key code to UpKey.
    ''' </summary>
    Private Sub lNumber8_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles lNumber8.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        UpKey(KeyCode)
    End Sub

    ''' <summary>
    ''' lNumber9 forwards the pressed key to DownKey.
    ''' </summary>
    Private Sub lNumber9_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles lNumber9.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        DownKey(KeyCode)
    End Sub

    ''' <summary>
    ''' lNumber9 forwards the released key to UpKey.
    ''' </summary>
    Private Sub lNumber9_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles lNumber9.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        UpKey(KeyCode)
    End Sub

    ''' <summary>
    ''' This is the first of six lookup handlers with the same shape. The F2 and Enter checks are
    ''' two separate If blocks rather than ElseIf, and because one KeyCode can't equal both 113 and
    ''' 13, at most one of them runs per keystroke.
    ''' </summary>
    Private Sub OrderDetail_KeyDown(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles OrderDetail.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        ' 113 is Keys.F2. DscSrch is called in ModeAcc with CallTypeEnum.Normal,
        ' enmSystemCode.None and DataLoadType.Common. The code box and DetailAccDesc are passed as
        ' controls, not as text.
        If KeyCode = 113 Then
            Call Dsc_Srch.DscSrch(enmSearchCode.ModeAcc, OrderDetail, DetailAccDesc, CallTypeEnum.Normal, "", enmSystemCode.None, 0, 0, DevTools.DataLoadType.Common)
            ' Focus goes back to OrderDetail once DscSrch returns, so the next keystroke lands in
            ' the code box.
            OrderDetail.Focus()
        End If
        ' 13 is Keys.Enter. AndAlso short-circuits, so IsNumeric and CInt are evaluated only when
        ' Enter was pressed.
        If KeyCode = 13 AndAlso IsNumeric(OrderDetail.Text) Then
            ' The lookup runs on Enter only when the box holds a number. Values beyond Integer
            ' range throw OverflowException at CInt, and a fraction is rounded to even, so
            ' "12.5" becomes 12 and "13.5" becomes 14.
            Call RetDetailDesc(CInt(OrderDetail.Text), DetailAccDesc.Text)
        End If
        ' Every key, including 113 and 13, still reaches DownKey, and only after the search or the
        ' lookup has returned. Moving this call above the If blocks would make DownKey act before
        ' them.
        DownKey(KeyCode)
    End Sub

    ''' <summary>
    ''' The release of a key in OrderDetail goes only to UpKey. No F2 or Enter handling happens on
    ''' KeyUp.
    ''' </summary>
    Private Sub OrderDetail_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles OrderDetail.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        UpKey(KeyCode)
    End Sub

    ''' <summary>
    ''' PArz has no lookup. Its key code goes straight to DownKey.
    ''' </summary>
    Private Sub PArz_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles PArz.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        DownKey(KeyCode)
    End Sub

    ''' <summary>
    ''' KeyUp for PArz forwards the key code to UpKey.
    ''' </summary>
    Private Sub PArz_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles PArz.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        UpKey(KeyCode)
    End Sub

    ''' <summary>
    ''' This runs on every text change, which includes picking a list item. It copies SelectedValue,
    ''' the bound value rather than the displayed text, into txtPArzType so the two controls agree.
    ''' </summary>
    Private Sub PArzType_TextChanged(sender As Object, e As EventArgs) Handles PArzType.TextChanged
        ' When the selected item is DBNull, the copy is skipped and txtPArzType keeps whatever it
        ' held before.
        If Not IsDBNull(PArzType.SelectedItem) Then
            ' SelectedValue is an Object, and it is converted to a String as it is assigned to
            ' Text.
            txtPArzType.Text = PArzType.SelectedValue
        End If
    End Sub

    ''' <summary>
    ''' Handlers in this sender/e form skip the modifier calculation altogether and pass only
    ''' e.KeyCode. DownKey gets the same argument either way.
    ''' </summary>
    Private Sub PArzType_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles PArzType.KeyDown
        Dim KeyCode As Short = e.KeyCode
        Call DownKey(KeyCode)
    End Sub

    ''' <summary>
    ''' KeyUp for PArzType passes the released key to UpKey.
    ''' </summary>
    Private Sub PArzType_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles PArzType.KeyUp
        Dim KeyCode As Short = e.KeyCode
        Call UpKey(KeyCode)
    End Sub

    ''' <summary>
    ''' PCompanyCode follows the same F2-then-Enter-then-DownKey sequence as OrderDetail. Here
    ''' PCompanyDesc is the description box.
    ''' </summary>
    Private Sub PCompanyCode_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles PCompanyCode.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        ' On F2, PCompanyCode and PCompanyDesc are handed to DscSrch with the same search
        ' arguments used by every lookup field in this file.
        If KeyCode = 113 Then
            Call Dsc_Srch.DscSrch(enmSearchCode.ModeAcc, PCompanyCode, PCompanyDesc, CallTypeEnum.Normal, "", enmSystemCode.None, 0, 0, DevTools.DataLoadType.Common)
            ' Focus returns to PCompanyCode after the search.
            PCompanyCode.Focus()
        End If
        ' On Enter the code must pass IsNumeric first, so text such as "12a" never reaches CInt.
        If KeyCode = 13 AndAlso IsNumeric(PCompanyCode.Text) Then
            ' The same whole-number rule as OrderDetail applies: blank or non-numeric text skips
            ' the lookup.
            Call RetDetailDesc(CInt(PCompanyCode.Text), PCompanyDesc.Text)
        End If
        ' DownKey runs last, after any search or lookup for this key has finished.
        DownKey(KeyCode)
    End Sub

    ''' <summary>
    ''' KeyUp for PCompanyCode does no lookup. It only notifies UpKey.
    ''' </summary>
    Private Sub PCompanyCode_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles PCompanyCode.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        UpKey(KeyCode)
    End Sub

    ''' <summary>
    ''' PContractType forwards the bare key code to DownKey.
    ''' </summary>
    Private Sub PContractType_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles PContractType.KeyDown
        Dim KeyCode As Short = e.KeyCode
        Call DownKey(KeyCode)
    End Sub

    ''' <summary>
    ''' PContractType forwards the released key code to UpKey.
    ''' </summary>
    Private Sub PContractType_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles PContractType.KeyUp
        Dim KeyCode As Short = e.KeyCode
        Call UpKey(KeyCode)
    End Sub

    ''' <summary>
    ''' PConvertNumber has no Enter lookup even though it holds a number. DownKey alone handles its
    ''' keys.
    ''' </summary>
    Private Sub PConvertNumber_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles PConvertNumber.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        DownKey(KeyCode)
    End Sub

    ''' <summary>
    ''' KeyUp for PConvertNumber goes to UpKey.
    ''' </summary>
    Private Sub PConvertNumber_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles PConvertNumber.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        UpKey(KeyCode)
    End Sub

    ''' <summary>
    ''' PCountry sends each pressed key to DownKey.
    ''' </summary>
    Private Sub PCountry_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles PCountry.KeyDown
        Dim KeyCode As Short = e.KeyCode
        Call DownKey(KeyCode)
    End Sub

    ''' <summary>
    ''' PCountry sends each released key to UpKey.
    ''' </summary>
    Private Sub PCountry_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles PCountry.KeyUp
        Dim KeyCode As Short = e.KeyCode
        Call UpKey(KeyCode)
    End Sub

    ''' <summary>
    ''' PDate does no date handling here. The key code is simply forwarded to DownKey.
    ''' </summary>
    Private Sub PDate_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles PDate.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        DownKey(KeyCode)
    End Sub

    ''' <summary>
    ''' KeyUp for PDate is forwarded to UpKey.
    ''' </summary>
    Private Sub PDate_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles PDate.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        UpKey(KeyCode)
    End Sub

    ''' <summary>
    ''' PDocumentNumber forwards the pressed key to DownKey.
    ''' </summary>
    Private Sub PDocumentNumber_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles PDocumentNumber.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        DownKey(KeyCode)
    End Sub

    ''' <summary>
    ''' PDocumentNumber forwards the released key to UpKey.
    ''' </summary>
    Private Sub PDocumentNumber_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles PDocumentNumber.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        UpKey(KeyCode)
    End Sub

    ''' <summary>
    ''' KeyDown for PExpireDate uses the plain forwarding to DownKey.
    ''' </summary>
    Private Sub PExpireDate_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles PExpireDate.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        DownKey(KeyCode)
    End Sub

    ''' <summary>
    ''' KeyUp for PExpireDate uses the plain forwarding to UpKey.
    ''' </summary>
    Private Sub PExpireDate_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles PExpireDate.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        UpKey(KeyCode)
    End Sub

    ''' <summary>
    ''' PInssuranceCondition passes its key code to DownKey. The name is used here as it is spelled
    ''' on the form.
    ''' </summary>
    Private Sub PInssuranceCondition_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles PInssuranceCondition.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        DownKey(KeyCode)
    End Sub

    ''' <summary>
    ''' KeyUp for PInssuranceCondition goes to UpKey.
    ''' </summary>
    Private Sub PInssuranceCondition_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles PInssuranceCondition.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        UpKey(KeyCode)
    End Sub

    ''' <summary>
    ''' PInssuranceDate forwards the pressed key to DownKey.
    ''' </summary>
    Private Sub PInssuranceDate_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles PInssuranceDate.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        DownKey(KeyCode)
    End Sub

    ''' <summary>
    ''' PInssuranceDate forwards the released key to UpKey.
    ''' </summary>
    Private Sub PInssuranceDate_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles PInssuranceDate.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        UpKey(KeyCode)
    End Sub

    ''' <summary>
    ''' KeyDown for PInssuranceExpireDate calls DownKey with the key code.
    ''' </summary>
    Private Sub PInssuranceExpireDate_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles PInssuranceExpireDate.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        DownKey(KeyCode)
    End Sub

    ''' <summary>
    ''' KeyUp for PInssuranceExpireDate calls UpKey with the key code.
    ''' </summary>
    Private Sub PInssuranceExpireDate_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles PInssuranceExpireDate.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        UpKey(KeyCode)
    End Sub

    ''' <summary>
    ''' PInssuranceNumber gets no lookup on Enter. The key reaches DownKey unchanged.
    ''' </summary>
    Private Sub PInssuranceNumber_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles PInssuranceNumber.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        DownKey(KeyCode)
    End Sub

    ''' <summary>
    ''' KeyUp for PInssuranceNumber passes the key to UpKey.
    ''' </summary>
    Private Sub PInssuranceNumber_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles PInssuranceNumber.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        UpKey(KeyCode)
    End Sub

    ''' <summary>
    ''' PLicenceNumber forwards the pressed key to DownKey.
    ''' </summary>
    Private Sub PLicenceNumber_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles PLicenceNumber.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        DownKey(KeyCode)
    End Sub

    ''' <summary>
    ''' PLicenceNumber forwards the released key to UpKey.
    ''' </summary>
    Private Sub PLicenceNumber_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles PLicenceNumber.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        UpKey(KeyCode)
    End Sub

    ''' <summary>
    ''' KeyDown for PNumber goes straight to DownKey.
    ''' </summary>
    Private Sub PNumber_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles PNumber.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        DownKey(KeyCode)
    End Sub

    ''' <summary>
    ''' KeyUp for PNumber goes straight to UpKey.
    ''' </summary>
    Private Sub PNumber_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles PNumber.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        UpKey(KeyCode)
    End Sub

    ''' <summary>
    ''' This lookup handler is paired with POpenBankDesc and follows the same order as
    ''' OrderDetail_KeyDown.
    ''' </summary>
    Private Sub POpenBankCode_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles POpenBankCode.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        ' On F2, DscSrch receives POpenBankCode and POpenBankDesc.
        If KeyCode = 113 Then
            Call Dsc_Srch.DscSrch(enmSearchCode.ModeAcc, POpenBankCode, POpenBankDesc, CallTypeEnum.Normal, "", enmSystemCode.None, 0, 0, DevTools.DataLoadType.Common)
            ' Focus is put back on POpenBankCode after DscSrch returns.
            POpenBankCode.Focus()
        End If
        If KeyCode = 13 AndAlso IsNumeric(POpenBankCode.Text) Then
            ' The lookup runs on Enter only when POpenBankCode holds a number.
            Call RetDetailDesc(CInt(POpenBankCode.Text), POpenBankDesc.Text)
        End If
        ' The key still goes to DownKey after the F2 or Enter work.
        DownKey(KeyCode)
    End Sub

    ''' <summary>
    ''' KeyUp for POpenBankCode only calls UpKey.
    ''' </summary>
    Private Sub POpenBankCode_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles POpenBankCode.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        UpKey(KeyCode)
    End Sub

    ''' <summary>
    ''' PRegisterNumber forwards the pressed key to DownKey.
    ''' </summary>
    Private Sub PRegisterNumber_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles PRegisterNumber.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        DownKey(KeyCode)
    End Sub

    ''' <summary>
    ''' PRegisterNumber forwards the released key to UpKey.
    ''' </summary>
    Private Sub PRegisterNumber_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles PRegisterNumber.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        UpKey(KeyCode)
    End Sub

    ''' <summary>
    ''' PRegisterType uses the sender/e form and sends KeyCode to DownKey.
    ''' </summary>
    Private Sub PRegisterType_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles PRegisterType.KeyDown
        Dim KeyCode As Short = e.KeyCode
        Call DownKey(KeyCode)
    End Sub

    ''' <summary>
    ''' KeyUp for PRegisterType sends KeyCode to UpKey.
    ''' </summary>
    Private Sub PRegisterType_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles PRegisterType.KeyUp
        Dim KeyCode As Short = e.KeyCode
        Call UpKey(KeyCode)
    End Sub

    ''' <summary>
    ''' PRequestType forwards the pressed key to DownKey.
    ''' </summary>
    Private Sub PRequestType_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles PRequestType.KeyDown
        Dim KeyCode As Short = e.KeyCode
        Call DownKey(KeyCode)
    End Sub

    ''' <summary>
    ''' PRequestType forwards the released key to UpKey.
    ''' </summary>
    Private Sub PRequestType_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles PRequestType.KeyUp
        Dim KeyCode As Short = e.KeyCode
        Call UpKey(KeyCode)
    End Sub

    ''' <summary>
    ''' PRial gets no numeric check. Its key goes directly to DownKey.
    ''' </summary>
    Private Sub PRial_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles PRial.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        DownKey(KeyCode)
    End Sub

    ''' <summary>
    ''' KeyUp for PRial goes to UpKey.
    ''' </summary>
    Private Sub PRial_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles PRial.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        UpKey(KeyCode)
    End Sub

    ''' <summary>
    ''' This lookup handler is paired with PShortCutCompanyDesc, with the search, then the Enter
    ''' lookup, then DownKey, in that order.
    ''' </summary>
    Private Sub PShortCutCompanyCode_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles PShortCutCompanyCode.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        ' On F2, PShortCutCompanyCode and PShortCutCompanyDesc are passed to DscSrch.
        If KeyCode = 113 Then
            Call Dsc_Srch.DscSrch(enmSearchCode.ModeAcc, PShortCutCompanyCode, PShortCutCompanyDesc, CallTypeEnum.Normal, "", enmSystemCode.None, 0, 0, DevTools.DataLoadType.Common)
            ' Focus returns to PShortCutCompanyCode after the search.
            PShortCutCompanyCode.Focus()
        End If
        If KeyCode = 13 AndAlso IsNumeric(PShortCutCompanyCode.Text) Then
            ' The lookup runs on Enter only when PShortCutCompanyCode holds a number.
            Call RetDetailDesc(CInt(PShortCutCompanyCode.Text), PShortCutCompanyDesc.Text)
        End If
        ' DownKey receives the key after any lookup has completed.
        DownKey(KeyCode)
    End Sub

    ''' <summary>
    ''' KeyUp for PShortCutCompanyCode only notifies UpKey.
    ''' </summary>
    Private Sub PShortCutCompanyCode_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles PShortCutCompanyCode.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        UpKey(KeyCode)
    End Sub

    ''' <summary>
    ''' The KeyUp for PTransactionType passes the released key code to UpKey.
    ''' </summary>
    Private Sub PTransactionType_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles PTransactionType.KeyUp
        Dim KeyCode As Short = e.KeyCode
        Call UpKey(KeyCode)
    End Sub

    ''' <summary>
    ''' Unlike the other sender/e handlers, this one also computes the modifier flags, but only
    ''' KeyCode goes to DownKey.
    ''' </summary>
    Private Sub PTransactionType_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles PTransactionType.KeyDown
        Dim KeyCode As Short = e.KeyCode
        Dim Shift As Short = e.KeyData \ &H10000
        Call DownKey(KeyCode)
    End Sub

    ''' <summary>
    ''' For SSTab1, key releases are routed to UpKey.
    ''' </summary>
    Private Sub SSTab1_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles SSTab1.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        UpKey(KeyCode)
    End Sub

    ''' <summary>
    ''' tArz forwards the pressed key to DownKey.
    ''' </summary>
    Private Sub tArz_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles tArz.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        DownKey(KeyCode)
    End Sub

    ''' <summary>
    ''' tArz forwards the released key to UpKey.
    ''' </summary>
    Private Sub tArz_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles tArz.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        UpKey(KeyCode)
    End Sub

    ''' <summary>
    ''' tArzType sends the bare key code to DownKey. Unlike PArzType, it has no TextChanged handler
    ''' in this file.
    ''' </summary>
    Private Sub tArzType_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tArzType.KeyDown
        Dim KeyCode As Short = e.KeyCode
        Call DownKey(KeyCode)
    End Sub

    ''' <summary>
    ''' KeyUp for tArzType goes to UpKey.
    ''' </summary>
    Private Sub tArzType_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tArzType.KeyUp
        Dim KeyCode As Short = e.KeyCode
        Call UpKey(KeyCode)
    End Sub

    ''' <summary>
    ''' This lookup handler is paired with tCompanyDesc and works the same way as
    ''' PCompanyCode_KeyDown.
    ''' </summary>
    Private Sub tCompanyCode_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles tCompanyCode.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        ' On F2, tCompanyCode and tCompanyDesc are passed to DscSrch.
        If KeyCode = 113 Then
            Call Dsc_Srch.DscSrch(enmSearchCode.ModeAcc, tCompanyCode, tCompanyDesc, CallTypeEnum.Normal, "", enmSystemCode.None, 0, 0, DevTools.DataLoadType.Common)
            ' Focus is restored to tCompanyCode after the search.
            tCompanyCode.Focus()
        End If
        If KeyCode = 13 AndAlso IsNumeric(tCompanyCode.Text) Then
            ' The lookup runs on Enter only when tCompanyCode holds a number.
            Call RetDetailDesc(CInt(tCompanyCode.Text), tCompanyDesc.Text)
        End If
        ' DownKey is called last, for every key.
        DownKey(KeyCode)
    End Sub

    ''' <summary>
    ''' KeyUp for tCompanyCode only calls UpKey.
    ''' </summary>
    Private Sub tCompanyCode_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles tCompanyCode.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        UpKey(KeyCode)
    End Sub

    ''' <summary>
    ''' tConditionType forwards the pressed key to DownKey.
    ''' </summary>
    Private Sub tConditionType_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tConditionType.KeyDown
        Dim KeyCode As Short = e.KeyCode
        Call DownKey(KeyCode)
    End Sub

    ''' <summary>
    ''' tConditionType forwards the released key to UpKey.
    ''' </summary>
    Private Sub tConditionType_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tConditionType.KeyUp
        Dim KeyCode As Short = e.KeyCode
        Call UpKey(KeyCode)
    End Sub

    ''' <summary>
    ''' tConvertNumber has plain forwarding to DownKey, with no lookup.
    ''' </summary>
    Private Sub tConvertNumber_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles tConvertNumber.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        DownKey(KeyCode)
    End Sub

    ''' <summary>
    ''' KeyUp for tConvertNumber goes to UpKey.
    ''' </summary>
    Private Sub tConvertNumber_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles tConvertNumber.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        UpKey(KeyCode)
    End Sub

    ''' <summary>
    ''' tCountry sends each pressed key to DownKey.
    ''' </summary>
    Private Sub tCountry_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tCountry.KeyDown
        Dim KeyCode As Short = e.KeyCode
        Call DownKey(KeyCode)
    End Sub

    ''' <summary>
    ''' tCountry sends each released key to UpKey.
    ''' </summary>
    Private Sub tCountry_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tCountry.KeyUp
        Dim KeyCode As Short = e.KeyCode
        Call UpKey(KeyCode)
    End Sub

    ''' <summary>
    ''' tDate forwards the pressed key to DownKey.
    ''' </summary>
    Private Sub tDate_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles tDate.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        DownKey(KeyCode)
    End Sub

    ''' <summary>
    ''' tDate forwards the released key to UpKey.
    ''' </summary>
    Private Sub tDate_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles tDate.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        UpKey(KeyCode)
    End Sub

    ''' <summary>
    ''' tDestCustom uses the sender/e form: KeyCode goes to DownKey.
    ''' </summary>
    Private Sub tDestCustom_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tDestCustom.KeyDown
        Dim KeyCode As Short = e.KeyCode
        Call DownKey(KeyCode)
    End Sub

    ''' <summary>
    ''' KeyUp for tDestCustom goes to UpKey.
    ''' </summary>
    Private Sub tDestCustom_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tDestCustom.KeyUp
        Dim KeyCode As Short = e.KeyCode
        Call UpKey(KeyCode)
    End Sub

    ''' <summary>
    ''' tExpireDate forwards the pressed key to DownKey.
    ''' </summary>
    Private Sub tExpireDate_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles tExpireDate.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        DownKey(KeyCode)
    End Sub

    ''' <summary>
    ''' tExpireDate forwards the released key to UpKey.
    ''' </summary>
    Private Sub tExpireDate_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles tExpireDate.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        UpKey(KeyCode)
    End Sub

    ''' <summary>
    ''' This lookup handler is paired with tLeaveCompanyname. No KeyUp handler for tLeaveCompany
    ''' appears in this file, so here only key presses reach the shared routines.
    ''' </summary>
    Private Sub tLeaveCompany_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles tLeaveCompany.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        ' On F2, tLeaveCompany and tLeaveCompanyname go to DscSrch.
        If KeyCode = 113 Then
            Call Dsc_Srch.DscSrch(enmSearchCode.ModeAcc, tLeaveCompany, tLeaveCompanyname, CallTypeEnum.Normal, "", enmSystemCode.None, 0, 0, DevTools.DataLoadType.Common)
            ' Focus returns to tLeaveCompany after the search.
            tLeaveCompany.Focus()
        End If
        If KeyCode = 13 AndAlso IsNumeric(tLeaveCompany.Text) Then
            ' The lookup runs on Enter only when tLeaveCompany holds a number.
            Call RetDetailDesc(CInt(tLeaveCompany.Text), tLeaveCompanyname.Text)
        End If
        ' The key reaches DownKey after the F2 search or the Enter lookup has run.
        DownKey(KeyCode)
    End Sub

#End Region

End Class
