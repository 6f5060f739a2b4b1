' Loads account balance reports into one of four grid tabs once Enter is pressed and the date and
' range inputs pass their checks. The handler validates the start and end dates, fills blank range
' filters with wide defaults and checks that each from/to pair is in order. It then picks a stored
' procedure by the selected tab of C1DockingTab2 and builds its call text from the same eighteen
' positional arguments, with text filters passed through SqlQuote. The returned DataTable's
' DebtPrice, CredPrice, RemainDebt and RemainCred columns are summed into that tab's footer boxes
' before the table is bound to the tab's grid.
Imports JMPUB.DevTools
Imports JMPUB
Imports JMPUB.DateConvert
Imports JMPUB.SQLLib
Imports JMPUB.Message
Imports C1.Win.C1FlexGrid
Imports System.Data.OleDb
Partial Friend Class frmAccOverView
  Inherits System.Windows.Forms.Form
  
  ''' <summary>
  ''' Work happens only for key code 13 (Enter); other keys go through DevTools.MoveHandleKey alone.
  ''' The nested If chain stops at the first failed check, shows a message and moves focus to the
  ''' offending field, so no query runs until every check passes.
  ''' </summary>
  Private Sub EDocDate_KeyDown(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs)
    Dim KeyCode As Short = eventArgs.KeyCode
    Dim Shift As Short = eventArgs.KeyData \ &H10000

    Dim DFrom, DTo As Integer
    Dim Dkol, Dast, Ddetail, Dcost As DataTable
    Dim HavalehType As Short
    Dim Msg As String
    Dim Drk As DataRow
    ' These totals are locals, so every Enter press starts each sum at zero and nothing carries
    ' over from an earlier reload.
    Dim DTot, Dtod, DTotX, DtodX As Double
    Dim TDAst, TCAst, RDAst, RCAst As Double
    Dim TDDetail, TCDetail, RDDetail, RCDetail As Double
    Dim TDCost, TCCost, RDCost, RCCost As Double

    Dim qry As String

    ' Any runtime error in this handler jumps to ErrHandler, which hides the loading labels and
    ' shows the error text.
    On Error GoTo ErrHandler
    ' Runs for every key, before the Enter test.
    DevTools.MoveHandleKey((KeyCode))

    If KeyCode = 13 Then

      If Len(Trim(SDocDate.Text)) = 0 Then
        Msg = "تاريخ ابتداراواردكنيد"
        JMPUB.Message.Msg(Msg,
                          vbAbortRetryIgnore Or vbYesNo)
        SDocDate.Focus()
      Else
        If Len(EDocDate.Text) = 0 Then
          Msg = "تاريخ انتهاراواردكنيد"
          JMPUB.Message.Msg(Msg,
                            vbAbortRetryIgnore Or vbYesNo)
          EDocDate.Focus()
        Else
          ' A negative result from DtoN is treated as an invalid date. The later DFrom > DTo test
          ' relies on later dates giving larger numbers.
          DFrom = JMPUB.DateConvert.DtoN(SDocDate.Text)
          If DFrom < 0 Then
            Msg = "تاريخ ابتداصحيح نيست"
            JMPUB.Message.Msg(Msg,
                              vbAbortRetryIgnore Or vbYesNo)
            SDocDate.Focus()
          Else
            DTo = JMPUB.DateConvert.DtoN(EDocDate.Text)
            If DTo < 0 Then
              Msg = "تاريخ انتهاصحيح نيست"
              JMPUB.Message.Msg(Msg,
                                vbAbortRetryIgnore Or vbYesNo)
              EDocDate.Focus()
            Else
              If DFrom > DTo Then
                Msg = "تاريخ انتهانبايدازتاريخ ابتداكوچكترباشد"
                JMPUB.Message.Msg(Msg, vbAbortRetryIgnore Or vbYesNo)
                EDocDate.Focus()
              Else
                ' Defaults are written back into the boxes, so they stay visible and are reused on
                ' the next press. For example, a blank ToTotal becomes 999 and is sent as N'999'.
                If Len(Trim(FromAsstant.Text)) = 0 Then FromAsstant.Text = 1
                If Len(Trim(ToAsstant.Text)) = 0 Then ToAsstant.Text = 99999
                If Len(Trim(FromTotal.Text)) = 0 Then FromTotal.Text = 1
                If Len(Trim(ToTotal.Text)) = 0 Then ToTotal.Text = 999
                If Len(Trim(FromDetail.Text)) = 0 Then FromDetail.Text = 0
                If Len(Trim(ToDetail.Text)) = 0 Then ToDetail.Text = 99999999
                ' The cost range defaults to the form's TmpFcost and TmpTcost values rather than
                ' fixed numbers.
                If Len(Trim(FromCost.Text)) = 0 Then FromCost.Text = TmpFcost
                If Len(Trim(ToCost.Text)) = 0 Then ToCost.Text = TmpTcost

                ' A blank combo gets SelectedValue -1, and that value is concatenated unquoted
                ' into the argument list.
                If Len(Trim(SystemID.Text)) = 0 Then SystemID.SelectedValue = -1
                If Len(Trim(Opcode.Text)) = 0 Then Opcode.SelectedValue = -1

                ' Val compares numerically: "10" against "9" gives 10 > 9, where a string compare
                ' would order them the other way. Text that does not start with a number reads as
                ' 0.
                If Val(FromTotal.Text) > Val(ToTotal.Text) Then
                  Msg = "شماره حساب کل ابتدابايدازشماره حساب کل انتها كوچكترباشد"
                  JMPUB.Message.Msg(Msg, vbAbortRetryIgnore Or vbYesNo)
                  FromTotal.Focus()
                  Me.Cursor = Cursors.Default
                ElseIf Val(FromAsstant.Text) > Val(ToAsstant.Text) Then
                  Msg = "شماره حساب معين ابتدابايدازشماره حساب معين انتها كوچكترباشد"
                  JMPUB.Message.Msg(Msg, vbAbortRetryIgnore Or vbYesNo)
                  FromAsstant.Focus()
                  Me.Cursor = Cursors.Default
                ElseIf Val(FromDetail.Text) > Val(ToDetail.Text) Then
                  Msg = "شماره حساب تفصيل ابتدابايد ازشماره حساب تفصيل انتها كوچكترباشد"
                  JMPUB.Message.Msg(Msg, vbAbortRetryIgnore Or vbYesNo)
                  FromDetail.Focus()
                  Me.Cursor = Cursors.Default
                ElseIf Val(FromCost.Text) > Val(ToCost.Text) Then
                  Msg = "شماره مرکز فعالیت ابتدابايد ازشماره مرکز فعالیت انتها كوچكترباشد"
                  JMPUB.Message.Msg(Msg, vbAbortRetryIgnore Or vbYesNo)
                  FromCost.Focus()
                  Me.Cursor = Cursors.Default


                Else


                  ' The first ssdoctype option maps to -1 and any other choice to 0; the value is
                  ' sent as the third argument.
                  If ssdoctype(0).Checked = True Then
                    HavalehType = -1 'سیستمی
                  Else
                    HavalehType = 0 'دستی
                  End If

                  ' Only the selected tab is queried. An index other than 0 to 3 leaves every grid
                  ' and total unchanged.
                  If C1DockingTab2.SelectedIndex = 0 Then

                    ' Showing the label, clearing the grid and calling DoEvents lets the label
                    ' paint and the old rows disappear before the blocking query starts.
                    LblLoadDataKol.Visible = True
                    TotalGrid.DataSource = Nothing
                    Application.DoEvents()
                    ' The argument list is positional and identical in all four branches; only the
                    ' procedure name differs, so any parameter change must be mirrored in each.
                    ' Str puts a leading space before non-negative numbers, which falls harmlessly
                    ' after the name's trailing space.
                    qry = "A_BalTot "
                    qry = qry & Str(DFrom) & " , " & Str(DTo) & " , " & HavalehType & " , "
                    qry = qry & SqlQuote(FromTotal.Text) & " , " & SqlQuote(ToTotal.Text) & " , "
                    qry = qry & SqlQuote(FromAsstant.Text) & " , " & SqlQuote(ToAsstant.Text) & " , "
                    qry = qry & SqlQuote(FromCost.Text) & " , " & SqlQuote(ToCost.Text) & " , "
                    qry = qry & SqlQuote(FromDetail.Text) & " , " & SqlQuote(ToDetail.Text)
                    ' A blank description sends two single quotes, a literal empty string without
                    ' the N prefix. Otherwise the trimmed text goes through SqlQuote.
                    qry = qry & " , " & IIf(Trim(DetailDesc.Text) <> "", SqlQuote(Trim(DetailDesc.Text)), "''") & " , "
                    qry = qry & SystemID.SelectedValue & " , " & Opcode.SelectedValue
                    ' Each check box sends 1 when its CheckState is anything but 0 (checked or
                    ' indeterminate), else 0.
                    qry = qry & " , " & IIf(ChkFirstDoc.CheckState <> 0, 1, 0)
                    qry = qry & " , " & IIf(ChkEndDoc.CheckState <> 0, 1, 0)
                    qry = qry & " , " & IIf(ChkSodZian.CheckState <> 0, 1, 0)
                    qry = qry & " , " & IIf(Trim(ArticleDesc.Text) <> "", SqlQuote(Trim(ArticleDesc.Text)), "''")

                    Dkol = JMPUB.SQLLib.SelectX(qry, Nothing, "", True, 0, 200, False, False, 3600)

                    ' Only this tab reports an empty result. The empty table is still bound below,
                    ' and its footer sums show 0.
                    If Dkol.Rows.Count = 0 Then
                      Msg = "اطلاعات موجود نيست."
                      JMPUB.Message.Msg(Msg, vbOKOnly)
                    End If

                    ' The footers are zeroed and repainted before the loop, then overwritten with
                    ' the formatted sums. FormatNumber with 0 digits rounds to whole numbers.
                    SumDebtPriceTotal.Text = 0
                    SumCredPriceTotal.Text = 0
                    Application.DoEvents()

                    ' Example: two rows with RemainDebt 500 and 0 and RemainCred 0 and 300 give
                    ' DTotX 500 and DtodX 300. The difference of 200 is above 0, so the first
                    ' marker is chosen; equal or larger credit picks the second.
                    For Each Drk In Dkol.Rows
                      DTot += Drk("DebtPrice")
                      Dtod += Drk("CredPrice")
                      DTotX += Drk("RemainDebt")
                      DtodX += Drk("RemainCred")
                    Next
                    SumDebtPriceTotal.Text = FormatNumber(DTot, 0)
                    SumCredPriceTotal.Text = FormatNumber(Dtod, 0)
                    SumDebtRemainTotal.Text = FormatNumber(DTotX, 0)
                    SumCredRemainTotal.Text = FormatNumber(DtodX, 0)

                    If DTotX - DtodX > 0 Then
                      txtrstotal.Text = "بد"
                    Else
                      txtrstotal.Text = "بس"
                    End If


                    ' Binding comes after the totals, and the loading label is hidden last.
                    TotalGrid.DataSource = Dkol

                    LblLoadDataKol.Visible = False

                  ElseIf C1DockingTab2.SelectedIndex = 1 Then

                    LblLoadDataAst.Visible = True
                    AstGrid.DataSource = Nothing
                    Application.DoEvents()


                    ' Same arguments in the same order, sent to A_BalAstShow; results feed AstGrid
                    ' and the Ast footer boxes.
                    qry = "A_BalAstShow "
                    qry = qry & Str(DFrom) & " , " & Str(DTo) & " , " & HavalehType & " , "
                    qry = qry & SqlQuote(FromTotal.Text) & " , " & SqlQuote(ToTotal.Text) & " , "
                    qry = qry & SqlQuote(FromAsstant.Text) & " , " & SqlQuote(ToAsstant.Text) & " , "
                    qry = qry & SqlQuote(FromCost.Text) & " , " & SqlQuote(ToCost.Text) & " , "
                    qry = qry & SqlQuote(FromDetail.Text) & " , " & SqlQuote(ToDetail.Text)
                    qry = qry & " , " & IIf(Trim(DetailDesc.Text) <> "", SqlQuote(Trim(DetailDesc.Text)), "''") & " , "
                    qry = qry & SystemID.SelectedValue & " , " & Opcode.SelectedValue
                    qry = qry & " , " & IIf(ChkFirstDoc.CheckState <> 0, 1, 0)
                    qry = qry & " , " & IIf(ChkEndDoc.CheckState <> 0, 1, 0)
                    qry = qry & " , " & IIf(ChkSodZian.CheckState <> 0, 1, 0)
                    qry = qry & " , " & IIf(Trim(ArticleDesc.Text) <> "", SqlQuote(Trim(ArticleDesc.Text)), "''")

                    Dast = JMPUB.SQLLib.SelectX(qry, Nothing, "", True, 0, 200, False, False, 3600)

                    SumDebtPriceAst.Text = 0
                    SumCredPriceAst.Text = 0
                    Application.DoEvents()

                    For Each Drk In Dast.Rows
                      TDAst += Drk("DebtPrice")
                      TCAst += Drk("CredPrice")
                      RDAst += Drk("RemainDebt")
                      RCAst += Drk("RemainCred")
                    Next
                    SumDebtPriceAst.Text = FormatNumber(TDAst, 0)
                    SumCredPriceAst.Text = FormatNumber(TCAst, 0)
                    SumDebtRemainAst.Text = FormatNumber(RDAst, 0)
                    SumCredRemainAst.Text = FormatNumber(RCAst, 0)

                    ' A remaining debit above remaining credit gives the first marker; a zero
                    ' balance falls to the second.
                    If RDAst - RCAst > 0 Then
                      txtrsast.Text = "بد"
                    Else
                      txtrsast.Text = "بس"
                    End If



                    AstGrid.DataSource = Dast

                    LblLoadDataAst.Visible = False

                  ElseIf C1DockingTab2.SelectedIndex = 2 Then

                    LblLoadDataDet.Visible = True
                    DetailGrid.DataSource = Nothing
                    Application.DoEvents()


                    ' Same arguments, sent to AF25_P1, with results for DetailGrid and the Detail
                    ' footers.
                    qry = "AF25_P1 "
                    qry = qry & Str(DFrom) & " , " & Str(DTo) & " , " & HavalehType & " , "
                    qry = qry & SqlQuote(FromTotal.Text) & " , " & SqlQuote(ToTotal.Text) & " , "
                    qry = qry & SqlQuote(FromAsstant.Text) & " , " & SqlQuote(ToAsstant.Text) & " , "
                    qry = qry & SqlQuote(FromCost.Text) & " , " & SqlQuote(ToCost.Text) & " , "
                    qry = qry & SqlQuote(FromDetail.Text) & " , " & SqlQuote(ToDetail.Text)
                    qry = qry & " , " & IIf(Trim(DetailDesc.Text) <> "", SqlQuote(Trim(DetailDesc.Text)), "''") & " , "
                    qry = qry & SystemID.SelectedValue & " , " & Opcode.SelectedValue
                    qry = qry & " , " & IIf(ChkFirstDoc.CheckState <> 0, 1, 0)
                    qry = qry & " , " & IIf(ChkEndDoc.CheckState <> 0, 1, 0)
                    qry = qry & " , " & IIf(ChkSodZian.CheckState <> 0, 1, 0)
                    qry = qry & " , " & IIf(Trim(ArticleDesc.Text) <> "", SqlQuote(Trim(ArticleDesc.Text)), "''")

                    Ddetail = JMPUB.SQLLib.SelectX(qry, Nothing, "", True, 0, 200, False, False, 3600)

                    SumDebtPriceDetail.Text = 0
                    SumCredPriceDetail.Text = 0
                    Application.DoEvents()

                    For Each Drk In Ddetail.Rows
                      TDDetail += Drk("DebtPrice")
                      TCDetail += Drk("CredPrice")
                      RDDetail += Drk("RemainDebt")
                      RCDetail += Drk("RemainCred")
                    Next
                    SumDebtPriceDetail.Text = FormatNumber(TDDetail, 0)
                    SumCredPriceDetail.Text = FormatNumber(TCDetail, 0)
                    SumDebtRemainDetail.Text = FormatNumber(RDDetail, 0)
                    SumCredRemainDetail.Text = FormatNumber(RCDetail, 0)

                    ' Ties and credit balances both fall to the second marker, as on the other
                    ' tabs.
                    If RDDetail - RCDetail > 0 Then
                      txtrsdetail.Text = "بد"
                    Else
                      txtrsdetail.Text = "بس"
                    End If

                    DetailGrid.DataSource = Ddetail

                    LblLoadDataDet.Visible = False

                  ElseIf C1DockingTab2.SelectedIndex = 3 Then

                    LblLoadDataCost.Visible = True
                    CostGrid.DataSource = Nothing
                    Application.DoEvents()

                    ' Same arguments, sent to AF26_P1, with results for CostGrid and the Cost
                    ' footers.
                    qry = "AF26_P1 "
                    qry = qry & Str(DFrom) & " , " & Str(DTo) & " , " & HavalehType & " , "
                    qry = qry & SqlQuote(FromTotal.Text) & " , " & SqlQuote(ToTotal.Text) & " , "
                    qry = qry & SqlQuote(FromAsstant.Text) & " , " & SqlQuote(ToAsstant.Text) & " , "
                    qry = qry & SqlQuote(FromCost.Text) & " , " & SqlQuote(ToCost.Text) & " , "
                    qry = qry & SqlQuote(FromDetail.Text) & " , " & SqlQuote(ToDetail.Text)
                    qry = qry & " , " & IIf(Trim(DetailDesc.Text) <> "", SqlQuote(Trim(DetailDesc.Text)), "''") & " , "
                    qry = qry & SystemID.SelectedValue & " , " & Opcode.SelectedValue
                    qry = qry & " , " & IIf(ChkFirstDoc.CheckState <> 0, 1, 0)
                    qry = qry & " , " & IIf(ChkEndDoc.CheckState <> 0, 1, 0)
                    qry = qry & " , " & IIf(ChkSodZian.CheckState <> 0, 1, 0)
                    qry = qry & " , " & IIf(Trim(ArticleDesc.Text) <> "", SqlQuote(Trim(ArticleDesc.Text)), "''")

                    Dcost = JMPUB.SQLLib.SelectX(qry, Nothing, "", True, 0, 200, False, False, 3600)


                    SumDebtPriceCost.Text = 0
                    SumCredPriceCost.Text = 0
                    Application.DoEvents()

                    For Each Drk In Dcost.Rows
                      TDCost += Drk("DebtPrice")
                      TCCost += Drk("CredPrice")
                      RDCost += Drk("RemainDebt")
                      RCCost += Drk("RemainCred")
                    Next
                    SumDebtPriceCost.Text = FormatNumber(TDCost, 0)
                    SumCredPriceCost.Text = FormatNumber(TCCost, 0)
                    SumDebtRemainCost.Text = FormatNumber(RDCost, 0)
                    SumCredRemainCost.Text = FormatNumber(RCCost, 0)

                    ' The marker goes to txtrsdcost, following the same rule as the other tabs.
                    If RDCost - RCCost > 0 Then
                      txtrsdcost.Text = "بد"
                    Else
                      txtrsdcost.Text = "بس"
                    End If

                    CostGrid.DataSource = Dcost

                    LblLoadDataCost.Visible = False

                  End If 'If C1DockingTab2.SelectedIndex = 0 Then

                End If  'If Val(FromTotal.Text) > Val(ToTotal.Text) Then
              End If 'If DFrom > DTo Then
            End If 'If DTo < 0 Then
          End If ' If DFrom < 0 Then
        End If ' If Len(EDocDate.Text) = 0 Then
      End If 'If Len(SDocDate.Text) = 0 Then

    End If ' If KeyCode = 13 Then

    ' Exit Sub keeps the normal path from falling into ErrHandler.
    Exit Sub
ErrHandler:
    ' All four labels are hidden because the handler does not record which branch was running. A
    ' grid cleared before the failure stays empty until the next successful load.
    LblLoadDataKol.Visible = False
    LblLoadDataAst.Visible = False
    LblLoadDataDet.Visible = False
    LblLoadDataCost.Visible = False
    Me.Cursor = Cursors.Default
    JMPUB.Message.Msg(Err.Description, vbOKOnly)

  End Sub

  ''' <summary>
  ''' Wraps the value as a Unicode SQL literal and doubles each embedded single quote, so O'Neil
  ''' becomes N'O''Neil'.
  ''' </summary>
  Private Function SqlQuote(ByVal Value As String) As String
    Return "N'" & Replace(Value, "'", "''") & "'"
  End Function
  
End Class
