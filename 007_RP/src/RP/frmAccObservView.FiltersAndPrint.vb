' Drives the filter panel and printing of an account-book view. Range boxes for total, assistant,
' detail and cost-center codes open a code search on F2, and one shared KeyDown handler turns
' Enter into a move to the next control. On Leave, a blank range box gets a default bound and text
' failing Tools.IsNormal is replaced, so the print handlers read filled codes. ResetDef restores
' the filters from Pub1.objYear and TmpFcost/TmpTcost. Printing either passes an " and "-joined
' @@parameter string to frmReportGenerator, with the report chosen by _pdtype, or prints the grid
' through the DevExpress printing system.
Imports JMPUB
Imports C1.Win.C1FlexGrid
Imports DevExpress.XtraEditors
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraPrintingLinks

Namespace RP
Partial Friend Class frmAccObservView
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Needs frmMain open under that name: otherwise OpenForms returns Nothing and the setsbMain
    ''' call throws. It puts an F2 label on the main status bar, which ToTotal_Leave later replaces
    ''' with Pub1.Buyer_Company.
    ''' </summary>
    Private Sub FromAsstant_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles FromAsstant.Enter
        CType(Application.OpenForms("frmMain"), frmMain).setsbMain("F2: حسابهاي معين")
        Pub1.HelpFlag = 1
        FromAsstant.SelectAll()
        'تنظیم وضعیت کمک در حال ورود به سرفصلها
    End Sub
    ''' <summary>
    ''' Uses the raw value as the display text, so the code shows exactly as stored rather than
    ''' through a display format.
    ''' </summary>
    Private Sub FromAsstant_Formatting(ByVal sender As Object, ByVal e As C1.Win.C1Input.FormatEventArgs) Handles FromAsstant.Formatting
        e.Text = e.Value
    End Sub
    ''' <summary>
    ''' Return is left empty because FinancYear_KeyDown also handles this control's KeyDown and
    ''' moves focus on Enter. F2 passes the control itself to DscSrch with the assistant search
    ''' code.
    ''' </summary>
    Private Sub FromAsstant_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles FromAsstant.KeyDown
        Dim KeyCode As System.Windows.Forms.Keys = e.KeyCode
        Select Case KeyCode
            Case System.Windows.Forms.Keys.F2
                DscSrch(Pub1.enmSearchCode.enmAsstant, FromAsstant, Nothing, Pub1.CallTypeEnum.Search, "", Pub1.enmSystemCode.All, 0, 0, DevTools.DataLoadType.Common)
            Case System.Windows.Forms.Keys.F4
                FromAsstant.OpenDropDown()
            Case System.Windows.Forms.Keys.Return

            Case Else

        End Select

    End Sub
    ''' <summary>
    ''' A blank box becomes "1", the same lower bound ResetDef sets, so emptying it widens the range
    ''' back to the default. Text that then fails Tools.IsNormal is cleared to "".
    ''' </summary>
    Private Sub FromAsstant_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles FromAsstant.Leave
        If Len(Trim(FromAsstant.Text)) = 0 Then
            FromAsstant.Text = "1"
        End If


        If Not (Tools.IsNormal(FromAsstant.Text)) Then FromAsstant.Text = ""
    End Sub

    ''' <summary>
    ''' The class name is set first so that the DropDownForm read next is a frmAccTreeview; the
    ''' implicit cast fails if it is any other type. _Type = Astant opens the tree at the assistant
    ''' level.
    ''' </summary>
    Private Sub ToAsstant_DropDownOpened(sender As Object, e As EventArgs) Handles ToAsstant.DropDownOpened
        ToAsstant.DropDownFormClassName = "Sale.frmAccTreeview"
        Dim frmX As frmAccTreeview = ToAsstant.DropDownForm
        frmX._Type = Pub1.EnmAccLevel.Astant
    End Sub
    Private Sub ToAsstant_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToAsstant.Enter
        'تنظیم وضعیت کمک در حال ورود به سرفصلها
        Pub1.HelpFlag = 1
        ToAsstant.SelectAll()
    End Sub
    Private Sub ToAsstant_Formatting(ByVal sender As Object, ByVal e As C1.Win.C1Input.FormatEventArgs) Handles ToAsstant.Formatting
        e.Text = e.Value
    End Sub
    ''' <summary>
    ''' Same key routing as FromAsstant_KeyDown; Enter is handled by FinancYear_KeyDown.
    ''' </summary>
    Private Sub ToAsstant_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ToAsstant.KeyDown
        Dim KeyCode As System.Windows.Forms.Keys = e.KeyCode
        Select Case KeyCode
            Case System.Windows.Forms.Keys.F2
                DscSrch(Pub1.enmSearchCode.enmAsstant, ToAsstant, Nothing, Pub1.CallTypeEnum.Search, "", Pub1.enmSystemCode.All, 0, 0, DevTools.DataLoadType.Common)
            Case System.Windows.Forms.Keys.F4
                ToAsstant.OpenDropDown()
            Case System.Windows.Forms.Keys.Return

            Case Else
        End Select
    End Sub
    ''' <summary>
    ''' A blank box becomes "99999", the ResetDef default. With FromAsstant at "1", the range is 1
    ''' to 99999. Invalid text is then cleared.
    ''' </summary>
    Private Sub ToAsstant_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToAsstant.Leave
        If Len(Trim(ToAsstant.Text)) = 0 Then
            ToAsstant.Text = "99999"
        End If

        If Not (Tools.IsNormal(ToAsstant.Text)) Then ToAsstant.Text = ""
    End Sub

    ''' <summary>
    ''' Same setup as ToAsstant_DropDownOpened, but at the Total level.
    ''' </summary>
    Private Sub FromTotal_DropDownOpened(sender As Object, e As EventArgs) Handles FromTotal.DropDownOpened
        FromTotal.DropDownFormClassName = "Sale.frmAccTreeview"
        Dim frmX As frmAccTreeview = FromTotal.DropDownForm
        frmX._Type = Pub1.EnmAccLevel.Total
    End Sub
    Private Sub FromTotal_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles FromTotal.Enter
        'تنظیم وضعیت کمک در حال ورود به سرفصلها
        Pub1.HelpFlag = 1
        FromTotal.SelectAll()
    End Sub
    Private Sub FromTotal_Formatting(ByVal sender As Object, ByVal e As C1.Win.C1Input.FormatEventArgs) Handles FromTotal.Formatting
        e.Text = e.Value
    End Sub
    Private Sub FromTotal_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles FromTotal.KeyDown
        Dim KeyCode As System.Windows.Forms.Keys = e.KeyCode

        Select Case KeyCode
            Case System.Windows.Forms.Keys.F2
                DscSrch(Pub1.enmSearchCode.enmTotal, FromTotal, Nothing, Pub1.CallTypeEnum.Search, "", Pub1.enmSystemCode.All, 0, 0, DevTools.DataLoadType.Common)
            Case System.Windows.Forms.Keys.F4
                FromTotal.OpenDropDown()
            Case System.Windows.Forms.Keys.Return

            Case Else

        End Select

    End Sub
    ''' <summary>
    ''' A blank box becomes "1" and invalid text becomes "", matching the ResetDef lower bound.
    ''' </summary>
    Private Sub FromTotal_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles FromTotal.Leave
        If Len(Trim(FromTotal.Text)) = 0 Then
            FromTotal.Text = "1"
        End If

        If Not (Tools.IsNormal(FromTotal.Text)) Then FromTotal.Text = ""
    End Sub


    ''' <summary>
    ''' Both total boxes open the tree at the Total level, so either bound can be picked from the
    ''' same list.
    ''' </summary>
    Private Sub ToTotal_DropDownOpened(sender As Object, e As EventArgs) Handles ToTotal.DropDownOpened
        ToTotal.DropDownFormClassName = "Sale.frmAccTreeview"
        Dim frmX As frmAccTreeview = ToTotal.DropDownForm
        frmX._Type = Pub1.EnmAccLevel.Total
    End Sub

    Private Sub ToTotal_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToTotal.Enter
        Pub1.HelpFlag = 1
        ToTotal.SelectAll()
    End Sub
    Private Sub ToTotal_Formatting(ByVal sender As Object, ByVal e As C1.Win.C1Input.FormatEventArgs) Handles ToTotal.Formatting
        e.Text = e.Value
    End Sub
    Private Sub ToTotal_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ToTotal.KeyDown
        Dim KeyCode As System.Windows.Forms.Keys = e.KeyCode
        Select Case KeyCode
            Case System.Windows.Forms.Keys.F2
                DscSrch(Pub1.enmSearchCode.enmTotal, ToTotal, Nothing, Pub1.CallTypeEnum.Search, "", Pub1.enmSystemCode.All, 0, 0, DevTools.DataLoadType.Common)
            Case System.Windows.Forms.Keys.F4
                ToTotal.OpenDropDown()
            Case System.Windows.Forms.Keys.Return

            Case Else

        End Select

    End Sub
    ''' <summary>
    ''' Swaps the status bar text back to Pub1.Buyer_Company before defaulting a blank upper total
    ''' bound to "999".
    ''' </summary>
    Private Sub ToTotal_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToTotal.Leave
        CType(Application.OpenForms("frmMain"), frmMain).setsbMain(Pub1.Buyer_Company)
        If Len(Trim(ToTotal.Text)) = 0 Then
            ToTotal.Text = "999"
        End If

        If Not (Tools.IsNormal(ToTotal.Text)) Then ToTotal.Text = ""
    End Sub
    ''' <summary>
    ''' One handler serves the year, date and range boxes and runs alongside their own KeyDown
    ''' handlers. Suppressing the key press keeps Enter from reaching the control. SelectNextControl
    ''' then moves forward through tab stops, enters nested containers and wraps at the end.
    ''' </summary>
    Private Sub FinancYear_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles FinancYear.KeyDown, SDocDate.KeyDown, EDocDate.KeyDown, FromTotal.KeyDown, ToTotal.KeyDown, FromAsstant.KeyDown, ToAsstant.KeyDown, FromDetail.KeyDown, ToDetail.KeyDown, FromCost.KeyDown, ToCost.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Passing sender rather than a named box lets one handler serve both detail bounds with the
    ''' detail-code search.
    ''' </summary>
    Private Sub FromDetail_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles FromDetail.KeyDown, ToDetail.KeyDown
        Dim KeyCode As System.Windows.Forms.Keys = e.KeyCode
        Select Case KeyCode
            Case System.Windows.Forms.Keys.F2
                DscSrch(Pub1.enmSearchCode.enmDetailCode, sender, Nothing, Pub1.CallTypeEnum.Search, "", Pub1.enmSystemCode.All, 0, 0, DevTools.DataLoadType.Common)

            Case Else

        End Select

    End Sub
    ''' <summary>
    ''' Same pattern for the two cost-center bounds, using the cost-center search code.
    ''' </summary>
    Private Sub FromCost_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles FromCost.KeyDown, ToCost.KeyDown
        Dim KeyCode As System.Windows.Forms.Keys = e.KeyCode
        Select Case KeyCode
            Case System.Windows.Forms.Keys.F2
                DscSrch(Pub1.enmSearchCode.enmCostCenter, sender, Nothing, Pub1.CallTypeEnum.Search, "", Pub1.enmSystemCode.All, 0, 0, DevTools.DataLoadType.Common)

            Case Else

        End Select
    End Sub
    ''' <summary>
    ''' Focus given to the panel itself is passed straight on to FinancYear.
    ''' </summary>
    Private Sub FilterPanel_GotFocus(sender As Object, e As EventArgs) Handles FilterPanel.GotFocus
        FinancYear.Focus()
    End Sub
    ''' <summary>
    ''' Only the Tools.IsNormal test is applied here. Failing text resets the lower detail bound to
    ''' "0", the ResetDef default.
    ''' </summary>
    Private Sub FromDetail_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles FromDetail.Leave
        If Not (Tools.IsNormal(FromDetail.Text)) Then FromDetail.Text = "0"
    End Sub

    ''' <summary>
    ''' A blank box becomes "99999999", so with FromDetail at "0" the default detail range is 0 to
    ''' 99999999. Invalid text is cleared.
    ''' </summary>
    Private Sub ToDetail_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToDetail.Leave
        If Len(Trim(ToDetail.Text)) = 0 Then
            ToDetail.Text = "99999999"
        End If

        If Not (Tools.IsNormal(ToDetail.Text)) Then ToDetail.Text = ""
    End Sub
    ''' <summary>
    ''' An invalid lower cost bound falls back to TmpFcost, the same value ResetDef assigns, rather
    ''' than to a fixed number.
    ''' </summary>
    Private Sub FromCost_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles FromCost.Leave
        If Not (Tools.IsNormal(FromCost.Text)) Then FromCost.Text = Me.TmpFcost
    End Sub
    ''' <summary>
    ''' A blank upper cost bound takes TmpTcost. Only text that still fails Tools.IsNormal is
    ''' cleared.
    ''' </summary>
    Private Sub ToCost_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToCost.Leave
        If Len(Trim(ToCost.Text)) = 0 Then
            ToCost.Text = Me.TmpTcost
        End If

        If Not (Tools.IsNormal(ToCost.Text)) Then ToCost.Text = ""
    End Sub

    Private Sub cmdChap_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub BtnAstChap_Click(sender As Object, e As EventArgs)
        Dim frm As frmReportGenerator = New frmReportGenerator
        Dim str As String = ""

        str = " @@FirstDate = " & DateConvert.DtoN(SDocDate.Text)
        str = str & " and @@FDate = " & DateConvert.DtoN(SDocDate.Text) & " and @@TDate = " & DateConvert.DtoN(EDocDate.Text)
        str = str & " and @@FDetailCode =  " & FromDetail.Text & " and @@ToDetailCode =  " & ToDetail.Text
        str = str & " and @@FCostCenter =  " & FromCost.Text & " and @@ToCostCenter =  " & ToCost.Text
        ' With the ResetDef defaults, this step adds " and @@FTotAcCcode =  1 and @@TTotAccCode =
        ' 999".
        str = str & " and @@FTotAcCcode =  " & FromTotal.Text & " and @@TTotAccCode =  " & ToTotal.Text
        ' @@DocType here comes from Pub1.SendReportGenerator_DocType, while cmdChap_Click_1 passes
        ' the form's DocType.
        str = str & " and @@FAstAcc =  " & FromAsstant.Text & " and @@TAstAcc =  " & ToAsstant.Text & " and @@DocType = " & CInt(Pub1.SendReportGenerator_DocType)
        str = str & " and @@Num1 = 0 and @@num2 =  99999999 "

        frm.outcall(520006, True, "گزارش تراز معین", Me, str, True, "", False)
        frm.RunRep()
    End Sub

    Private Sub BtnDetailChap_Click(sender As Object, e As EventArgs)
        Dim frm As frmReportGenerator = New frmReportGenerator
        Dim str As String = ""

        str = " @@FirstDate = " & DateConvert.DtoN(SDocDate.Text)
        str = str & " and @@FDate = " & DateConvert.DtoN(SDocDate.Text) & " and @@TDate = " & DateConvert.DtoN(EDocDate.Text) & " and @@DocType = " & CInt(Pub1.SendReportGenerator_DocType)
        str = str & " and @@FTotAcCcode =  " & FromTotal.Text & " and @@TTotAccCode =  " & ToTotal.Text
        str = str & " and @@FAstAcc =  " & FromAsstant.Text & " and @@TAstAcc =  " & ToAsstant.Text
        str = str & " and @@FCostCenter =  " & FromCost.Text & " and @@ToCostCenter =  " & ToCost.Text

        str = str & " and @@FDetailCode =  " & FromDetail.Text & " and @@ToDetailCode = " & ToDetail.Text

        str = str & " and @@Num1 = 0 and @@num2 =  999999 "
        frm.outcall(520008, True, "گزارش تراز تفصیل", Me, str, True, "", False)
        frm.RunRep()

    End Sub
    Private Sub DetailDesc_Enter(sender As Object, e As EventArgs) Handles DetailDesc.Enter
        DetailDesc.SelectAll()
    End Sub
    Private Sub DetailDesc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DetailDesc.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        End If

    End Sub
    Private Sub SystemID_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles SystemID.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        End If
    End Sub
    ''' <summary>
    ''' An index of -1 means nothing is selected, so the Opcode list is left alone. For a chosen
    ''' system, only BaseDoc rows of that sysId with DocFlag = 1 are listed; for -1, all BaseDoc
    ''' rows are. Both queries union a row with OpCode -1, so the -1 that ResetDef selects exists in
    ''' either list.
    ''' </summary>
    Private Sub SystemID_SelectedValueChanged(sender As Object, e As EventArgs) Handles SystemID.SelectedValueChanged
        If SystemID.SelectedIndex = -1 Then Exit Sub
        If SystemID.SelectedValue <> -1 Then
            Opcode.DataSource = SQLLib.SelectX("SELECT  OpCode, DocDesc FROM  BaseDoc WHERE sysId =  " & SystemID.SelectedValue & " And DocFlag = 1 " & " Union Select -1 as OpCode , 'همه' as DocDesc", Nothing, "OpCode", True, 0, 200, False, False, 3600)
        Else
            Opcode.DataSource = SQLLib.SelectX("SELECT  OpCode, DocDesc FROM  BaseDoc Union Select -1 as OpCode , 'همه' as DocDesc", Nothing, "OpCode", True, 0, 200, False, False, 3600)
        End If
    End Sub
    Private Sub Opcode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Opcode.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        End If
    End Sub
    Private Sub ArticleDesc_Enter(sender As Object, e As EventArgs) Handles ArticleDesc.Enter
        ArticleDesc.SelectAll()
    End Sub
    Private Sub ArticleDesc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ArticleDesc.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        End If

    End Sub
    ''' <summary>
    ''' Restores the year and start date from Pub1.objYear, the first doc-type option, the full code
    ''' ranges, the cost bounds from TmpFcost/TmpTcost, and -1 for system and operation. It also
    ''' turns on the four check boxes and empties both description boxes.
    ''' </summary>
    Public Sub ResetDef()
        FinancYear.Text = Trim(Pub1.objYear.Financyear)
        SDocDate.Text = DateConvert.NtoD(Pub1.objYear.StartDate)
        ' Compares the dates as numbers through DtoN. Today is used while it is on or before the
        ' year's EndDate; otherwise EndDate is converted back with NtoD, so a past year stops at
        ' its own end.
        EDocDate.Text = IIf(DateConvert.DtoN(Pub1.curDate) <= Pub1.objYear.EndDate, Pub1.curDate, DateConvert.NtoD(Pub1.objYear.EndDate))

        _ssdoctype_0.Checked = True
        _ssdoctype_1.Checked = False
        FromAsstant.Text = "1"
        ToAsstant.Text = "99999"
        FromTotal.Text = "1"
        ToTotal.Text = "999"
        FromDetail.Text = "0"
        ToDetail.Text = "99999999"
        FromCost.Text = Me.TmpFcost
        ToCost.Text = Me.TmpTcost

        SystemID.SelectedValue = -1
        Opcode.SelectedValue = -1
        ChkRemain.Checked = True
        ChkEndDoc.Checked = True
        ChkFirstDoc.Checked = True
        ChkSodZian.Checked = True

        DetailDesc.Clear()
        ArticleDesc.Clear()
    End Sub
    Private Sub CmdResetDef_Click(ByVal sender As Object, e As EventArgs) Handles CmdResetDef.Click
        Call ResetDef()
    End Sub

    ''' <summary>
    ''' Splits the signed remain of the current row into two boxes. A negative value shows 0 as
    ''' debit and its absolute value as credit, and anything else the reverse. Remain is read at
    ''' BookSource.Position, so it must line up with BookSource's rows. Example: -2500 gives
    ''' SumDebtRemain "0" and SumCredRemain 2500 with no decimals, while 0 takes the else branch and
    ''' shows 0 in both.
    ''' </summary>
    Private Sub BookSource_CurrentItemChanged(sender As Object, e As EventArgs) Handles BookSource.CurrentItemChanged

        With BookSource
            If .Count > 0 Then

                If Remain(.Position) < 0 Then
                    SumDebtRemain.Text = 0
                    SumCredRemain.Text = FormatNumber(CStr(-Remain(.Position)), 0)
                Else
                    SumDebtRemain.Text = FormatNumber(CStr(Remain(.Position)), 0)
                    SumCredRemain.Text = 0
                End If
            End If
        End With
    End Sub

    Private Sub cmdChap_Click_1(ByVal sender As Object, ByVal e As EventArgs) Handles cmdChap.Click

        Dim frm As New frmReportGenerator
        Dim str As String
        Select Case _pdtype
            '====================================
            Case 1
                str = " @@FinancYear = " & FinancYear.Text
                str = str & " and @@TotCode1 = " & FromTotal.Text & " and @@TotCode2 = " & ToTotal.Text
                str = str & " and @@Date1 = " & DateConvert.DtoN(SDocDate.Text) & " and @@Date2 = " & DateConvert.DtoN(EDocDate.Text)
                str = str & " and @@DocType = " & CInt(DocType)
                str = str & " and @@num1 = 0 and @@num2 = 999999"
                str = str & " and @@FCostCenter =  " & FromCost.Text & " and @@ToCostCenter =  " & ToCost.Text

                frm.outcall(520014, True, "گزارش دفتر کل", Me, str, True, "", False)
                frm.RunRep()
                '====================================
            Case 2
                str = " @@FinancYear = " & FinancYear.Text
                str = str & " and @@AstCode1 = " & FromAsstant.Text & " and @@AstCode2 = " & ToAsstant.Text
                str = str & " and @@Date1 = " & DateConvert.DtoN(SDocDate.Text) & " and @@Date2 = " & DateConvert.DtoN(EDocDate.Text)
                str = str & " and @@DocType = " & CInt(DocType)
                str = str & " and @@num1 = 0 and @@num2 = 999999"
                str = str & " and @@FCostCenter =  " & FromCost.Text & " and @@ToCostCenter =  " & ToCost.Text

                frm.outcall(520013, True, "گزارش دفتر معین", Me, str, True, "", False)
                frm.RunRep()
                '====================================
            Case 3
                str = " @@AstCode1 = " & FromAsstant.Text & " and @@AstCode2 = " & ToAsstant.Text
                str = str & " and @@DetCode1 = " & FromDetail.Text & " and @@DetCode2 = " & ToDetail.Text
                str = str & " and @@Date1 = " & DateConvert.DtoN(SDocDate.Text) & " and @@Date2 = " & DateConvert.DtoN(EDocDate.Text)
                str = str & " and @@DocType = " & CInt(DocType)
                str = str & " and @@FCostCenter =  " & FromCost.Text & " and @@ToCostCenter =  " & ToCost.Text

                frm.outcall(520025, True, "گزارش دفتر تفصیل", Me, str, True, "", False)
                frm.RunRep()
            Case Else
                str = " @@AstCode1 = " & FromAsstant.Text & " and @@AstCode2 = " & ToAsstant.Text
                str = str & " and @@DetCode1 = " & FromDetail.Text & " and @@DetCode2 = " & ToDetail.Text
                str = str & " and @@Date1 = " & DateConvert.DtoN(SDocDate.Text) & " and @@Date2 = " & DateConvert.DtoN(EDocDate.Text)
                str = str & " and @@DocType = " & CInt(DocType)
                str = str & " and @@FCostCenter =  " & FromCost.Text & " and @@ToCostCenter =  " & ToCost.Text
                frm.outcall(520030, True, "گزارش دفتر مرکز فعالیت", Me, str, True, "", False)
                frm.RunRep()

        End Select
    End Sub

    ''' <summary>
    ''' Opens the document behind the current row only when the source has rows and that row's DocNo
    ''' is positive; rows with DocNo 0 or less do nothing. The form receives the year, the document
    ''' number, DocType and the row's ArticleDesc.
    ''' </summary>
    Private Sub cmdShowDoc_Click(sender As Object, e As EventArgs) Handles cmdShowDoc.Click
        If BookSource.Count > 0 Then
            If BookSource.Current("DocNo") > 0 Then
                Dim objTmp As New frmDocumentRecodring
                objTmp.outcall(FinancYear.Text, BookSource.Current("DocNo"), DocType, BookSource.Current("ArticleDesc"), Me, 0D)

            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns quietly when the grid is missing or its view is empty. Otherwise it wraps
    ''' AllTotalPageGrid in a PrintableComponentLink on printingSystem1 and hands it to
    ''' frmReportsgrid. The title is the report kind for _pdtype plus the company name from the
    ''' first row of Pub1.rsConfig, and the footer is the four total boxes joined by spaces.
    ''' </summary>
    Private Sub cmdChapF_Click(sender As Object, e As EventArgs) Handles cmdChapF.Click
        If AllTotalPageGrid Is Nothing Then Exit Sub
        If AllTotalPageView.RowCount = 0 Then Exit Sub
        Dim link = New PrintableComponentLink(Me.printingSystem1) With {.Component = AllTotalPageGrid}
        Dim FlexFrm As New frmReportsgrid
        Select Case _pdtype
            '================================================
            Case 1
                FlexFrm.OutCall(link, " گزارش دفتر کل " + Pub1.rsConfig(0)("companyname"), "   جمع کل :  " & Me.SumDebtPrice.Text & "   " & Me.SumCredPrice.Text & "   " & Me.SumDebtRemain.Text & "   " & Me.SumCredRemain.Text)
                '================================================
            Case 2
                FlexFrm.OutCall(link, " گزارش دفتر معین " + Pub1.rsConfig(0)("companyname"), "   جمع کل :  " & Me.SumDebtPrice.Text & "   " & Me.SumCredPrice.Text & "   " & Me.SumDebtRemain.Text & "   " & Me.SumCredRemain.Text)
                '================================================
            Case 3
                FlexFrm.OutCall(link, " گزارش دفتر تفصیل " + Pub1.rsConfig(0)("companyname"), "   جمع کل :  " & Me.SumDebtPrice.Text & "   " & Me.SumCredPrice.Text & "   " & Me.SumDebtRemain.Text & "   " & Me.SumCredRemain.Text)
                '================================================
            Case Else
                FlexFrm.OutCall(link, " گزارش دفتر مرکز فعالیت " + Pub1.rsConfig(0)("companyname"), "   جمع کل :  " & Me.SumDebtPrice.Text & "   " & Me.SumCredPrice.Text & "   " & Me.SumDebtRemain.Text & "   " & Me.SumCredRemain.Text)
                '================================================

        End Select


    End Sub
End Class
End Namespace
