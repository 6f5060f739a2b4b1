Imports JMPUB
Imports Xunit

' 006_Sale's goods distribution (frmDist, ribbon "فروش" / "توزیع کالا"): the sale invoices of a route and dates listed,
' and the distribution (date, sender, receiver, status) of the chosen ones kept in FactDeliveries.
Public Class SaleDistTests
    ' Invoices 9201-9203 of the current year (9201 sold without a visitor, the others by 9209): 9201 and 9202 on 1405/09/05 for customers on two routes, 9203 a day later.
    Private Shared Sub Invoices()
        Ui.Run(Sub()
                   TestDb.LoggedIn()
                   Dim Y = Pub1.objYear.Financyear, D = DateConvert.DtoN("1405/09/05")
                   SQLLib.ExecuteX("Delete From FactDeliveries Where TypeNo = 12 And idFact Between 9201 And 9203 Delete From Fact Where TypeNo = 12 And FactNo Between 9201 And 9203" &
                                   " Delete From CompanyPersonIdent Where CompanyCode In (9201, 9202) Delete From A_DetailAccIdent Where DetailAccCode In (9201, 9202)" &
                                   " Insert Into A_DetailAccIdent (DetailAccCode, DetailAccDesc) Values (9201, N'مشتري شمال')" &
                                   " Insert Into A_DetailAccIdent (DetailAccCode, DetailAccDesc) Values (9202, N'مشتري جنوب')" &
                                   " Insert Into CompanyPersonIdent (CompanyCode, DistPath) Values (9201, N'مسير شمال')" &
                                   " Insert Into CompanyPersonIdent (CompanyCode, DistPath) Values (9202, N'مسير جنوب')" &
                                   " Insert Into Fact (TypeNo, FinancYear, FactNo, FactDate, StrDate, DetailCode1, DetailCode2, InvCode, FactPrice) Values (12, N'" & Y & "', 9201, " & D & ", N'1405/09/05', 9201, NULL, 1, 100)" &
                                   " Insert Into Fact (TypeNo, FinancYear, FactNo, FactDate, StrDate, DetailCode1, DetailCode2, InvCode, FactPrice) Values (12, N'" & Y & "', 9202, " & D & ", N'1405/09/05', 9202, 9209, 1, 200)" &
                                   " Insert Into Fact (TypeNo, FinancYear, FactNo, FactDate, StrDate, DetailCode1, DetailCode2, InvCode, FactPrice) Values (12, N'" & Y & "', 9203, " & D + 1 & ", N'1405/09/06', 9201, 9209, 1, 300)")
               End Sub)
    End Sub

    ' Fills the filters (dates, invoice range, route) and presses the load button; returns the listed invoices.
    Private Shared Function Load(ByVal D As Sale.frmDist, ByVal Route As String) As String()
        D.StartDate.Text = "1405/09/05" : D.End_Date.Text = "1405/09/05"
        D.txtFNo.Text = "9201" : D.txtTNo.Text = "9203" : D.txtDistway.Text = Route
        Assert.Empty(Dialogs.Answering(Sub() D.cmdLoad.PerformClick()))
        Return Enumerable.Range(0, D.GV.RowCount).Select(Function(I) String.Join(" ", {"FactNo", "DisWay", "strDateDist"}.Select(Function(C) Convert.ToString(D.GV.GetRowCellValue(I, C))))).ToArray
    End Function

    ' The load lists the day's invoices of the route typed (all routes, in route order, when none), with today as the proposed distribution date.
    <Fact>
    Public Sub LoadListsTheInvoicesOfTheRouteAndDates()
        Invoices()
        MainTests.FromRibbon("فروش", "توزیع کالا",
                             Sub(F)
                                 Dim D = CType(F, Sale.frmDist)
                                 Assert.Equal({"9201 مسير شمال " & Pub1.curDate}, Load(D, "شمال"))
                                 Assert.Equal({"9202", "9201"}, Load(D, "").Select(Function(R) R.Split(" "c)(0)).ToArray)
                             End Sub)
    End Sub

    ' Date, sender, receiver and status applied to the chosen invoice are saved as its FactDeliveries row; the other stays undelivered; saved again, it keeps its send time.
    <Fact>
    Public Sub SaveKeepsTheDistributionOfTheChosenInvoices()
        Invoices()
        MainTests.FromRibbon("فروش", "توزیع کالا",
                             Sub(F)
                                 Dim D = CType(F, Sale.frmDist)
                                 Dim R = Array.IndexOf(Load(D, "").Select(Function(L) L.Split(" "c)(0)).ToArray, "9201")
                                 D.GV.SetRowCellValue(R, "Sel", True)
                                 D.CmbStatus.SelectedIndex = -1 : D.CmdStatusApply.PerformClick() ' no status chosen: none applied
                                 Assert.NotEqual("0", Convert.ToString(D.GV.GetRowCellValue(R, "Status")))
                                 D.MskDistDate.Text = "1405/09/07" : D.CmbTahvilD.Text = "راننده الف" : D.CmbTahvilG.Text = "انباردار" : D.CmbStatus.SelectedIndex = 0
                                 Assert.Empty(Dialogs.Answering(Sub()
                                                                    D.CmdDistAply.PerformClick() : D.CmdTahvilD.PerformClick()
                                                                    D.CmdTahvilG.PerformClick() : D.CmdStatusApply.PerformClick()
                                                                End Sub))
                                 Assert.Equal({".ثبت انجام شد"}, Dialogs.Answering(Of Form)(Sub() D.cmdsave.PerformClick(), Sub(E) E.Close()))
                                 Assert.Equal("9201 توزیع شده", D.GV.GetRowCellValue(R, "FactNo") & " " & D.GV.GetRowCellValue(R, "statusDesc"))
                                 ' sent at 8:30: loaded again and saved again, the delivery keeps its send time
                                 SQLLib.ExecuteX("Update FactDeliveries Set TimeSend = N'8:30' Where TypeNo = 12 And idFact = 9201")
                                 R = Array.IndexOf(Load(D, "").Select(Function(L) L.Split(" "c)(0)).ToArray, "9201")
                                 Assert.Equal("8:30", D.GV.GetRowCellValue(R, "TimeSend"))
                                 D.GV.SetRowCellValue(R, "Sel", True)
                                 Assert.Equal({".ثبت انجام شد"}, Dialogs.Answering(Of Form)(Sub() D.cmdsave.PerformClick(), Sub(E) E.Close()))
                             End Sub)
        Dim Rows As DataTable = Nothing
        Ui.Run(Sub() Rows = SQLLib.SelectX("Select idFact, STATUS, dbo.MtoS(StrDate) As D, Sender, receiver, TimeSend From FactDeliveries Where TypeNo = 12 And idFact Between 9201 And 9203"))
        Assert.Equal({"9201 1 1405/09/07 راننده الف انباردار 8:30"}, Rows.Rows.Cast(Of DataRow).Select(Function(R) String.Join(" ", R.ItemArray)).ToArray)
    End Sub

    ' The print previews report 501035 for the listed invoices, with their routes, under the user's name.
    <Fact>
    Public Sub PrintShowsTheListedInvoicesOfReport501035()
        Invoices()
        MainTests.FromRibbon("فروش", "توزیع کالا",
                             Sub(F)
                                 Dim D = CType(F, Sale.frmDist)
                                 Load(D, "")
                                 Assert.Empty(Dialogs.Answering(Sub() D.CmdChap.PerformClick()))
                                 Dim P = Application.OpenForms.Cast(Of Form).Single(Function(O) O.Text.EndsWith("501035.rpt"))
                                 Dim Rows = CType(P.Controls.OfType(Of DataGridView).Single.DataSource, DataTable).Rows.Cast(Of DataRow).Select(Function(R) R("FactNo") & " " & R("DistPath")).ToArray
                                 Dim Info = P.Controls.OfType(Of TextBox).Single.Text
                                 P.Close()
                                 Assert.Equal({"9201 مسير شمال", "9202 مسير جنوب"}, Rows.OrderBy(Function(R) R).ToArray)
                                 Assert.Contains("UserName='" & Pub1.MyUserName & "'", Info)
                             End Sub)
    End Sub

    ' 005_Inv's older copy of the screen (ribbon "انبار"), reached late-bound: the status applied to the chosen invoice is saved, dated today.
    <Fact>
    Public Sub InvCopySavesTheStatusOfTheChosenInvoice()
        Invoices()
        MainTests.FromRibbon("انبار", "توزیع کالا",
                             Sub(D As Object)
                                 D.StartDate.Text = "1405/09/05" : D.End_Date.Text = "1405/09/05" : D.txtFNo.Text = "9201" : D.txtTNo.Text = "9201"
                                 Assert.Empty(Dialogs.Answering(Sub() D.cmdLoad.PerformClick()))
                                 Dim GV As Object = Members.Field(D, "_GV")
                                 Assert.Equal(1, GV.RowCount)
                                 GV.SetRowCellValue(0, "Sel", True)
                                 Members.Field(D, "_CmbStatus").SelectedIndex = 0
                                 Assert.Equal({".ثبت انجام شد"}, Dialogs.Answering(Of Form)(Sub()
                                                                                             Members.Field(D, "_CmdStatusApply").PerformClick()
                                                                                             D.cmdsave.PerformClick()
                                                                                         End Sub, Sub(E) E.Close()))
                             End Sub)
        Ui.Run(Sub() Assert.Equal("1 " & Pub1.curDate, TestDb.Scalar("Select Cast(STATUS As nvarchar(2)) + ' ' + dbo.MtoS(StrDate) From FactDeliveries Where TypeNo = 12 And idFact = 9201")))
    End Sub

    ' The distribution totals (frmDistitems) show the period's trial balance: a voucher of 1405/09/05 debits and credits 500.
    <Fact>
    Public Sub TotalsShowTheTrialBalanceOfTheListedPeriod()
        Invoices()
        ' the voucher typed on 012's "صدور سند" (detail 1001 of the class allowed on 014)
        FreshDbJobs2Tests.WarehousesAllowed()
        MaliJobsTests.FromRibbon("صدور سند", Sub(F)
            Dim A = CType(F, Mali.frmAccDocuments)
            A.TempDocNo.Text = "جديد"
            Assert.Empty(Dialogs.Answering(Sub() Members.Invoke(A.TempDocNo, "OnKeyDown", New KeyEventArgs(Keys.Return))))
            A.SemiDocDate.Text = "1405/09/05" : Members.Invoke(A.SemiDocDate, "OnLeave", EventArgs.Empty)
            A.DocDesc.Text = "توزيع"
            Assert.Empty(Dialogs.Answering(Sub()
                                               BuyConfigJobsTests.Typed(A.fgList, 1, 2, "11101") : BuyConfigJobsTests.Typed(A.fgList, 1, 1, "1001") : BuyConfigJobsTests.Typed(A.fgList, 1, 3, "توزيع") : BuyConfigJobsTests.Typed(A.fgList, 1, 4, "500")
                                               BuyConfigJobsTests.Typed(A.fgList, 2, 2, "61101") : BuyConfigJobsTests.Typed(A.fgList, 2, 1, "1001") : BuyConfigJobsTests.Typed(A.fgList, 2, 5, "500")
                                           End Sub))
            Assert.Equal({".ثبت انجام شد"}, MaliJobsTests.Yes(Sub() A.cmdSave.PerformClick()))
        End Sub)
        MainTests.FromRibbon("فروش", "توزیع کالا",
                             Sub(F)
                                 Dim D = CType(F, Sale.frmDist)
                                 Load(D, "")
                                 Assert.Empty(Dialogs.Answering(Sub() D.cmdshowdist.PerformClick()))
                                 Dim T As Object = Application.OpenForms("frmDistitems")
                                 Try
                                     Members.Invoke(T, "frmTotDocItem_Activated", T, EventArgs.Empty) ' its first activation (Xvfb without a window manager activates none)
                                     Assert.Equal({Tools.LPriceFormat(500), Tools.LPriceFormat(500), "1405/09/05"}, {T.SumDebtor.Text, T.SumCreditor.Text, T.StartDate.Text})
                                 Finally
                                     T.Close()
                                 End Try
                             End Sub)
    End Sub
End Class
