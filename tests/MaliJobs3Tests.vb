Imports JMPUB
Imports InvAcc
Imports Xunit

' 012_Mali's voucher screens over the vouchers that 013 issues for the warehouse documents.
Public Class MaliJobs3Tests
    ' Each line of a voucher grid: account, debit, credit (columns as the screen shows them).
    Private Shared Function Shown(ByVal G As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic, ByVal Acc As Integer, ByVal Debt As Integer, ByVal Cred As Integer) As String()
        Return Enumerable.Range(1, G.Rows - 1).Where(Function(R) G.TextMatrix(R, Acc) <> "").
               Select(Function(R) G.TextMatrix(R, Acc) & " " & Val(G.TextMatrix(R, Debt).Replace(",", "")) & " " & Val(G.TextMatrix(R, Cred).Replace(",", ""))).ToArray()
    End Function

    ' Receipt 1001 x 10 and 1002 x 5 (bought at 100 and 40) and delivery 1001 x 4 and 1002 x 2 entered on their screens, the delivery priced and both
    ' issued on 013's "صدور اسناد انبار"; the receipt's voucher opens on 012's "صدور سند" and from the journal's "مشاهده سند" (007) with its two lines.
    <Fact>
    Public Sub WarehouseVoucherOpensOnTheVoucherScreens()
        ' Category 1's stock and counter accounts typed on "معرفي طبقه".
        MainTests.FromRibbon("حسابداري انبار", "معرفي طبقه", Sub(F)
            Dim C = CType(F, frmCategory), G = C.VSCATEGORY
            Dim R = Enumerable.Range(1, G.Rows - 1).Single(Function(I) G.get_TextMatrix(I, 1) = "1")
            BuyConfigJobsTests.Typed(G, R, 3, "11101") : BuyConfigJobsTests.Typed(G, R, 4, "11301")
            Assert.Contains("تغييرات ذخيره شد", Dialogs.Answering(Sub() C.cmdSave.PerformClick()))
        End Sub)
        For Each Doc In {New String() {"رسيد انبار", "10", "5"}, New String() {"حواله انبار", "4", "2"}}
            MainTests.FromRibbon("حسابداري انبار", Doc(0), Sub(F)
                Dim G = CType(F, frmGoodInOut)
                GoodInOutTests.Shown(Sub() G.cmdNew.PerformClick())
                Assert.Empty(GoodInOutTests.Shown(Sub()
                                                      BuyConfigJobsTests.Typed(G.vsfGoodList, 1, 5, "1001") : BuyConfigJobsTests.Typed(G.vsfGoodList, 1, 13, Doc(1))
                                                      BuyConfigJobsTests.Typed(G.vsfGoodList, 2, 5, "1002") : BuyConfigJobsTests.Typed(G.vsfGoodList, 2, 13, Doc(2))
                                                      G.cmdSave.PerformClick()
                                                  End Sub))
            End Sub)
        Next
        ' SQL: the purchase prices, as the purchase cost evaluation enters them (the receipt screen hides its price column outside project receipts).
        Ui.Run(Sub() SQLLib.ExecuteX("Update GoodRecDlv Set Fee = Case GoodCode When N'1001' Then 100 Else 40 End, Price = Amount * Case GoodCode When N'1001' Then 100 Else 40 End Where RDType = 1"))
        PricingTests.FromRibbon(Of frmCalculatePricing)("قيمت گذاري رسيد و حواله",
                   Sub(D)
                       CObj(D.Controls.Find("ChkComboGood", True)(0)).CheckAll()
                       D.cmdLoadData.PerformClick()
                       Dialogs.Answering(Sub()
                                             D.cmdCalculate.PerformClick()
                                             Do Until D.cmdCalculate.Visible
                                                 Application.DoEvents()
                                             Loop
                                         End Sub)
                   End Sub)
        InvAccCostingTests.FromRibbon(Of frmDocControl)("صدور اسناد انبار",
                   Sub(F)
                       F.cmdRemFilter.PerformClick()
                       InvAccCostingTests.Worked(F, F.CmdRet)
                       InvAccCostingTests.Ticked(F, 1)
                       InvAccCostingTests.Worked(F, F.CmdDocIns)
                   End Sub)
        Dim No = 0
        Ui.Run(Sub() No = CInt(TestDb.Scalar("Select AutoDocNo From GoodRecDlvH Where RDType = 1 And RDNo = 1")))
        Dim Lines = {"11101 1200 0", "11301 0 1200"}
        MaliJobsTests.FromRibbon("صدور سند", Sub(F)
            Dim D = CType(F, Mali.frmAccDocuments)
            D.TempDocNo.Text = CStr(No)
            Assert.Empty(MaliJobsTests.Yes(Sub() Members.Invoke(D.TempDocNo, "OnKeyDown", New KeyEventArgs(Keys.Return))))
            Assert.Equal(Lines, Shown(D.fgList, 2, 4, 5))
        End Sub)
        MaliJobsTests.FromRibbon("مشاهده دفتر روزنامه", Sub(F)
            Dim J = CType(F, Mali.frmObsrvIntDaily)
            J.FinancYear.Text = "1405" : J.SDocDate.Text = Mid(Pub1.curDate, 5) : J.EDocDate.Text = Mid(Pub1.curDate, 5)
            Assert.Empty(MaliJobsTests.Yes(Sub() Members.Invoke(J.EDocDate, "OnKeyDown", New KeyEventArgs(Keys.Return))))
            J.adcIntDailySource.Position = J.adcIntDailySource.Cast(Of Object).ToList.FindIndex(Function(R) CInt(R("DocNo")) = No)
            Assert.Empty(MaliJobsTests.Yes(Sub() J.cmdShowDoc.PerformClick()))
            Dim V = Application.OpenForms.OfType(Of RP.frmDocumentRecodring).Single
            Try
                Assert.Equal(CStr(No), V.TempDocNo.Text)
                Assert.Equal(Lines, Shown(V.fgList, 1, 7, 8))
            Finally
                V.Close()
            End Try
        End Sub)
    End Sub
End Class
