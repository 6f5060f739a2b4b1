Imports JMPUB
Imports Xunit

' 002_Asset "ورود مشخصات اموال و دارایی" (frmImportData): assets taken in from the warehouse's deliveries.
Public Class AssetImportDataTests
    ' AssetJobs4Tests' asset goods; two computers received, then two deliveries of one each on 013's delivery screen: "ورود اطلاعات حواله های انبار" over
    ' the year lists a unit of each delivery with its number and year, and the second one clicked shows its delivery on the panel; a range before them shows
    ' the screen's "nothing found".
    <Fact>
    Public Sub DeliveriesAreListedAsAssetsToTakeIn()
        Dim Goods As New AssetJobs4Tests
        AssetJobs4Tests.Voucher("رسيد انبار", "96010001", "2", "")
        Dim D = {AssetJobs4Tests.Voucher("حواله انبار", "96010001", "1", ""), AssetJobs4Tests.Voucher("حواله انبار", "96010001", "1", "")}
        AssetJobsTests.Screen("اموال", "ورود مشخصات اموال و دارایی", Sub(F)
            Dim Prop = Function(N As String) F.GetType.GetProperty(N, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance).GetValue(F)
            Dim G = CType(Prop("EqGrid"), DevExpress.XtraGrid.Views.Grid.GridView)
            CType(Prop("DtpToDate"), DevExpress.XtraBars.BarEditItem).EditValue = Pub1.curDate
            Assert.Empty(AssetJobsTests.Shown(Sub() AssetJobsTests.Press(F, "ورود اطلاعات حواله های انبار")))
            Assert.Equal(D.Select(Function(N) "رايانه روميزي 96010001 " & N & " 1405 در حال استفاده").ToArray,
                         Enumerable.Range(0, G.RowCount).Select(Function(R) String.Join(" ", {"mc", "gbbh", "rdnouse", "yearrdnouse", "syqk"}.Select(Function(C) Convert.ToString(G.GetRowCellValue(R, C))))).ToArray)
            G.ClearSelection()
            G.SelectRow(1)
            Members.Invoke(F, "EqGrid_refresh")
            Assert.Equal(D(1) & " 1405", CType(Prop("TxtRdNoUse"), Control).Text & " " & CType(Prop("TxtYearRdNoUse"), Control).Text)
            CType(Prop("DtpFromDate"), DevExpress.XtraBars.BarEditItem).EditValue = "1405/01/01"
            CType(Prop("DtpToDate"), DevExpress.XtraBars.BarEditItem).EditValue = "1405/01/02"
            Assert.Equal({"اطلاعات انبار یافت نشد"}, AssetJobsTests.Shown(Sub() AssetJobsTests.Press(F, "ورود اطلاعات حواله های انبار")))
        End Sub)
    End Sub
End Class
