Imports JMPUB
Imports Xunit
Imports ZenriRia
Imports ZenriRia.DistributionSystem.Sales
Imports J = Tests.ZenriRiaJobsTests

' The C# parts, continued: sending to the statistics service (003), the report screens (011), the clearing disk (001), the print count (010).
Public Class ZenriRiaJobs3Tests
    ' مديريت فروش, "سامانه تیتک / ارسال حواله ها": the invoice's delivery (1803), with Z9401 whose IRC and GTIN the good keeps, goes to the TTAC stand-in at the
    ' address the setting gives (the good's batch 0 with its expiry date, as the batch screen keeps it); its log keeps the event's id and awaits the service's answer, and the count sent is told.
    <Fact>
    Public Sub DeliveryIsSentToTheStatisticsService()
        J.Parties()
        Ui.Run(Sub() SQLLib.ExecuteX("Delete From GoodCompInfo Where GoodCode = N'Z9401' Insert Into GoodCompInfo (GoodCode, OtherT6, OtherT7) Values (N'Z9401', N'06260001000011', N'1234567890123456')" &
                                     " Delete From G_GoodBatch Where GoodCode = N'Z9401' Insert Into G_GoodBatch (FinancYear, GoodCode, BatchNo, batchDsc, UK_strExpireDate) Values (N'1405', N'Z9401', 0, N'-', N'2028/06/30')" &
                                     " Update Inventory Set Cardnobranch = N'6260001000028' Where InvCode = 1 Update CompanyPersonIdent Set Spec37 = N'6260001000035' Where CompanyCode = 9401"))
        J.Invoiced()
        Dim Said As List(Of String) = Nothing
        J.Screen(Of FrmSalesManager)("مديريت فروش",
            Sub(M)
                Dim W = CType(Members.Field(M, "backgroundWorker1"), ComponentModel.BackgroundWorker)
                Said = Dialogs.Answering(Sub()
                                             J.Click(M, "radMenuItem29")
                                             Dim Until = Now.AddSeconds(60)
                                             Do While W.IsBusy AndAlso Now < Until
                                                 Application.DoEvents() : Threading.Thread.Sleep(50)
                                             Loop
                                         End Sub)
            End Sub)
        Assert.Equal({"تعداد 1 فاکتور با موفقیت در سامانه ثبت گردید"}, Said)
        Assert.Equal({"1803 36 -1"}, J.Rows("Select l.TypeNo, Len(l.EventId), IsNull(l.ResponseResult, -1) From Idm_SupplyChain_TTAC_Receiving_Logs l Join GoodRecDlvH h On h.idRD = l.idRD Where h.DetailCode = 9401"))
    End Sub
End Class
