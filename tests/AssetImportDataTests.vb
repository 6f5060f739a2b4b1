Imports JMPUB
Imports Xunit

' 002_Asset "ورود مشخصات اموال و دارایی" (frmImportData): assets taken in from the warehouse's deliveries.
Public Class AssetImportDataTests
    ' AssetJobs4Tests' asset goods; two computers received, then two deliveries of one each on 013's delivery screen: "ورود اطلاعات حواله های انبار" over
    ' the year lists a unit of each delivery with its number and year, and the second one clicked shows its delivery on the panel; a range before them shows
    ' the screen's "nothing found". Both then selected, their goods added as asset names (94010001, next in the asset category, is held by a good of
    ' another category typed on 013's "معرفي كالا", so the name takes 94010002), the panel filled (class, purchase kind, place, custodian, receiver,
    ' price, scrap value, a cost centre: a detail account of class type 4 entered on 013) and applied, the first one's plate typed as 12 (the second keeps 2, a part of it), and saved:
' two assets in use with their delivery, their plates and the values typed (a price above single precision's whole numbers kept to the rial). New plates
' made for both then follow the cost centre's highest stored plate, one each.
    <Fact>
    Public Sub DeliveriesAreListedAsAssetsToTakeIn()
        Dim Goods As New AssetJobs4Tests, Lists As New AssetJobsTests
        Ui.Run(Sub() AssetJobsTests.ClassSeeded("رايانه ها", "روش خط مستقيم (خط مستقيم)", 5, 0))
        FreshDbJobsTests.NewClass(9404, "مراكز هزينه اموال", 4, 9404, "اداره مركزي")
        AssetJobsTests.Screen("اموال", "اطلاعات پایه", Sub(F)
            For Each K In {"1 نقدي", "4 طبقه دوم", "5 آقاي امين", "6 دستگاه"}
                AssetJobsTests.Box(Of DevExpress.XtraEditors.ComboBoxEdit)(F, "TypeCmb").SelectedIndex = CInt(K.Split(" "c)(0))
                AssetJobsTests.Click(F, "BTNAdd")
                AssetJobsTests.Box(Of Control)(F, "TXTName").Text = K.Substring(2)
                Assert.Empty(AssetJobsTests.Shown(Sub() AssetJobsTests.Click(F, "BTNSave")))
            Next
        End Sub)
        GoodInOutTests.Entered("رسيد انبار", "", "96010001", "2")
        Dim D = {GoodInOutTests.Entered("حواله انبار", "", "96010001", "1"), GoodInOutTests.Entered("حواله انبار", "", "96010001", "1")}
        InvAccJobsTests.GoodEntered("94010001", "چاپگر رنگي", 9601)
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
            AssetJobsTests.Press(F, "انتخاب همه")
            Assert.Single(AssetJobsTests.Shown(Sub() AssetJobsTests.Press(F, "افزودن کالاهای انتخاب شده به لیست کالاها")))
            AssetJobsTests.Press(F, "انتخاب همه")
            For Each B In {"cmbZclb رايانه ها", "cmbZjfs نقدي", "cmbSybm اداره مركزي", "cmbCfdd طبقه دوم", "cmbBgry آقاي امين"}
                AssetJobsTests.Box(Of DevExpress.XtraEditors.LookUpEdit)(F, B.Split(" "c)(0)).EditValue = B.Substring(B.IndexOf(" ") + 1)
            Next
            For Each B In {"TxtPerson 1001", "txtdj 18750125", "txtValdispose 1000000"}
                AssetJobsTests.Box(Of Control)(F, B.Split(" "c)(0)).Text = B.Split(" "c)(1)
            Next
            Members.Invoke(F, "TXTPerson_Leave", Nothing, EventArgs.Empty)
            AssetJobsTests.Press(F, "اعمال")
            G.ClearSelection()
            G.SelectRow(0)
            Members.Invoke(F, "EqGrid_refresh")
            AssetJobsTests.Box(Of Control)(F, "txtBH").Text = "12"
            AssetJobsTests.Press(F, "اعمال")
            Dim Said = AssetJobsTests.Shown(Sub() AssetJobsTests.Press(F, "ذخیره اطلاعات دارایی ها"))
            Assert.Equal({"اطلاعات وارد شده صحیح است!", "کلیه اطلاعات منتقل شد"}, {Said.First, Said.Last})
            AssetJobsTests.Press(F, "انتخاب همه")
            Assert.Single(AssetJobsTests.Shown(Sub() AssetJobsTests.Press(F, "ساخت شماره پلاک جدید")))
            Assert.Equal({"13", "14"}, Enumerable.Range(0, G.RowCount).Select(Function(R) Convert.ToString(G.GetRowCellValue(R, "bh"))).ToArray)
        End Sub)
        Dim Day = TestDb.Scalar("Select RDDate From GoodRecDlvH Where RDType = 2 And RDNo = " & D(0)).ToString
        Assert.Equal(D.Select(Function(N) "رايانه روميزي رايانه ها نقدي اداره مركزي در حال استفاده طبقه دوم آقاي امين " & Day & " 18750125 18750125 1001 " & N & " 1405 1000000").ToArray,
                     BuyConfigJobsTests.Rows("Select mc, zclb, zjfs, sybm, syqk, cfdd, bgry, rzrq, dj, zcyz, DetailCode, rdnouse, yearrdnouse, valdispose From As_zcMain Order By rdnouse").Split({" | "}, StringSplitOptions.None))
        Assert.Equal("94010002 رايانه روميزي", BuyConfigJobsTests.Rows("Select GoodCode, GoodName From Good Where CatCode = 9401"))
        Assert.Equal("12 | 2", BuyConfigJobsTests.Rows("Select bh From As_zcMain Order By rdnouse"))
    End Sub
End Class
