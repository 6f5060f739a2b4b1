' Builds the reports, prints and range filters for a drop-down form that shows balances at four
' account levels: total, assistant, detail and cost centre. All handlers share the form's private
' date and From/To range fields. Report buttons turn these fields into a parameter string for
' frmReportGenerator. Print buttons wrap the matching grid in a DevExpress printable link. The
' check-box handlers narrow one level to the focused row and then call the end-date Enter-key
' handler with the new ranges, as do ResetDef and the tab change.
Imports JMPUB
Imports Microsoft.VisualBasic.Compatibility
Namespace RP
Partial Friend Class frmAccOverViewPop
    Inherits C1.Win.C1Input.DropDownForm


    ''' <summary>
    ''' Sends the report generator report 520006 with every level's range, so the report is filtered
    ''' the same way as the grids on screen.
    ''' </summary>
    Private Sub BtnAstChap_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAstChap.Click
        Dim Frep As New frmReportGenerator
        Dim Rquery As String

        Rquery = ""
        ' The parameter string is a series of "@@Name = value" pairs joined by " and ". Both
        ' @@FirstDate and @@FDate get the start date, after DtoN turns it into its numeric form.
        Rquery = " @@FirstDate = " & JMPUB.DateConvert.DtoN(_SDocDate)
        Rquery &= " and @@FDate = " & JMPUB.DateConvert.DtoN(_SDocDate) & " and @@TDate = " & JMPUB.DateConvert.DtoN(_EDocDate)
        Rquery &= " and @@FDetailCode =  " & _FromDetail & " and @@ToDetailCode =  " & _ToDetail
        Rquery &= " and @@FCostCenter =  " & _FromCost & " and @@ToCostCenter =  " & _ToCost

        Rquery &= " and @@FTotAcCcode =  " & _FromTotal & " and @@TTotAccCode =  " & _ToTotal
        Rquery &= " and @@FAstAcc =  " & _FromAsstant & " and @@TAstAcc =  " & _ToAsstant & " and @@DocType = " & Pub1.SendReportGenerator_DocType


        ' The @@Num1/@@num2 range is fixed at 0 to 999999 and does not depend on any form field.
        Rquery = Rquery & " and @@Num1 = 0 and @@num2 =  999999 "


        ' The True, "" and False arguments are passed unchanged. RunRep is called only after
        ' outcall has given the generator its parameters.
        Call Frep.outcall(520006, True, "گزارش تراز معین", Me, Rquery, True, "", False)
        Frep.RunRep()
    End Sub
    ''' <summary>
    ''' Same parameter set as the assistant report, in a different order, sent as report 520008.
    ''' </summary>
    Private Sub BtnDetailChap_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDetailChap.Click
        Dim Frep As New frmReportGenerator
        Dim Rquery As String
        Rquery = ""

        Rquery = " @@FirstDate = " & JMPUB.DateConvert.DtoN(_SDocDate)
        Rquery &= " and @@FDate = " & JMPUB.DateConvert.DtoN(_SDocDate) & " and @@TDate = " & JMPUB.DateConvert.DtoN(_EDocDate) & " and @@DocType = " & Pub1.SendReportGenerator_DocType
        Rquery &= " and @@FTotAcCcode =  " & _FromTotal & " and @@TTotAccCode =  " & _ToTotal
        Rquery &= " and @@FAstAcc =  " & _FromAsstant & " and @@TAstAcc =  " & _ToAsstant
        Rquery &= " and @@FCostCenter =  " & _FromCost & " and @@ToCostCenter =  " & _ToCost
        Rquery &= " and @@FDetailCode =  " & _FromDetail & " and @@ToDetailCode = " & _ToDetail

        Rquery = Rquery & " and @@Num1 = 0 and @@num2 =  999999 "

        Call Frep.outcall(520008, True, "گزارش تراز تفصیل", Me, Rquery, True, "", False)
        Frep.RunRep()
    End Sub
    ''' <summary>
    ''' Restores the default filter state: the whole financial year up to today, full code ranges at
    ''' every level, and -1 for the system and operation codes.
    ''' </summary>
    Public Sub ResetDef()


        _FinancYear = Trim(Pub1.objYear.Financyear)
        _SDocDate = DateConvert.NtoD((Pub1.objYear.StartDate))
        ' The end date is the current date, unless its numeric form is past the year's EndDate, in
        ' which case the year's end is used instead.
        _EDocDate = IIf(DateConvert.DtoN(Pub1.curDate) <= Pub1.objYear.EndDate, Pub1.curDate, DateConvert.NtoD((Pub1.objYear.EndDate)))

        ssdoctype(0).Checked = True

        _FromAsstant = 1
        ' VB6.Format turns the start code into a zero-padded string. For example, 1 becomes "0001"
        ' here, "001" for the total level and "0000000" for detail from 0.
        _FromAsstant = VB6.Format(_FromAsstant, "0000")

        _ToAsstant = 9999

        _FromTotal = 1
        _FromTotal = VB6.Format(_FromTotal, "000")

        _ToTotal = 999

        _FromDetail = 0
        _FromDetail = VB6.Format(_FromDetail, "0000000")
        _ToDetail = 9999999


        ' The cost-centre defaults come from TmpFcost/TmpTcost instead of constants. The cost
        ' check-box handler restores the same pair.
        _FromCost = TmpFcost
        _FromCost = VB6.Format(_FromCost, "00000")

        _ToCost = TmpTcost

        _SystemID = -1
        _Opcode = -1

        ' Called last, after every range has been reset, so the handler sees the complete default
        ' state.
        Call EDocDate_KeyDown(_EDocDate, New System.Windows.Forms.KeyEventArgs(Keys.Enter))

    End Sub

    Private Sub CmdResetDef_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ResetDef()
    End Sub
    ''' <summary>
    ''' The branch depends on the current range, not on the check state. If the range spans more
    ''' than one code, both bounds become the focused row's AccCode and Sel is set to 1. If the
    ''' bounds are equal, it goes back to 1..999 and Sel is cleared. For example, with "001"..999
    ''' and the focused code 12, both bounds become 12; a second toggle restores "1"..999.
    ''' </summary>
    Private Sub RPCHKTOTAL_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RPCHKTOTAL.CheckedChanged
        If _FromTotal <> _ToTotal Then
            _FromTotal = TotalView.GetFocusedRowCellValue("AccCode")
            _ToTotal = TotalView.GetFocusedRowCellValue("AccCode")

            Call EDocDate_KeyDown(_EDocDate, New System.Windows.Forms.KeyEventArgs(Keys.Enter))
            TotalView.SetFocusedRowCellValue("Sel", 1)
            TotalGrid.Focus()
        Else
            _FromTotal = "1"
            _ToTotal = 999

            Call EDocDate_KeyDown(_EDocDate, New System.Windows.Forms.KeyEventArgs(Keys.Enter))
            TotalView.SetFocusedRowCellValue("Sel", 0)
            TotalGrid.Focus()


        End If
    End Sub

    ''' <summary>
    ''' Same toggle for the assistant level. The full range restored is "1"..9999.
    ''' </summary>
    Private Sub RPCHKAST_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RPCHKAST.CheckStateChanged
        If _FromAsstant <> _ToAsstant Then
            _FromAsstant = AstView.GetFocusedRowCellValue("AccCode")
            _ToAsstant = AstView.GetFocusedRowCellValue("AccCode")

            Call EDocDate_KeyDown(_EDocDate, New System.Windows.Forms.KeyEventArgs(Keys.Enter))
            AstView.SetFocusedRowCellValue("Sel", 1)
            AstGrid.Focus()
        Else
            _FromAsstant = "1"
            _ToAsstant = 9999

            Call EDocDate_KeyDown(_EDocDate, New System.Windows.Forms.KeyEventArgs(Keys.Enter))
            AstView.SetFocusedRowCellValue("Sel", 0)
            AstGrid.Focus()


        End If
    End Sub

    ''' <summary>
    ''' Same toggle for the detail level. The full range restored is "0"..9999999.
    ''' </summary>
    Private Sub RPCHKDET_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RPCHKDET.CheckStateChanged
        If _FromDetail <> _ToDetail Then
            _FromDetail = Detailview.GetFocusedRowCellValue("AccCode")
            _ToDetail = Detailview.GetFocusedRowCellValue("AccCode")

            Call EDocDate_KeyDown(_EDocDate, New System.Windows.Forms.KeyEventArgs(Keys.Enter))
            Detailview.SetFocusedRowCellValue("Sel", 1)
            DetailGrid.Focus()
        Else
            _FromDetail = "0"
            _ToDetail = 9999999


            Call EDocDate_KeyDown(_EDocDate, New System.Windows.Forms.KeyEventArgs(Keys.Enter))
            Detailview.SetFocusedRowCellValue("Sel", 0)
            DetailGrid.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Same toggle for cost centres. Un-narrowing restores the TmpFcost/TmpTcost pair, not fixed
    ''' bounds.
    ''' </summary>
    Private Sub RPCHKCOST_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RPCHKCOST.CheckStateChanged
        If _FromCost <> _ToCost Then
            _FromCost = CostView.GetFocusedRowCellValue("AccCode")
            _ToCost = CostView.GetFocusedRowCellValue("AccCode")

            Call EDocDate_KeyDown(_EDocDate, New System.Windows.Forms.KeyEventArgs(Keys.Enter))
            CostView.SetFocusedRowCellValue("Sel", 1)
            CostGrid.Focus()
        Else
            _FromCost = TmpFcost
            _ToCost = TmpTcost

            Call EDocDate_KeyDown(_EDocDate, New System.Windows.Forms.KeyEventArgs(Keys.Enter))
            CostView.SetFocusedRowCellValue("Sel", 0)
            CostGrid.Focus()

        End If
    End Sub

    ''' <summary>
    ''' Nothing is printed when the grid is missing or empty. The link binds TotalGrid to
    ''' printingSystem1. The heading adds the company name from the first rsConfig row. The footer
    ''' joins the text of the four debit/credit total labels.
    ''' </summary>
    Private Sub BtnTotalChapF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnTotalChapF.Click
        If TotalGrid Is Nothing Then Exit Sub
        If TotalView.RowCount = 0 Then Exit Sub

        Dim link As New DevExpress.XtraPrinting.PrintableComponentLink(printingSystem1) With {.Component = TotalGrid}
        Dim rep As New frmReportsgrid
        rep.OutCall(link, " گزارش تراز کل " + Pub1.rsConfig(0)("companyname"), "   " & "جمع کل :  " & SumDebtPriceTotal.Text & "   " & SumCredPriceTotal.Text & "   " & SumDebtRemainTotal.Text & "   " & SumCredRemainTotal.Text)

    End Sub

    ''' <summary>
    ''' Prints the assistant grid in the same way, with its own heading and total labels.
    ''' </summary>
    Private Sub BtnASTChapF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnASTChapF.Click
        If AstGrid Is Nothing Then Exit Sub
        If AstView.RowCount = 0 Then Exit Sub

        Dim link As New DevExpress.XtraPrinting.PrintableComponentLink(printingSystem1) With {.Component = AstGrid}
        Dim rep As New frmReportsgrid
        rep.OutCall(link, " گزارش تراز معین " + Pub1.rsConfig(0)("companyname"), "   " & "جمع کل :  " & SumDebtPriceAst.Text & "   " & SumCredPriceAst.Text & "   " & SumDebtRemainAst.Text & "   " & SumCredRemainAst.Text)

    End Sub

    ''' <summary>
    ''' Prints the detail grid in the same way, with its own heading and total labels.
    ''' </summary>
    Private Sub BtnDETChapF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDETChapF.Click
        If DetailGrid Is Nothing Then Exit Sub
        If Detailview.RowCount = 0 Then Exit Sub

        Dim link As New DevExpress.XtraPrinting.PrintableComponentLink(printingSystem1) With {.Component = DetailGrid}
        Dim rep As New frmReportsgrid
        rep.OutCall(link, " گزارش تراز تفصیل " + Pub1.rsConfig(0)("companyname"), "   " & "جمع کل :  " & SumDebtPriceDetail.Text & "   " & SumCredPriceDetail.Text & "   " & SumDebtRemainDetail.Text & "   " & SumCredRemainDetail.Text)

    End Sub

    ''' <summary>
    ''' A tab change calls the same Enter-key handler, using the ranges already stored.
    ''' </summary>
    Private Sub C1DockingTab2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C1DockingTab2.SelectedIndexChanged
        Call EDocDate_KeyDown(_EDocDate, New System.Windows.Forms.KeyEventArgs(Keys.Enter))

    End Sub

    Private Sub BtnCostBook_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCostBook.Click
        ' state is set to 2 before the row check, so it changes even when the cost grid is empty
        ' and nothing opens.
        Pub1.state = 2

        If CostView.RowCount <= 0 Then Exit Sub
        Dim FRep As New frmAccObservView
        ' The cost range sent is the focused cost row's code for both bounds, so the ledger
        ' opens for that one cost centre. The other levels keep their current ranges.
        Call FRep.outcall(Me, 4, _FinancYear, _SDocDate, _EDocDate, _FromTotal, _ToTotal, _FromAsstant, _ToAsstant, _FromDetail, _ToDetail, CostView.GetFocusedRowCellValue("AccCode"), CostView.GetFocusedRowCellValue("AccCode"), _SystemID, _Opcode, CostView.GetFocusedRowCellValue("AccDesc"), _docType, "", "", 1, 1, 1)

    End Sub

    ''' <summary>
    ''' Cost-centre report 520010, with the same parameters as the detail report.
    ''' </summary>
    Private Sub BtnCostChap_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCostChap.Click
        Dim Frep As New frmReportGenerator
        Dim Rquery As String
        Rquery = ""

        Rquery = " @@FirstDate = " & JMPUB.DateConvert.DtoN(_SDocDate)
        Rquery &= " and @@FDate = " & JMPUB.DateConvert.DtoN(_SDocDate) & " and @@TDate = " & JMPUB.DateConvert.DtoN(_EDocDate) & " and @@DocType = " & Pub1.SendReportGenerator_DocType
        Rquery &= " and @@FTotAcCcode =  " & _FromTotal & " and @@TTotAccCode =  " & _ToTotal
        Rquery &= " and @@FAstAcc =  " & _FromAsstant & " and @@TAstAcc =  " & _ToAsstant
        Rquery &= " and @@FCostCenter =  " & _FromCost & " and @@ToCostCenter =  " & _ToCost
        Rquery &= " and @@FDetailCode =  " & _FromDetail & " and @@ToDetailCode = " & _ToDetail

        Rquery = Rquery & " and @@Num1 = 0 and @@num2 =  999999 "

        Call Frep.outcall(520010, True, "گزارش تراز مرکز", Me, Rquery, True, "", False)
        Frep.RunRep()
    End Sub

    ''' <summary>
    ''' Prints the cost-centre grid in the same way, with its own heading and total labels.
    ''' </summary>
    Private Sub BtnCSTChapF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCSTChapF.Click
        If CostGrid Is Nothing Then Exit Sub
        If CostView.RowCount = 0 Then Exit Sub

        Dim link As New DevExpress.XtraPrinting.PrintableComponentLink(printingSystem1) With {.Component = CostGrid}
        Dim rep As New frmReportsgrid
        rep.OutCall(link, " گزارش تراز مرکز " + Pub1.rsConfig(0)("companyname"), "   " & "جمع کل :  " & SumDebtPriceCost.Text & "   " & SumCredPriceCost.Text & "   " & SumDebtRemainCost.Text & "   " & SumCredRemainCost.Text)
    End Sub

    Private Sub frmAccOverViewPop_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                ' Escape sets DialogResult to OK, which ends a modal display of the form.
                DialogResult = Windows.Forms.DialogResult.OK
        End Select
    End Sub

    ''' <summary>
    ''' Copies the caller's year, dates and the assistant, detail and cost ranges into the form
    ''' fields. It leaves the total range, the system code and the operation code as they are, and
    ''' it does not refresh anything itself.
    ''' </summary>
    Sub Outcall(ByVal FinacYear As String, ByVal SDocDate As String, ByVal EDocDate As String, ByVal FromAsstant As String, ByVal ToAsstant As String, ByVal FromDetail As String, ByVal ToDetail As String, ByVal FromCost As String, ByVal ToCost As String)
        _FinancYear = FinacYear
        _SDocDate = SDocDate
        _EDocDate = EDocDate

        _FromAsstant = FromAsstant
        _ToAsstant = ToAsstant

        _FromDetail = FromDetail
        _ToDetail = ToDetail

        _FromCost = FromCost
        _ToCost = ToCost

    End Sub


End Class
End Namespace
