Imports JMPUB
Imports InvAcc
Imports Xunit

' Evaluations, their vouchers and the period-end screens of inventory accounting (013_InvAcc) from frmMain's ribbon.
Public Class InvAccCosting3Tests
    ' Prices Cat-1's lines of the seeded receipt and delivery (InvAccCostingTests.Seed) with their shares (60/30/10 of the fee),
    ' as the standard rate (Standard) or the product costing leaves them.
    Private Shared Sub Evaluated(ByVal Cat As Integer, ByVal FirstNo As Integer, ByVal Standard As Boolean)
        InvAccCostingTests.Seed(Cat, FirstNo)
        SQLLib.ExecuteX("Update GoodRecDlv Set MatPrice = Price * 0.6, WagePrice = Price * 0.3, OverPrice = Price * 0.1 Where RDNo Between " & FirstNo & " And " & FirstNo + 1 & " And GoodCode = N'" & Cat & "-1'" &
                        " Delete From INA_StandardFee Where GoodCode Like N'" & Cat & "-%'" &
                        If(Standard, " Insert Into INA_StandardFee (FinancYear, GoodCode, MatShare, WageShare, OverShare, StdMatShare, StdWageShare, StdOverShare) Values (N'1405', N'" & Cat & "-1', 60, 30, 10, 60, 30, 10)", ""))
    End Sub

    ' The standard evaluations without voucher are listed (the receipt not priced is not); the ticked receipt's evaluated line is unpriced
    ' again (its other line and the delivery keep their prices) and it leaves the list.
    <Fact>
    Public Sub StandardEvaluationIsDeleted()
        Ui.Run(Sub() Evaluated(9731, 97301, True))
        InvAccCostingTests.FromRibbon(Of frmDocControl)("حذف ارزيابي هاي استاندارد",
                   Sub(F)
                       F.cmdRemFilter.PerformClick()
                       InvAccCostingTests.Worked(F, F.CmdRet)
                       Assert.True(InvAccCostingTests.Listed(F, 97301) > 0 AndAlso InvAccCostingTests.Listed(F, 97302) > 0)
                       Assert.Equal(-1, InvAccCostingTests.Listed(F, 97303))
                       InvAccCostingTests.Ticked(F, 97301)
                       InvAccCostingTests.Worked(F, F.CmdDocDel)
                       InvAccCostingTests.Worked(F, F.CmdRet)
                       Assert.Equal(-1, InvAccCostingTests.Listed(F, 97301))
                       Assert.True(InvAccCostingTests.Listed(F, 97302) > 0)
                   End Sub)
        Assert.Equal("9731-1: 9731-2:200 9731-1:400", String.Join(" ", SQLLib.SelectX("Select GoodCode, Price From GoodRecDlv Where RDNo Between 97301 And 97302 Order By RDNo, GoodCode").Rows.Cast(Of DataRow).
                     Select(Function(R) R(0) & ":" & R(1).ToString)))
    End Sub

    ' A product's receipt and delivery priced by product costing are listed as process-technology evaluations and get their balanced vouchers.
    <Fact>
    Public Sub ProcessEvaluationsGetTheirVouchers()
        Ui.Run(Sub() Evaluated(9732, 97311, False))
        Try
            InvAccCostingTests.FromRibbon(Of frmDocControl)("صدور اسناد انبار در تكنولوژي فرآيند",
                       Sub(F)
                           F.cmdRemFilter.PerformClick()
                           InvAccCostingTests.Worked(F, F.CmdRet)
                           Assert.Equal(-1, InvAccCostingTests.Listed(F, 97313))
                           F.optDocDateRD.Checked = True
                           InvAccCostingTests.Ticked(F, 97311, 97312)
                           InvAccCostingTests.Worked(F, F.CmdDocIns)
                           InvAccCostingTests.Worked(F, F.CmdRet)
                           Assert.Equal(-1, InvAccCostingTests.Listed(F, 97311))
                       End Sub)
            Assert.Equal("11101:1200/0 11301:0/1200", InvAccCostingTests.Voucher(97311))
            Assert.Equal("11101:0/400 11301:400/0", InvAccCostingTests.Voucher(97312))
        Finally
            InvAccCostingTests.Unissued(97311)
        End Try
    End Sub
End Class
