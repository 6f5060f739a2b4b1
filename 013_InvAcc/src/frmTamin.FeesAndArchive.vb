' Handles fee and amount recalculation for rows of the GV grid view, and exports archived
' repayment rows to an Excel file. A value change in the grid's combo editor recomputes
' SaleAmount, JPrice and SalePrice for the focused row, choosing buy or sale fee from CmbFeeType.
' CustomRowCellEdit resets negative amounts to zero. CmdApplyFeeTakh then walks every row and
' derives TakhPrice, MoshPrice, BarzPrice, TaxPrice, GhabelPrice and EstemhalPrice, so it relies
' on SalePrice already being filled. CmdExpArch loads the archive for the chosen year, month and
' company into GridArch and writes that grid to xlsx.
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports Telerik.WinControls.UI
Imports JMPUB
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraEditors
Imports System.Linq
Partial Public Class frmTamin
    Inherits C1.Win.C1Ribbon.C1RibbonForm


    Private Sub RepositoryItemComboBox2_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RepositoryItemComboBox2.SelectedValueChanged
        ' Skips the work when no loaded row has focus.
        If GV.IsFocusedRowLoaded Then

            ' When AwardStatus is "ندارد", JAmount is added to SaleAmount, otherwise it is
            ' subtracted. With SaleAmount 10 and JAmount 3 this gives 13 or 7.
            GV.SetFocusedRowCellValue("SaleAmount", IIf(GV.GetFocusedRowCellValue("AwardStatus").ToString = "ندارد", GV.GetFocusedRowCellValue("SaleAmount") + NullCheck(GV.GetFocusedRowCellValue("JAmount"), 0), GV.GetFocusedRowCellValue("SaleAmount") - NullCheck(GV.GetFocusedRowCellValue("JAmount"), 0)))
            ' CmbFeeType index 0 selects BuyFee, any other index selects SaleFee. With BuyFee 500
            ' and JAmount 3, JPrice is 1500.
            GV.SetFocusedRowCellValue("JPrice", IIf(CmbFeeType.SelectedIndex = 0, GV.GetFocusedRowCellValue("BuyFee"), GV.GetFocusedRowCellValue("SaleFee")) * NullCheck(GV.GetFocusedRowCellValue("JAmount"), 0))
            GV.SetFocusedRowCellValue("SalePrice", IIf(CmbFeeType.SelectedIndex = 0, NullCheck(GV.GetFocusedRowCellValue("BuyFee"), 0), NullCheck(GV.GetFocusedRowCellValue("SaleFee"), 0)) * NullCheck(GV.GetFocusedRowCellValue("SaleAmount"), 0))
        End If

    End Sub
    Private Sub GV_CustomRowCellEdit(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.CustomRowCellEditEventArgs) Handles GV.CustomRowCellEdit
        ' Runs when the grid asks for a cell editor. It clamps the stored value instead of
        ' choosing an editor.
        If GV.RowCount > 0 Then
            If e.Column.FieldName = "SaleAmount" Then
                If Not IsDBNull(GV.GetRowCellValue(e.RowHandle, "SaleAmount")) Then
                    ' A SaleAmount of zero or less is written back as 0.
                    If GV.GetRowCellValue(e.RowHandle, "SaleAmount") <= 0 Then
                        GV.SetRowCellValue(e.RowHandle, "SaleAmount", 0)
                    End If
                End If
            End If
            If e.Column.FieldName = "JAmount" Then
                If Not IsDBNull(GV.GetRowCellValue(e.RowHandle, "JAmount")) Then
                    ' Only JAmount values below zero are reset. Zero is kept.
                    If Val(GV.GetRowCellValue(e.RowHandle, "JAmount")) < 0 Then
                        GV.SetRowCellValue(e.RowHandle, "JAmount", 0)
                    End If
                End If
            End If

        End If
    End Sub
    Private Sub CmdApplyFeeTakh_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdApplyFeeTakh.Click
        If GV.RowCount > 0 Then

            For i = 0 To GV.RowCount - 1
                ' Both fee-type columns take the same value from CmbTakhFeeType, so the branches
                ' below follow that combo's text.
                GV.SetRowCellValue(i, "PriceTakhType", IIf(CmbTakhFeeType.Text.Contains("خر"), "فی خرید", "فی فروش"))
                GV.SetRowCellValue(i, "PriceMoshType", IIf(CmbTakhFeeType.Text.Contains("خر"), "فی خرید", "فی فروش"))
                If GV.GetRowCellValue(i, "PriceTakhType").ToString.Contains("خر") Then
                    ' A TakhEzaAmount strictly between 0 and 100 is a percentage. For example, 10%
                    ' of SaleAmount 20 at BuyFee 1000 gives 2000.
                    If GV.GetRowCellValue(i, "TakhEzaAmount") > 0 And GV.GetRowCellValue(i, "TakhEzaAmount") < 100 Then
                        GV.SetRowCellValue(i, "TakhPrice", NullCheck(((GV.GetRowCellValue(i, "TakhEzaAmount") / 100) * GV.GetRowCellValue(i, "SaleAmount")) * GV.GetRowCellValue(i, "BuyFee"), 0))
                    ElseIf GV.GetRowCellValue(i, "TakhEzaAmount") > 100 Then
                        ' A TakhEzaAmount above 100 is a fixed sum: 20 × 1000 − 5000 gives 15000.
                        ' When the value is 0, 100 or negative, TakhPrice is left as it was.
                        GV.SetRowCellValue(i, "TakhPrice", NullCheck(GV.GetRowCellValue(i, "SaleAmount") * GV.GetRowCellValue(i, "BuyFee") - GV.GetRowCellValue(i, "TakhEzaAmount"), 0))
                    End If

                Else
                    If GV.GetRowCellValue(i, "TakhEzaAmount") > 0 And GV.GetRowCellValue(i, "TakhEzaAmount") < 100 Then
                        GV.SetRowCellValue(i, "TakhPrice", NullCheck(((GV.GetRowCellValue(i, "TakhEzaAmount") / 100) * GV.GetRowCellValue(i, "SaleAmount")) * GV.GetRowCellValue(i, "SaleFee"), 0))
                    ElseIf GV.GetRowCellValue(i, "TakhEzaAmount") > 100 Then
                        GV.SetRowCellValue(i, "TakhPrice", NullCheck(GV.GetRowCellValue(i, "SaleAmount") * GV.GetRowCellValue(i, "SaleFee") - GV.GetRowCellValue(i, "TakhEzaAmount"), 0))
                    End If

                End If
                If GV.GetRowCellValue(i, "PriceMoshType").ToString.Contains("خر") Then
                    ' A MoshPer from 0 to 99 is a percentage, and 0 gives 0. For example, 5 gives
                    ' 20 × 1000 × 0.05 = 1000.
                    If GV.GetRowCellValue(i, "MoshPer") > -1 And GV.GetRowCellValue(i, "MoshPer") < 100 Then
                        GV.SetRowCellValue(i, "MoshPrice", IIf(GV.GetRowCellValue(i, "MoshPer") = 0, 0, (GV.GetRowCellValue(i, "SaleAmount") * GV.GetRowCellValue(i, "BuyFee")) * NullCheck(GV.GetRowCellValue(i, "MoshPer") / 100, 0)))
                    Else
                        ' Any other MoshPer is used as a divisor. For example, 200 gives 20000 /
                        ' 200 = 100.
                        GV.SetRowCellValue(i, "MoshPrice", IIf(GV.GetRowCellValue(i, "MoshPer") = 0, 0, NullCheck((GV.GetRowCellValue(i, "SaleAmount") * GV.GetRowCellValue(i, "BuyFee")) / GV.GetRowCellValue(i, "MoshPer"), 0)))

                    End If


                Else
                    If GV.GetRowCellValue(i, "MoshPer") > -1 And GV.GetRowCellValue(i, "MoshPer") < 100 Then
                        GV.SetRowCellValue(i, "MoshPrice", IIf(GV.GetRowCellValue(i, "MoshPer") = 0, 0, (GV.GetRowCellValue(i, "SaleAmount") * GV.GetRowCellValue(i, "SaleFee")) * NullCheck(GV.GetRowCellValue(i, "MoshPer") / 100, 0)))
                    Else
                        GV.SetRowCellValue(i, "MoshPrice", IIf(GV.GetRowCellValue(i, "MoshPer") = 0, 0, NullCheck((GV.GetRowCellValue(i, "SaleAmount") * GV.GetRowCellValue(i, "SaleFee")) / GV.GetRowCellValue(i, "MoshPer"), 0)))

                    End If


                End If
                ' The deductions are subtracted from SalePrice and the result is rounded. With the
                ' figures above, 20000 − 2000 − 1000 = 17000.
                GV.SetRowCellValue(i, "BarzPrice", Math.Round(NullCheck(GV.GetRowCellValue(i, "SalePrice"), 0) - NullCheck(GV.GetRowCellValue(i, "TakhPrice"), 0) - NullCheck(GV.GetRowCellValue(i, "MoshPrice"), 0), 0))
                ' Recomputes the unrounded difference rather than reading BarzPrice. TaxPer is
                ' used directly as a multiplier, so 0.09 gives 1530.
                GV.SetRowCellValue(i, "TaxPrice", Math.Round((NullCheck(GV.GetRowCellValue(i, "SalePrice"), 0) - NullCheck(GV.GetRowCellValue(i, "TakhPrice"), 0) - NullCheck(GV.GetRowCellValue(i, "MoshPrice"), 0)) * NullCheck(GV.GetRowCellValue(i, "TaxPer"), 0), 0))
                ' Reads the BarzPrice and TaxPrice written just above, so those two lines must run
                ' first. With the figures above the result is 18530.
                GV.SetRowCellValue(i, "GhabelPrice", NullCheck(GV.GetRowCellValue(i, "BarzPrice"), 0) + NullCheck(GV.GetRowCellValue(i, "TaxPrice"), 0))
                ' SalePrice times CreditDays. For example, 20000 × 30 gives 600000.
                GV.SetRowCellValue(i, "EstemhalPrice", NullCheck(GV.GetRowCellValue(i, "SalePrice"), 0) * NullCheck(GV.GetRowCellValue(i, "CreditDays"), 0))


            Next

        End If
    End Sub



    Private Sub CmdExpArch_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles CmdExpArch.Click
        On Error GoTo Err_Handler
        Dim ErrNum As Integer

        Dim SFD As New SaveFileDialog()
        Dim Cmd As String
        Dim DT As DataTable
        Dim f As String = ""


        ' Single quotes in the year are doubled. The month is the combo index plus one, so index 0
        ' queries month 1.
        Cmd = String.Format("SELECT P.* ,G.GoodName,G.GName,G.CountUnit FROM dbo.z_Arch_B_BuzPardakht P inner Join GoodV G on P.GoodCode= G.GoodCode WHERE FinancYear='{0}' and Month = {1} AND P.GID ={2} order by P.GoodCode,P.todate", txtFinancyear.Text.Replace("'", "''"), (CMbMonth.SelectedIndex + 1).ToString, CmbCompany.SelectedValue)

        DT = JMPUB.SQLLib.SelectX(Cmd, Nothing, "", True, 0, 200, False, False, 3600)

        If DT.Rows.Count > 0 Then

            ' PopulateColumns rebuilds GvArch's columns from whatever fields the query returned.
            ' The export then writes those columns.
            GridArch.DataSource = DT
            GvArch.PopulateColumns()
        Else

            ' With no archive rows the user only sees a message. The dialog is disposed and
            ' nothing is saved.
            Call Msg("برای ماه فوق اطلاعات آرشیو  بازپرداخت موجود نیست  ", MsgBoxStyle.OkOnly)
            SFD.Dispose()
            Exit Sub
        End If


        SFD.Filter = "Excel files (*.xlsx)|*.xlsx"
        SFD.Title = "ذخیره فایل اکسل"
        SFD.DefaultExt = "xlsx"
        SFD.OverwritePrompt = True
        SFD.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
        SFD.RestoreDirectory = True
        ' Cancelling the dialog writes no file.
        If SFD.ShowDialog() = DialogResult.OK Then

            f = SFD.FileName
            Dim options = New DevExpress.XtraPrinting.XlsxExportOptions()
            options.RightToLeftDocument = True
            options.SheetName = "TaminDocsArch"
            options.FitToPrintedPageWidth = True
            ' The sheet is right-to-left and named TaminDocsArch. The whole grid goes into a
            ' single xlsx file, laid out page by page.
            options.ExportMode = DevExpress.XtraPrinting.XlsxExportMode.SingleFilePageByPage

            GridArch.ExportToXlsx(f, options)

        End If
        SFD.Dispose()
        Exit Sub

Err_Handler:

        ' The error is first checked by CheckAdoErr and then by CheckVBErr. Only when neither
        ' handles it is a generic error pushed.
        If Not SQLLib.CheckAdoErr(Err, ErrNum, False) Then
            If Not SQLLib.CheckVBErr(ErrNum) Then
                Call SQLLib.PushErr("CmdSave: Unknown Error! ", ErrNum)
            End If
        End If
        Call DevTools.QueryErrors(False)
        ' The cursor is restored after the queued errors are reported.
        Me.Cursor = Cursors.Default
    End Sub
End Class
