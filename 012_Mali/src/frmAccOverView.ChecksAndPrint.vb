' Handles the account overview form's per-level toggles, range-box feedback and printing for four
' balance grids: total, assistant, detail and cost. Each level's check box flips its From/To boxes
' between the focused row's single code and a default full range. It then reruns the query by
' passing a synthetic Enter key to EDocDate_KeyDown, the same call the tab-change handler uses.
' The From/To TextChanged handlers react to those writes, turning a box Bisque with a description
' tooltip from Tools when it leaves its default value. The print buttons hand a grid to
' frmReportsgrid, while the cost buttons open a ledger form or run a parameterised report.
Imports JMPUB
Imports JMPUB.Pub1
Imports JMPUB.DateConvert
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraGrid
Partial Friend Class frmAccOverView
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Toggles the total level between one account and the full range. Different From/To texts mean
    ''' a range is showing, so both become the focused row's AccCode. Equal texts mean a single code
    ''' is showing, so the range resets to 1..999. Writing the boxes fires their TextChanged
    ''' handlers, which recolour them. Sel is written after the refresh, to whichever row has focus
    ''' at that point.
    ''' </summary>
    Private Sub RPCHKTOTAL_CheckStateChanged(sender As Object, e As EventArgs) Handles RPCHKTOTAL.CheckedChanged
        If FromTotal.Text <> ToTotal.Text Then
            FilterPanel.Show()
            FromTotal.Text = TotalView.GetFocusedRowCellValue("AccCode")
            ToTotal.Text = TotalView.GetFocusedRowCellValue("AccCode")
            EDocDate_KeyDown(EDocDate, New KeyEventArgs(Keys.Enter))
            TotalView.SetFocusedRowCellValue("Sel", 1)
            TotalGrid.Focus()
        Else
            FilterPanel.Show()
            FromTotal.Text = "1"
            ' The integer 999 converts to the text "999", which is exactly the default
            ' ToTotal_TextChanged tests for, so the box goes back to white.
            ToTotal.Text = 999
            EDocDate_KeyDown(EDocDate, New KeyEventArgs(Keys.Enter))
            TotalView.SetFocusedRowCellValue("Sel", 0)
            TotalGrid.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Same toggle for the assistant level, with a default range of 1..99999.
    ''' </summary>
    Private Sub RPCHKAST_CheckStateChanged(sender As Object, e As EventArgs) Handles RPCHKAST.CheckStateChanged
        If FromAsstant.Text <> ToAsstant.Text Then
            FilterPanel.Show()
            FromAsstant.Text = AstView.GetFocusedRowCellValue("AccCode")
            ToAsstant.Text = AstView.GetFocusedRowCellValue("AccCode")
            EDocDate_KeyDown(EDocDate, New KeyEventArgs(Keys.Enter))
            AstView.SetFocusedRowCellValue("Sel", 1)
            AstGrid.Focus()
        Else
            FilterPanel.Show()
            FromAsstant.Text = "1"
            ToAsstant.Text = 99999
            EDocDate_KeyDown(EDocDate, New KeyEventArgs(Keys.Enter))
            AstView.SetFocusedRowCellValue("Sel", 0)
            AstGrid.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Same toggle for the detail level, with a default range of 0..99999999. The narrowing branch
    ''' does not call FilterPanel.Show.
    ''' </summary>
    Private Sub RPCHKDET_CheckStateChanged(sender As Object, e As EventArgs) Handles RPCHKDET.CheckStateChanged
        If FromDetail.Text <> ToDetail.Text Then
            FromDetail.Text = Detailview.GetFocusedRowCellValue("AccCode")
            ToDetail.Text = Detailview.GetFocusedRowCellValue("AccCode")
            EDocDate_KeyDown(EDocDate, New KeyEventArgs(Keys.Enter))
            Detailview.SetFocusedRowCellValue("Sel", 1)
            DetailGrid.Focus()
        Else
            FilterPanel.Show()
            FromDetail.Text = "0"
            ToDetail.Text = 99999999
            EDocDate_KeyDown(EDocDate, New KeyEventArgs(Keys.Enter))
            Detailview.SetFocusedRowCellValue("Sel", 0)
            DetailGrid.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Cost toggle. The reset branch restores TmpFcost and TmpTcost rather than fixed numbers, and
    ''' these are also the defaults the cost TextChanged handlers compare against.
    ''' </summary>
    Private Sub RPCHKCOST_CheckStateChanged(sender As Object, e As EventArgs) Handles RPCHKCOST.CheckStateChanged

        If FromCost.Text <> ToCost.Text Then
            FromCost.Text = CostView.GetFocusedRowCellValue("AccCode")
            ToCost.Text = CostView.GetFocusedRowCellValue("AccCode")
            EDocDate_KeyDown(EDocDate, New KeyEventArgs(Keys.Enter))
            CostView.SetFocusedRowCellValue("Sel", 1)
            CostGrid.Focus()
        Else
            FilterPanel.Show()
            FromCost.Text = TmpFcost
            ToCost.Text = TmpTcost
            EDocDate_KeyDown(EDocDate, New KeyEventArgs(Keys.Enter))
            CostView.SetFocusedRowCellValue("Sel", 0)
            CostGrid.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Prints the total grid and does nothing when there is no grid or no rows. A
    ''' PrintableComponentLink on the form's printingSystem1 wraps TotalGrid and goes to
    ''' frmReportsgrid.OutCall. The title is fixed text plus the company name from the first
    ''' rsConfig row, and the footer joins the four total sum boxes with three spaces.
    ''' </summary>
    Private Sub BtnTotalChapF_Click(sender As Object, e As EventArgs) Handles BtnTotalChapF.Click
        If TotalGrid Is Nothing Then Exit Sub
        If TotalView.RowCount = 0 Then Exit Sub
        Dim link As New DevExpress.XtraPrinting.PrintableComponentLink(Me.printingSystem1)


        link.Component = Me.TotalGrid
        Dim saf = New frmReportsgrid
        saf.OutCall(link, " گزارش تراز کل " + rsConfig(0)("companyname"), "   جمع کل :  " & _
                SumDebtPriceTotal.Text & "   " & SumCredPriceTotal.Text & "   " & SumDebtRemainTotal.Text & "   " & SumCredRemainTotal.Text)


    End Sub

    ''' <summary>
    ''' Same print path for the assistant grid and its four sum boxes.
    ''' </summary>
    Private Sub BtnASTChapF_Click(sender As Object, e As EventArgs) Handles BtnASTChapF.Click
        If AstGrid Is Nothing Then Exit Sub
        If AstView.RowCount = 0 Then Exit Sub
        Dim link As New DevExpress.XtraPrinting.PrintableComponentLink(Me.printingSystem1)


        link.Component = Me.AstGrid
        Dim saf = New frmReportsgrid
        saf.OutCall(link, " گزارش تراز معین " + rsConfig(0)("companyname"), "   جمع کل :  " & _
                SumDebtPriceAst.Text & "   " & SumCredPriceAst.Text & "   " & SumDebtRemainAst.Text & "   " & SumCredRemainAst.Text)


    End Sub

    ''' <summary>
    ''' Same print path for the detail grid and its four sum boxes.
    ''' </summary>
    Private Sub BtnDETChapF_Click(sender As Object, e As EventArgs) Handles BtnDETChapF.Click
        If DetailGrid Is Nothing Then Exit Sub
        If Detailview.RowCount = 0 Then Exit Sub
        Dim link As New DevExpress.XtraPrinting.PrintableComponentLink(Me.printingSystem1)


        link.Component = Me.DetailGrid
        Dim saf = New frmReportsgrid
        saf.OutCall(link, " گزارش تراز تفصیل " + rsConfig(0)("companyname"), "   جمع کل :  " & _
                SumDebtPriceDetail.Text & "   " & SumCredPriceDetail.Text & "   " & SumDebtRemainDetail.Text & "   " & SumCredRemainDetail.Text)


    End Sub

    ''' <summary>
    ''' The start values "1" and "001" both mean no lower bound, so the tooltips clear and the box
    ''' turns white. Any other text is looked up with Tools.RetTotAccOver and shown on both the box
    ''' and its label, and a Bisque background marks a narrowed filter. For example, "101" turns
    ''' Bisque and shows that lookup's text.
    ''' </summary>
    Private Sub FromTotal_TextChanged(sender As Object, e As EventArgs) Handles FromTotal.TextChanged
        If FromTotal.Text = "1" Or FromTotal.Text = "001" Then
            ToolTip1.SetToolTip(LblGFTot, Nothing)
            ToolTip1.SetToolTip(FromTotal, Nothing)
            FromTotal.BackColor = Color.White
        Else
            Dim str As String = Tools.RetTotAccOver(FromTotal.Text)
            ToolTip1.SetToolTip(LblGFTot, str)
            ToolTip1.SetToolTip(FromTotal, str)
            FromTotal.BackColor = Color.Bisque

        End If
    End Sub

    ''' <summary>
    ''' Assistant start box: "1" and "000001" count as the default, and any other value takes its
    ''' tooltip from Tools.RetAstAccOver.
    ''' </summary>
    Private Sub FromAsstant_TextChanged(sender As Object, e As EventArgs) Handles FromAsstant.TextChanged
        If FromAsstant.Text = "1" Or FromAsstant.Text = "000001" Then
            ToolTip1.SetToolTip(FromAsstant, Nothing)
            ToolTip1.SetToolTip(LblGFAst, Nothing)
            FromAsstant.BackColor = Color.White
        Else
            Dim str As String = Tools.RetAstAccOver(FromAsstant.Text)
            ToolTip1.SetToolTip(LblGFAst, str)
            ToolTip1.SetToolTip(FromAsstant, str)
            FromAsstant.BackColor = Color.Bisque

        End If
    End Sub

    ''' <summary>
    ''' Detail start box: "0" and "00000000" count as the default, matching the "0" that the detail
    ''' reset writes.
    ''' </summary>
    Private Sub FromDetail_TextChanged(sender As Object, e As EventArgs) Handles FromDetail.TextChanged
        If FromDetail.Text = "00000000" Or FromDetail.Text = "0" Then
            ToolTip1.SetToolTip(LblGFDet, Nothing)
            ToolTip1.SetToolTip(FromDetail, Nothing)
            FromDetail.BackColor = Color.White
        Else
            Dim str As String = Tools.RetDetailAccOver(FromDetail.Text)
            ToolTip1.SetToolTip(LblGFDet, str)
            ToolTip1.SetToolTip(FromDetail, str)
            FromDetail.BackColor = Color.Bisque

        End If
    End Sub

    ''' <summary>
    ''' Cost start box: TmpFcost and "00000000" count as the default. Descriptions come from
    ''' RetDetailAccOver, the same lookup the detail boxes use.
    ''' </summary>
    Private Sub FromCost_TextChanged(sender As Object, e As EventArgs) Handles FromCost.TextChanged

        If FromCost.Text = TmpFcost Or FromCost.Text = "00000000" Then
            ToolTip1.SetToolTip(LblGFCost, Nothing)
            ToolTip1.SetToolTip(FromCost, Nothing)
            FromCost.BackColor = Color.White
        Else
            Dim str As String = Tools.RetDetailAccOver(FromCost.Text)
            ToolTip1.SetToolTip(LblGFCost, str)
            ToolTip1.SetToolTip(FromCost, str)
            FromCost.BackColor = Color.Bisque

        End If
    End Sub

    ''' <summary>
    ''' Only the exact text "999", the value the total reset writes, counts as the default. A padded
    ''' form of it would still turn Bisque.
    ''' </summary>
    Private Sub ToTotal_TextChanged(sender As Object, e As EventArgs) Handles ToTotal.TextChanged
        If ToTotal.Text = "999" Then
            ToolTip1.SetToolTip(LblGTTot, Nothing)
            ToolTip1.SetToolTip(ToTotal, Nothing)
            ToTotal.BackColor = Color.White
        Else
            Dim str As String = Tools.RetTotAccOver(ToTotal.Text)
            ToolTip1.SetToolTip(LblGTTot, str)
            ToolTip1.SetToolTip(ToTotal, str)
            ToTotal.BackColor = Color.Bisque

        End If
    End Sub

    ''' <summary>
    ''' Only "99999", the assistant reset value, counts as the default.
    ''' </summary>
    Private Sub ToAsstant_TextChanged(sender As Object, e As EventArgs) Handles ToAsstant.TextChanged
        If ToAsstant.Text = "99999" Then
            ToolTip1.SetToolTip(LblGTAst, Nothing)
            ToolTip1.SetToolTip(ToAsstant, Nothing)
            ToAsstant.BackColor = Color.White
        Else
            Dim str As String = Tools.RetAstAccOver(ToAsstant.Text)
            ToolTip1.SetToolTip(LblGTAst, str)
            ToolTip1.SetToolTip(ToAsstant, str)
            ToAsstant.BackColor = Color.Bisque

        End If
    End Sub

    ''' <summary>
    ''' Only "99999999", the detail reset value, counts as the default.
    ''' </summary>
    Private Sub ToDetail_TextChanged(sender As Object, e As EventArgs) Handles ToDetail.TextChanged
        If ToDetail.Text = "99999999" Then
            ToolTip1.SetToolTip(LblGTDet, Nothing)
            ToolTip1.SetToolTip(ToDetail, Nothing)
            ToDetail.BackColor = Color.White
        Else
            Dim str As String = Tools.RetDetailAccOver(ToDetail.Text)
            ToolTip1.SetToolTip(LblGTDet, str)
            ToolTip1.SetToolTip(ToDetail, str)
            ToDetail.BackColor = Color.Bisque

        End If
    End Sub

    ''' <summary>
    ''' Only TmpTcost counts as the default. Unlike FromCost, there is no fixed-text alternative.
    ''' </summary>
    Private Sub ToCost_TextChanged(sender As Object, e As EventArgs) Handles ToCost.TextChanged
        If ToCost.Text = TmpTcost Then
            ToolTip1.SetToolTip(LblGTCost, Nothing)
            ToolTip1.SetToolTip(ToCost, Nothing)
            ToCost.BackColor = Color.White
        Else
            Dim str As String = Tools.RetDetailAccOver(ToCost.Text)
            ToolTip1.SetToolTip(LblGTCost, str)
            ToolTip1.SetToolTip(ToCost, str)
            ToCost.BackColor = Color.Bisque

        End If
    End Sub

    ''' <summary>
    ''' Switching tabs reruns the query through the same synthetic Enter on EDocDate that the
    ''' toggles use.
    ''' </summary>
    Private Sub C1DockingTab2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles C1DockingTab2.SelectedIndexChanged
        EDocDate_KeyDown(EDocDate, New KeyEventArgs(Keys.Enter))
    End Sub

    Private Sub BtnCostBook_Click(sender As Object, e As EventArgs) Handles BtnCostBook.Click
        ' The state is set before the row check, so it changes even when the handler exits on an
        ' empty cost grid.
        Pub1.state = 2
        If CostView.RowCount <= 0 Then Exit Sub
        ' Opens the ledger form with this form as owner. It passes the current date, account and
        ' detail ranges, the system and operation selections, and the focused cost row's
        ' description.
        Dim f = New frmAccObservView
        ' Both cost bounds are the focused cost row's code, so the ledger covers that single
        ' cost centre within FromDetail..ToDetail. The document-type flag is -1 or 0, and the three
        ' check boxes are passed as 1 or 0 Shorts.
        f.outcall(Me, 4, FinancYear.Text, SDocDate.Text, EDocDate.Text, FromTotal.Text, ToTotal.Text, _
                  FromAsstant.Text, ToAsstant.Text, _
                  FromDetail.Text, ToDetail.Text, CostView.GetFocusedRowCellValue("AccCode"), CostView.GetFocusedRowCellValue("AccCode"), CStr(SystemID.SelectedValue), CStr(Opcode.SelectedValue), _
                  CostView.GetFocusedRowCellValue("AccDesc"), CShort(IIf(_ssdoctype_0.Checked, -1, 0)), ArticleDesc.Text, DetailDesc.Text, _
                  CShort(IIf(ChkSodZian.CheckState = CheckState.Checked, 1, 0)), CShort(IIf(ChkFirstDoc.CheckState = CheckState.Checked, 1, 0)), _
                  CShort(IIf(ChkEndDoc.CheckState = CheckState.Checked, 1, 0)))
    End Sub

    Private Sub BtnCostChap_Click(sender As Object, e As EventArgs) Handles BtnCostChap.Click
        Dim f = New frmReportGenerator
        Dim Cond1 As String

        Cond1 = ""

        Cond1 = " @@FirstDate = " & DtoN(SDocDate.Text)
        Cond1 = Cond1 & " and @@FDate = " & DtoN(SDocDate.Text) & " and @@TDate = " & DtoN(EDocDate.Text) & " and @@DocType = " & CInt(SendReportGenerator_DocType)
        Cond1 = Cond1 & " and @@FTotAcCcode =  " & FromTotal.Text & " and @@TTotAccCode =  " & ToTotal.Text
        Cond1 = Cond1 & " and @@FAstAcc =  " & FromAsstant.Text & " and @@TAstAcc =  " & ToAsstant.Text
        Cond1 = Cond1 & " and @@FCostCenter =  " & FromCost.Text & " and @@ToCostCenter =  " & ToCost.Text
        Cond1 = Cond1 & " and @@FDetailCode =  " & FromDetail.Text & " and @@ToDetailCode = " & ToDetail.Text
        ' Num1 and num2 are always the fixed span 0..99999999 and are not read from any box.
        Cond1 = Cond1 & " and @@Num1 = 0 and @@num2 =  99999999 "

        ' outcall receives the report number, the title, this form as owner and the condition
        ' string. RunRep is called only after that to produce the report.
        f.outcall(520010, True, "گزارش تراز مرکز فعالیت", Me, Cond1, True, "", False)
        f.RunRep()
    End Sub

    ''' <summary>
    ''' Same print path as the other levels, for the cost grid and its four sum boxes.
    ''' </summary>
    Private Sub BtnCSTChapF_Click(sender As Object, e As EventArgs) Handles BtnCSTChapF.Click
        If CostGrid Is Nothing Then Exit Sub
        If CostView.RowCount = 0 Then Exit Sub
        Dim link As New DevExpress.XtraPrinting.PrintableComponentLink(Me.printingSystem1)


        link.Component = Me.CostGrid
        Dim saf = New frmReportsgrid
        saf.OutCall(link, " گزارش تراز مرکز فعالیت " + rsConfig(0)("companyname"), "   جمع کل :  " & _
                SumDebtPriceCost.Text & "   " & SumCredPriceCost.Text & "   " & SumDebtRemainCost.Text & "   " & SumCredRemainCost.Text)

    End Sub
End Class
