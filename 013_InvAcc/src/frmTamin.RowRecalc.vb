' Recalculates the pricing columns of a grid row each time an edit to that row is committed in GV.
' When the row above holds the same GoodCode, that neighbour's SaleAmount and JAmount are first
' reset from the edited row's SaleAmountNo and JAmountNo totals, minus the edited row's own
' amounts. The edited row then gets SalePrice and JPrice, a TakhPrice and a MoshPrice, and finally
' BarzPrice, TaxPrice, GhabelPrice and EstemhalPrice. The later steps read columns written by the
' earlier ones. The fee used in each step depends on BuyStatusName, the two type columns and the
' CmbFeeType selection.
Imports System.Data.SqlClient

Partial Public Class frmTamin
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    Private Sub GV_RowUpdated(sender As Object, e As DevExpress.XtraGrid.Views.Base.RowObjectEventArgs) Handles GV.RowUpdated
        If GV.RowCount > 0 Then
            Dim i As Integer = e.RowHandle + 1
            Dim iu As Integer = e.RowHandle - 1

            Dim st As Integer = 0
            Dim ct As Integer = 0

            ' Grid values are converted implicitly to Integer here, so fractional amounts and fees
            ' are rounded to whole numbers before the split below.
            Dim TjA As Integer = GV.GetRowCellValue(e.RowHandle, "SaleAmount")
            Dim ToA As Integer = GV.GetRowCellValue(e.RowHandle, "JAmount")
            Dim TNA As Integer = GV.GetRowCellValue(e.RowHandle, "SaleAmountNo")
            Dim TNJ As Integer = GV.GetRowCellValue(e.RowHandle, "JAmountNo")

            ' Splits the quantity between the two rows: SaleAmountNo 10 with SaleAmount 4 on the
            ' edited row leaves 6 on the row above, so the pair sums to the SaleAmountNo total.
            If GV.GetRowCellValue(iu, "GoodCode") = GV.GetRowCellValue(e.RowHandle, "GoodCode") Then
                GV.SetRowCellValue(iu, "SaleAmount", TNA - TjA)
                GV.SetRowCellValue(iu, "JAmount", TNJ - ToA)
            End If
        End If

        ' When BuyStatusName contains the marker, the sale price is valued at BuyFee. Otherwise
        ' CmbFeeType index 0 picks BuyFee and any other index picks SaleFee. JPrice uses BuyFee in
        ' both branches.
        If GV.GetRowCellValue(e.RowHandle, "BuyStatusName").ToString.Contains("ند") Then
            GV.SetRowCellValue(e.RowHandle, "SalePrice", (GV.GetRowCellValue(e.RowHandle, "SaleAmount") * GV.GetRowCellValue(e.RowHandle, "BuyFee")))
            GV.SetRowCellValue(e.RowHandle, "JPrice", (GV.GetRowCellValue(e.RowHandle, "JAmount") * GV.GetRowCellValue(e.RowHandle, "BuyFee")))
        Else
            ' IIf reads both fee cells before it chooses one, so both columns must be readable.
            GV.SetRowCellValue(e.RowHandle, "SalePrice", (GV.GetRowCellValue(e.RowHandle, "SaleAmount") * IIf(CmbFeeType.SelectedIndex = 0, GV.GetRowCellValue(e.RowHandle, "BuyFee"), GV.GetRowCellValue(e.RowHandle, "SaleFee"))))
            GV.SetRowCellValue(e.RowHandle, "JPrice", (GV.GetRowCellValue(e.RowHandle, "JAmount") * GV.GetRowCellValue(e.RowHandle, "BuyFee")))
        End If
        'ÊÎÝید'
        If GV.GetRowCellValue(e.RowHandle, "PriceTakhType").ToString.Contains("خر") Then
            ' Zero clears the discount. 1 to 100 divides the gross by the value, so 1000 / 20
            ' gives 50. Above 100, the value is subtracted from the gross. A negative value
            ' matches no branch, so TakhPrice keeps its old value.
            If GV.GetRowCellValue(e.RowHandle, "TakhEzaAmount") = 0 Then
                GV.SetRowCellValue(e.RowHandle, "TakhPrice", 0)
            ElseIf GV.GetRowCellValue(e.RowHandle, "TakhEzaAmount") > 0 And GV.GetRowCellValue(e.RowHandle, "TakhEzaAmount") <= 100 Then
                GV.SetRowCellValue(e.RowHandle, "TakhPrice", JMPUB.Tools.NullCheck((((GV.GetRowCellValue(e.RowHandle, "SaleAmount") * GV.GetRowCellValue(e.RowHandle, "BuyFee")) / GV.GetRowCellValue(e.RowHandle, "TakhEzaAmount"))), (0)))
            ElseIf GV.GetRowCellValue(e.RowHandle, "TakhEzaAmount") > 100 Then
                GV.SetRowCellValue(e.RowHandle, "TakhPrice", JMPUB.Tools.NullCheck(((GV.GetRowCellValue(e.RowHandle, "SaleAmount") * GV.GetRowCellValue(e.RowHandle, "BuyFee")) - GV.GetRowCellValue(e.RowHandle, "TakhEzaAmount")), (0)))
            End If
        Else
            ' Applies the same rule as the branch above but values the gross at SaleFee, so
            ' SaleAmount 5 at SaleFee 200 with TakhEzaAmount 300 gives 1000 - 300 = 700.
            If GV.GetRowCellValue(e.RowHandle, "TakhEzaAmount") = 0 Then
                GV.SetRowCellValue(e.RowHandle, "TakhPrice", 0)
            End If
            If GV.GetRowCellValue(e.RowHandle, "TakhEzaAmount") > 0 And GV.GetRowCellValue(e.RowHandle, "TakhEzaAmount") <= 100 Then
                GV.SetRowCellValue(e.RowHandle, "TakhPrice", JMPUB.Tools.NullCheck((((GV.GetRowCellValue(e.RowHandle, "SaleAmount") * GV.GetRowCellValue(e.RowHandle, "SaleFee")) / GV.GetRowCellValue(e.RowHandle, "TakhEzaAmount"))), (0)))
            ElseIf GV.GetRowCellValue(e.RowHandle, "TakhEzaAmount") > 100 Then
                GV.SetRowCellValue(e.RowHandle, "TakhPrice", JMPUB.Tools.NullCheck(((GV.GetRowCellValue(e.RowHandle, "SaleAmount") * GV.GetRowCellValue(e.RowHandle, "SaleFee")) - GV.GetRowCellValue(e.RowHandle, "TakhEzaAmount")), (0)))
            End If
        End If
        'و ÏÑÕد ÊÎÝیÖ'
        If GV.GetRowCellValue(e.RowHandle, "PriceMoshType").ToString.Contains("خر") Then
            ' Zero clears MoshPrice. From 1 to 100 the value is a percentage of the gross, so 1000
            ' at 10 gives 100. Above 100 the gross is divided by the value, so 1000 at 200 gives
            ' 5. A negative value leaves MoshPrice unchanged. Math.Round with no mode given rounds
            ' halves to the nearest even number.
            If GV.GetRowCellValue(e.RowHandle, "MoshPer") = 0 Then
                GV.SetRowCellValue(e.RowHandle, "MoshPrice", 0)
            ElseIf GV.GetRowCellValue(e.RowHandle, "MoshPer") > 0 And GV.GetRowCellValue(e.RowHandle, "MoshPer") <= 100 Then
                GV.SetRowCellValue(e.RowHandle, "MoshPrice", Math.Round(IIf(GV.GetRowCellValue(e.RowHandle, "MoshPer") = 0, 0, ((GV.GetRowCellValue(e.RowHandle, "SaleAmount") * GV.GetRowCellValue(e.RowHandle, "BuyFee")) * (JMPUB.Tools.NullCheck(GV.GetRowCellValue(e.RowHandle, "MoshPer") / 100, (0))))), 0))
            ElseIf GV.GetRowCellValue(e.RowHandle, "MoshPer") > 100 Then
                GV.SetRowCellValue(e.RowHandle, "MoshPrice", Math.Round(IIf(GV.GetRowCellValue(e.RowHandle, "MoshPer") = 0, 0, JMPUB.Tools.NullCheck(((GV.GetRowCellValue(e.RowHandle, "SaleAmount") * GV.GetRowCellValue(e.RowHandle, "BuyFee"))), (0)) / JMPUB.Tools.NullCheck(GV.GetRowCellValue(e.RowHandle, "MoshPer"), (0))), 0))
            End If
        Else
            ' Uses the same rule as the branch above, with SaleFee in place of BuyFee for the
            ' gross.
            If GV.GetRowCellValue(e.RowHandle, "MoshPer") = 0 Then
                GV.SetRowCellValue(e.RowHandle, "MoshPrice", 0)
            ElseIf GV.GetRowCellValue(e.RowHandle, "MoshPer") > 0 And GV.GetRowCellValue(e.RowHandle, "MoshPer") <= 100 Then
                GV.SetRowCellValue(e.RowHandle, "MoshPrice", Math.Round(IIf(GV.GetRowCellValue(e.RowHandle, "MoshPer") = 0, 0, ((GV.GetRowCellValue(e.RowHandle, "SaleAmount") * GV.GetRowCellValue(e.RowHandle, "SaleFee")) * (JMPUB.Tools.NullCheck(GV.GetRowCellValue(e.RowHandle, "MoshPer") / 100, (0))))), 0))
            ElseIf GV.GetRowCellValue(e.RowHandle, "MoshPer") > 100 Then
                GV.SetRowCellValue(e.RowHandle, "MoshPrice", Math.Round(IIf(GV.GetRowCellValue(e.RowHandle, "MoshPer") = 0, 0, JMPUB.Tools.NullCheck(((GV.GetRowCellValue(e.RowHandle, "SaleAmount") * GV.GetRowCellValue(e.RowHandle, "SaleFee"))), (0)) / JMPUB.Tools.NullCheck(GV.GetRowCellValue(e.RowHandle, "MoshPer"), (0))), 0))
            End If
        End If
        ' The net price is SalePrice less both discounts, so 1000 - 50 - 100 = 850. NullCheck is
        ' given 0 as the fallback for each term.
        GV.SetRowCellValue(e.RowHandle, "BarzPrice", Math.Round(JMPUB.Tools.NullCheck(GV.GetRowCellValue(e.RowHandle, "SalePrice"), (0)) - JMPUB.Tools.NullCheck(GV.GetRowCellValue(e.RowHandle, "TakhPrice"), (0)) - JMPUB.Tools.NullCheck(GV.GetRowCellValue(e.RowHandle, "MoshPrice"), (0)), 0))
        ' Recomputes the same net instead of reading BarzPrice, then multiplies it by TaxPer as
        ' stored, with no division by 100, so a TaxPer of 0.1 on 850 gives 85.
        GV.SetRowCellValue(e.RowHandle, "TaxPrice", Math.Round(((JMPUB.Tools.NullCheck(GV.GetRowCellValue(e.RowHandle, "SalePrice"), (0)) - JMPUB.Tools.NullCheck(GV.GetRowCellValue(e.RowHandle, "TakhPrice"), (0))) - JMPUB.Tools.NullCheck(GV.GetRowCellValue(e.RowHandle, "MoshPrice"), (0))) * JMPUB.Tools.NullCheck(GV.GetRowCellValue(e.RowHandle, "TaxPer"), (0)), 0))
        ' Must run after the two lines above because it reads the BarzPrice and TaxPrice they just
        ' wrote: 850 + 85 = 935.
        GV.SetRowCellValue(e.RowHandle, "GhabelPrice", JMPUB.Tools.NullCheck(GV.GetRowCellValue(e.RowHandle, "BarzPrice"), (0)) + JMPUB.Tools.NullCheck(GV.GetRowCellValue(e.RowHandle, "TaxPrice"), (0)))
        ' Uses the gross SalePrice, not the discounted net, times CreditDays, so 1000 over 30 days
        ' gives 30000.
        GV.SetRowCellValue(e.RowHandle, "EstemhalPrice", JMPUB.Tools.NullCheck(GV.GetRowCellValue(e.RowHandle, "SalePrice"), (0)) * JMPUB.Tools.NullCheck(GV.GetRowCellValue(e.RowHandle, "CreditDays"), (0)))
        ' Reloads the view from its data source so the values just written to both rows are shown.
        GV.RefreshData()
    End Sub

End Class
