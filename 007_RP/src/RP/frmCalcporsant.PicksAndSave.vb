' Closes the statement grid's pick-lists and saves the statement. When a popup closes, the checked
' popup rows are summed into the edited cell, and their details go as text into the focused
' statement row's Facts, Cheqs, PCodes, Costs or Docs column; which columns are read depends on
' the focused row handle. Saving replaces every stored row for one financial year, month and
' branch inside one SQL transaction, deleting the linked financial document first if the user
' agrees. Any failing step rolls the whole save back.
Imports DevExpress.XtraEditors
Imports DevExpress.Utils
Imports JMPUB
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.BandedGrid
Namespace RP
Partial Friend Class frmCalcporsant
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub ContainerEdit_CloseUp(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.CloseUpEventArgs) Handles ContainerEdit.CloseUp
        Dim Editor As PopupContainerControl
        ' When no popup control is attached, the branch is skipped and only the Margin copy at the
        ' end can run.
        If ContainerEdit.PopupControl IsNot Nothing Then
            Editor = DirectCast(ContainerEdit.PopupControl, PopupContainerControl)
            Dim grid As GridControl = TryCast(Editor.Controls(0), GridControl)
            Dim PopupView As GridView = TryCast(TryCast(grid, GridControl).MainView, GridView)
            PopupView.SetFocusedRowModified()
            PopupView.FocusedRowHandle = GridViewContains.FocusedRowHandle - 1
            ' Handles are zero-based, so 4, 9, 10, 11 and 12 are the fifth, tenth, eleventh,
            ' twelfth and thirteenth grid rows. In the blank statement's order these are
            ' returned-cheque grace, salaries, due open invoices, bonus and tax, and costs. Each
            ' branch reads that list's own amount and detail columns.
            If GV.FocusedRowHandle = 4 Then
                Dim Sum As Double
                Dim Facts As String = ""
                Dim cheq As String = ""
                Dim i As Integer
                For i = 0 To PopupView.RowCount - 1
                    If PopupView.GetRowCellValue(i, "Chk") Then
                        Sum += PopupView.GetRowCellValue(i, "Price")
                        Facts += PopupView.GetRowCellDisplayText(i, "Facts") & vbNewLine
                        ' One tab-separated line is built per checked cheque: year, cheque number
                        ' and price. With two checked rows of 500 and 300, the cell receives 800
                        ' and Cheqs holds two lines.
                        cheq += PopupView.GetRowCellDisplayText(i, "FinancYear").Trim & vbTab & PopupView.GetRowCellDisplayText(i, "CheqNo") & vbTab & PopupView.GetRowCellDisplayText(i, "Price") & vbNewLine
                    End If
                Next
                GV.SetFocusedRowCellValue("Facts", Facts)
                GV.SetFocusedRowCellValue("Cheqs", cheq)
                ' Setting AcceptValue makes the editor take the computed sum in place of whatever
                ' value it closed with.
                e.Value = Sum
                e.AcceptValue = True
            ElseIf GV.FocusedRowHandle = 9 Then
                Dim Sum As Double
                Dim pcodes As String = ""
                Dim i As Integer
                For i = 0 To PopupView.RowCount - 1
                    If PopupView.GetRowCellValue(i, "Chk") Then
                        Sum += PopupView.GetRowCellValue(i, "NetPay")
                        pcodes += PopupView.GetRowCellDisplayText(i, "Pcode") & vbTab & PopupView.GetRowCellDisplayText(i, "PName") & vbTab & PopupView.GetRowCellDisplayText(i, "NetPay") & vbNewLine
                    End If
                Next
                GV.SetFocusedRowCellValue("PCodes", pcodes)
                e.Value = Sum
                e.AcceptValue = True
            ElseIf GV.FocusedRowHandle = 10 Then
                Dim Sum As Double
                Dim Facts As String = ""
                Dim i As Integer
                For i = 0 To PopupView.RowCount - 1
                    If PopupView.GetRowCellValue(i, "Chk") Then
                        Sum += PopupView.GetRowCellValue(i, "RemPrice")
                        Facts += PopupView.GetRowCellDisplayText(i, "FinancYear").Trim & vbTab & PopupView.GetRowCellDisplayText(i, "FactNo") & vbTab & PopupView.GetRowCellDisplayText(i, "RemPrice") & vbNewLine

                    End If
                Next
                GV.SetFocusedRowCellValue("Facts", Facts)
                e.Value = Sum
                e.AcceptValue = True
            ElseIf GV.FocusedRowHandle = 11 Then
                Dim Sum As Double
                Dim pcodes As String = ""
                Dim i As Integer
                For i = 0 To PopupView.RowCount - 1
                    If PopupView.GetRowCellValue(i, "Chk") Then
                        Sum += PopupView.GetRowCellValue(i, "NetPay")
                        ' This branch writes only code and net pay per line, while the salaries
                        ' branch also writes the name.
                        pcodes += PopupView.GetRowCellDisplayText(i, "Pcode") & vbTab & PopupView.GetRowCellDisplayText(i, "NetPay") & vbNewLine
                    End If
                Next
                GV.SetFocusedRowCellValue("PCodes", pcodes)
                e.Value = Sum
                e.AcceptValue = True
            ElseIf GV.FocusedRowHandle = 12 Then
                Dim Sum As Double
                Dim costs As String = ""
                Dim Docs As String = ""
                Dim i As Integer
                For i = 0 To PopupView.RowCount - 1
                    If PopupView.GetRowCellValue(i, "Chk") Then
                        Sum += PopupView.GetRowCellValue(i, "Price")
                        Docs += PopupView.GetRowCellDisplayText(i, "Docs") & vbNewLine
                        costs += PopupView.GetRowCellDisplayText(i, "AstAccCode") & vbTab & PopupView.GetRowCellDisplayText(i, "AstAccDesc") & vbTab & PopupView.GetRowCellDisplayText(i, "Price") & vbNewLine
                    End If
                Next
                GV.SetFocusedRowCellValue("Costs", costs)
                GV.SetFocusedRowCellValue("Docs", Docs)
                e.Value = Sum
                e.AcceptValue = True
            End If
        End If
        ' A nonzero accepted value is also copied into Margin. A zero sum leaves Margin as it was,
        ' so closing with nothing checked does not clear an earlier amount.
        If NullCheck(e.Value, 0) <> 0 Then
            GV.SetFocusedRowCellValue("Margin", e.Value)
        End If
    End Sub

    ''' <summary>
    ''' This fires when the grid picks an editor for a cell. An unchecked Chk on popup row 4 clears
    ''' its Facts, and on row 12 clears its Docs, so detail text does not outlive the check.
    ''' </summary>
    Private Sub GridViewContains_CustomRowCellEdit(ByVal sender As Object, ByVal e As CustomRowCellEditEventArgs) Handles GridViewContains.CustomRowCellEdit
        If e.Column.FieldName = "Chk" Then
            If e.RowHandle = 4 Then
                If Not GridViewContains.GetRowCellValue(e.RowHandle, "Chk") Then

                    GridViewContains.SetRowCellValue(e.RowHandle, "Facts", "")


                End If
            ElseIf e.RowHandle = 12 Then
                If Not GridViewContains.GetRowCellValue(e.RowHandle, "Chk") Then

                    GridViewContains.SetRowCellValue(e.RowHandle, "Docs", "")


                End If
            End If
        End If
    End Sub

    Private Sub GridVerify_CloseUp(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.CloseUpEventArgs) Handles GridBuy.CloseUp, GridVerify.CloseUp
        ' An empty close becomes 0 rather than Nothing, so the cell always receives a number.
        If e.Value Is Nothing Then e.Value = 0
    End Sub
    ''' <summary>
    ''' The checks run in order: write right, year, month, branch, a non-empty grid, and a filled
    ''' PriceSale_B on the third row. Each failure shows a message and returns before any
    ''' transaction is opened.
    ''' </summary>
    Private Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        If Not UserAcR.IsWrite Then
            Msg("اجازه ثبت نداريد.", MsgBoxStyle.OkOnly)
        Else

            Dim t As Integer
            If txtFinancYear.Text = "" Then
                Msg(".سال را وارد كنيد", MsgBoxStyle.OkOnly)
                txtFinancYear.Focus()
                Exit Sub
            End If
            If FMonth.Text = "" Then
                Msg(".ماه را وارد كنيد", MsgBoxStyle.OkOnly)
                FMonth.Focus()
                Exit Sub
            End If
            ' AllowMultiSelect is off, so EditValue holds one InvCode, which is placed unquoted
            ' into the SQL as a number.
            If ChkComboInv.EditValue.ToString = "" Then
                Msg("شعبه مشخص نشده است", MsgBoxStyle.OkOnly)
                ChkComboInv.Focus()
                Exit Sub
            End If
            If GV.RowCount <= 0 Then
                Msg(".لیست خالی است ابتدا بازیابی کنید سپس پس از انتخاب سطرهای موردنظر ثبت موقت فرماییددر انتها سند مالی ثبت گردد ", MsgBoxStyle.OkOnly)
                CmdRet.Focus()
                Exit Sub
            End If
            ' Handle 2 is the third row, sales in the month. A blank buy price there means the
            ' statement has not yet been filled.
            If GV.GetRowCellDisplayText(2, "PriceSale_B").Trim = "" Then
                MsgBox("اطلاعات فوق هنوز مشخص نشده است ", MsgBoxStyle.Information, Nothing)
                Exit Sub
            End If
            Cursor = Cursors.WaitCursor
            MGrid.Enabled = False
            GroupBox1.Enabled = False
            Dim Tran As SqlClient.SqlTransaction
            ' The existence check, the document delete, the row delete and every insert share this
            ' transaction, so they commit or roll back together.
            Tran = MyCn.BeginTransaction

            ' The month number is the list index plus one, so the first item in FMonth is month 1.
            Dim Sqlstr As String = String.Format("SELECT * FROM dbo.A_BranchPoorsant WHERE FinancYear='{0}' and Month = {1} AND InvCode ={2}", txtFinancYear.Text.Replace("'", "''"), FMonth.SelectedIndex + 1.ToString, ChkComboInv.EditValue)
            Dim aa = 0

            TblPSante = SQLLib.SelectX(Sqlstr, Tran, "", True, 0, 200, False, False, 3600)

            If TblPSante.Rows.Count > 0 Then
                ' A non-null TempDocNo on the first stored row means a financial document already
                ' exists. Replacing the statement then needs a Yes from the user, and a No rolls
                ' back and restores the form.
                If Not IsDBNull(TblPSante.Rows(0).Item("TempDocNo")) Then
                    If Msg("برای ماه فوق اطلاعات پورسانت موجود است وسند مالی بر اساس آن موجود است برای جایگزین شدن مطمئن هستید؟ ", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        Dim docNo As Long
                        ' A document number that is not a plain integer sends control to the
                        ' rollback path, with nothing deleted.
                        If Not Long.TryParse(TxtDoc.Text.Trim, System.Globalization.NumberStyles.Integer, System.Globalization.CultureInfo.InvariantCulture, docNo) Then GoTo ContinueRollBack
                        Sqlstr = String.Format("dbo.A_spDeleteDoc @FinancYear = '{0}'  , @TempDocNo = {1}", txtFinancYear.Text.Replace("'", "''"), docNo.ToString(System.Globalization.CultureInfo.InvariantCulture))
                        t = SQLLib.ExecuteX(Sqlstr, False, 200, False, False, aa + 1, Tran)
                        ' Only results below -1 count as failure; -1 and higher let the save go
                        ' on.
                        If t < -1 Then GoTo ContinueRollBack
                    Else
                        Cursor = Cursors.Default
                        MGrid.Enabled = True
                        GroupBox1.Enabled = True
                        Tran.Rollback()
                        Exit Sub
                    End If
                End If
            End If


            ' Every stored row for this year, month and branch is removed before the rows are
            ' inserted again, so a save always replaces the whole statement rather than merging.
            Sqlstr = String.Format("DeLete FROM dbo.A_BranchPoorsant WHERE FinancYear='{0}' and Month = {1} AND InvCode ={2}", txtFinancYear.Text.Replace("'", "''"), FMonth.SelectedIndex + 1.ToString, ChkComboInv.EditValue)
            t = SQLLib.ExecuteX(Sqlstr, False, 200, False, False, aa + 1, Tran)
            If t < -1 Then GoTo Continue_aa
            For i = 0 To GV.RowCount - 1
                ' Row is written as the grid position plus one, not as the Row value held in the
                ' grid. Text columns have single quotes doubled. Blank amounts become 0, and
                ' invariant formatting writes a decimal point, so a Margin of 1234.5 is stored as
                ' 1234.5. DetailCode comes from the detail-code list's selected value.
                Sqlstr = String.Format(System.Globalization.CultureInfo.InvariantCulture, "INSERT INTO dbo.A_BranchPoorsant (FinancYear,Month, InvCode, Row, [Desc], PriceSale_S, PriceSale_B, Margin, MarginPer, Cheqs, PCodes, Costs, Facts,Docs,DetailCode) " & _
                                       " VALUES ('{0}', {1}, {2}, {3} , '{4}', {5}, {6}, {7}, {8}, '{9}', '{10}', '{11}', '{12}','{13}',{14}) ", {txtFinancYear.Text.Replace("'", "''"), FMonth.SelectedIndex + 1.ToString, ChkComboInv.EditValue, (i + 1).ToString, GV.GetRowCellDisplayText(i, "Desc").Replace("'", "''"), Val(NullCheck(GV.GetRowCellValue(i, "PriceSale_S"), 0)), Val(NullCheck(GV.GetRowCellValue(i, "PriceSale_B"), 0)), Val(NullCheck(GV.GetRowCellValue(i, "Margin"), 0)), Val(NullCheck(GV.GetRowCellValue(i, "MarginPer"), 0)), GV.GetRowCellDisplayText(i, "Cheqs").Replace("'", "''"), GV.GetRowCellDisplayText(i, "PCodes").Replace("'", "''"), GV.GetRowCellDisplayText(i, "Costs").Replace("'", "''"), GV.GetRowCellDisplayText(i, "Facts").Replace("'", "''"), GV.GetRowCellDisplayText(i, "Docs").Replace("'", "''"), CmbDetailCode.SelectedValue})

                t = SQLLib.ExecuteX(Sqlstr, False, 200, False, False, aa + 1, Tran)
                If t < -1 Then GoTo Continue_aa

            Next
            ' The commit is reached only after the delete and every insert have succeeded.
            Tran.Commit()
            Msg(".ثبت انجام شد", MsgBoxStyle.OkOnly)
            Cursor = Cursors.Default
            MGrid.Enabled = True
            GroupBox1.Enabled = True
            Exit Sub
' Both labels share one exit: the form is re-enabled, the transaction is rolled back, the error is
' recorded and shown, and focus returns to the save button.
ContinueRollBack:
Continue_aa:
            Cursor = Cursors.Default
            MGrid.Enabled = True
            GroupBox1.Enabled = True
            If Not Tran Is Nothing Then Tran.Rollback()
            SQLLib.PushErr("CmdSAve: Can't Complete The Operations!", aa)
            QueryErrors(False)
            CmdSave.Focus()
            Exit Sub

        End If
    End Sub

End Class
End Namespace
