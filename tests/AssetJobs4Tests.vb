Imports JMPUB
Imports Xunit

' 002_Asset ("اموال"), further jobs: assets taken in from the warehouse's receipts and deliveries (FrmImportRec, FrmImportDlv) and from a sheet (FrmImport).
Public Class AssetJobs4Tests
    ' Goods of a category of the class the import screens list as asset names (013 frmCategory).
    Public Sub New()
        Ui.Run(Sub()
                   TestDb.LoggedIn()
                   SQLLib.ExecuteX("Insert Into GoodCategory (CatCode, CatName, CatclassCode) Select 9601, N'تجهيزات آزمون', 2 Where Not Exists (Select 1 From GoodCategory Where CatCode = 9601)" &
                                   " Insert Into Good (GoodCode, GoodName, CountUnit, CatCode) Select N'96010001', N'رايانه روميزي', N'دستگاه', 9601 Where Not Exists (Select 1 From Good Where GoodCode = N'96010001')" &
                                   " Insert Into Good (GoodCode, GoodName, CountUnit, CatCode) Select N'96010002', N'چاپگر ليزري', N'دستگاه', 9601 Where Not Exists (Select 1 From Good Where GoodCode = N'96010002')" &
                                   " Delete From As_zcMain")
               End Sub)
    End Sub

    ' Clicks the ribbon button of the screen's field Name.
    Private Shared Sub Tlb(ByVal F As Form, ByVal Name As String)
        CType(F.GetType.GetField("_" & Name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(F), C1.Win.C1Ribbon.RibbonButton).PerformClick()
    End Sub

    Private Shared Function Rows(ByVal Sql As String) As String
        Return BuyConfigJobsTests.Rows(Sql)
    End Function

    ' A receipt of two computers priced and a printer not priced yet (no purchase invoice) is listed on the receipts' import screen, one row per unit
    ' on the next plates; all three moved to the destination (the columns it lacks hidden) and taken in: the computers become assets in the warehouse, the printer (pink) is not saved.
    ' Loaded again, only the printer is left.
    <Fact>
    Public Sub ReceiptUnitsAreTakenInAsAssetsOnNewPlates()
        Dim RNo = GoodInOutTests.Entered("رسيد انبار", "", "96010001", "2", "96010002", "1")
        Assert.Equal("96010001 2 | 96010002 1", Rows("Select GoodCode, Amount From GoodRecDlv Where RDType = 1 And FinancYear = N'1405' And RDNo = " & RNo & " Order By ItemRow"))
        ' the computers' line priced as their purchase invoice prices it
        Ui.Run(Sub() SQLLib.ExecuteX("Update GoodRecDlv Set Fee = 15000000, Price = 30000000 Where RDType = 1 And FinancYear = N'1405' And RDNo = " & RNo & " And GoodCode = N'96010001'"))
        AssetJobsTests.Screen("اموال", "دریافت از انبار", Sub(F)
            Dim Src = AssetJobsTests.Box(Of C1.Win.C1FlexGrid.Classic.C1FlexGridClassic)(F, "FlxScr")
            Dim Dst = AssetJobsTests.Box(Of C1.Win.C1FlexGrid.C1FlexGrid)(F, "FlxDst")
            Dim Kind = CType(F.GetType.GetField("_RCmbInvType", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(F), C1.Win.C1Ribbon.RibbonComboBox)
            Kind.SelectedIndex = 0
            Assert.Empty(AssetJobsTests.Shown(Sub() Tlb(F, "TlbInvImport")))
            Dim Listed = Function() Enumerable.Range(0, Src.Rows).Select(Function(R) String.Join(" ", {1, 2, 5, 12, 16, 19, 29}.Select(Function(C) Src.get_TextMatrix(R, C)))).ToArray
            Assert.Equal({"1 رايانه روميزي 96010001 انبار 1 15000000 " & RNo, "2 رايانه روميزي 96010001 انبار 1 15000000 " & RNo, "3 چاپگر ليزري 96010002 انبار 1 0 " & RNo}, Listed())
            ' the five columns frmImportData reads (use voucher, receiver, scrap value), which the destination lacks, hidden with Ctrl+D
            For C = Src.Cols - 5 To Src.Cols - 1
                Src.Col = C
                Members.Invoke(Src, "OnKeyDown", New KeyEventArgs(Keys.Control Or Keys.D))
            Next
            Src.Select(0, 1, Src.Rows - 1, Src.Cols - 1, True)
            Assert.Empty(AssetJobsTests.Shown(Sub() Tlb(F, "TlbValid")))
            Assert.Equal({"1", "2", "3"}, Enumerable.Range(1, Dst.Rows.Count - 1).Select(Function(R) CStr(Dst(R, 1))).ToArray)
            Assert.Equal(Color.Pink, Dst.Rows(3).Style.BackColor)
            Assert.Equal({"کاربر محترم", "پلاک گذاری"}, AssetJobsTests.Shown(Sub() Tlb(F, "TlbImport")).Select(Function(T) String.Join(" ", T.Trim.Split(" "c).Take(2))).ToArray)
            Assert.Equal({"3 چاپگر ليزري 96010002 انبار 1 0 " & RNo}, Listed())
        End Sub)
        Assert.Equal("1 رايانه روميزي 96010001 انبار 1 دستگاه 15000000 15000000 " & RNo & " انبار مركزي | 2 رايانه روميزي 96010001 انبار 1 دستگاه 15000000 15000000 " & RNo & " انبار مركزي",
                     Rows("Select bh, mc, gbbh, syqk, sl, dw, dj, zcyz, rdno, invname From As_zcMain Order By bh"))
    End Sub

    ' Deliveries of a computer (priced as the warehouse's pricing prices it) and a printer not priced yet are listed on the consumption import screen,
    ' one row per unit with their number; moved and taken in, the computer becomes an asset in use from the delivery's date, the printer (pink) is not saved.
    <Fact>
    Public Sub DeliveredUnitsAreTakenInAsAssetsInUse()
        GoodInOutTests.Entered("رسيد انبار", "", "96010001", "1", "96010002", "1")
        Dim DNo = GoodInOutTests.Entered("حواله انبار", "", "96010001", "1", "96010002", "1")
        Ui.Run(Sub() SQLLib.ExecuteX("Update GoodRecDlv Set Fee = 12000000, Price = 12000000 Where RDType = 2 And FinancYear = N'1405' And RDNo = " & DNo & " And GoodCode = N'96010001'"))
        Dim Day = CStr(TestDb.Scalar("Select StrDate From GoodRecDlvH Where RDType = 2 And FinancYear = N'1405' And InvCode = 1 And RDNo = " & DNo))
        AssetJobsTests.Screen("اموال", "مصرف از انبار", Sub(F)
            Dim Src = AssetJobsTests.Box(Of C1.Win.C1FlexGrid.Classic.C1FlexGridClassic)(F, "FlxScr")
            Dim Dst = AssetJobsTests.Box(Of C1.Win.C1FlexGrid.C1FlexGrid)(F, "FlxDst")
            Assert.Empty(AssetJobsTests.Shown(Sub() Tlb(F, "TlbInvImport")))
            Assert.Equal({"1 رايانه روميزي در حال استفاده " & Day & " 12000000 " & DNo, "2 چاپگر ليزري در حال استفاده " & Day & " 0 " & DNo},
                         Enumerable.Range(0, Src.Rows).Select(Function(R) String.Join(" ", {1, 2, 11, 14, 18, 26}.Select(Function(C) Src.get_TextMatrix(R, C)))).ToArray)
            Src.Select(0, 1, Src.Rows - 1, Src.Cols - 1, True)
            Assert.Empty(AssetJobsTests.Shown(Sub() Tlb(F, "TlbValid")))
            Assert.Equal(3, Dst.Rows.Count)
            Assert.Equal(Color.Pink, Dst.Rows(2).Style.BackColor)
            Assert.Equal({"کاربر محترم", "کلیه اطلاعات"}, AssetJobsTests.Shown(Sub() Tlb(F, "TlbImport")).Select(Function(T) String.Join(" ", T.Trim.Split(" "c).Take(2))).ToArray)
        End Sub)
        Assert.Equal("1 رايانه روميزي 96010001 در حال استفاده " & DateConvert.DtoN(Day) & " 12000000 " & DNo & " 1405 انبار مركزي",
                     Rows("Select bh, mc, gbbh, syqk, rzrq, zcyz, tempdocno, docyear, invname From As_zcMain Order By bh"))
    End Sub

    ' A sheet of one asset whose custodian (typed on "اطلاعات پایه") is O'Brien, loaded on "انتقال اطلاعات به بانک اطلاعاتی(اکسل)", moved to the
    ' destination, its errors shown (no message) and taken in: the asset is saved with its custodian.
    <Fact>
    Public Sub SheetAssetWithAnApostropheIsCheckedAndTakenIn()
        AssetJobsTests.Screen("اموال", "اطلاعات پایه", Sub(F)
            AssetJobsTests.Box(Of DevExpress.XtraEditors.ComboBoxEdit)(F, "TypeCmb").SelectedIndex = 5
            AssetJobsTests.Click(F, "BTNAdd")
            AssetJobsTests.Box(Of Control)(F, "TXTName").Text = "O'Brien"
            Assert.Empty(AssetJobsTests.Shown(Sub() AssetJobsTests.Click(F, "BTNSave")))
        End Sub)
        Dim Sheet = IO.Path.Combine(IO.Path.GetTempPath(), "AssetJobs4-assets.xlsx")
        Ui.Run(Sub()
                   Dim Cells = {New Object() {"", "bh", "mc", "xh", "zclb", "gbbh", "xxpz", "sccj", "ccrq", "zjfs", "sybm", "syqk", "cfdd", "bgry", "rzrq", "sl", "dw", "dj", "zcyz", "ljzj", "zcjz", "jczl", "zjff", "nx", "djrq", "djr"},
                                New Object() {"", "1", "رايانه روميزي", "", "", "96010001", "", "", "1405/01/15", "", "", "در حال استفاده", "", "O'Brien", "1405/01/15", 1.0, "دستگاه", 15000000.0, 15000000.0, 0.0, 15000000.0, 0.0, "روش خط مستقيم (خط مستقيم)", 5.0, "", ""}}
                   Dim X As New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic With {.FixedRows = 0, .FixedCols = 0, .Rows = 2, .Cols = 26}
                   For R = 0 To 1
                       For C = 0 To 25
                           X.Item(R, C) = Cells(R)(C)
                       Next
                   Next
                   X.SaveExcel(Sheet)
               End Sub)
        AssetJobsTests.Screen("اموال", "انتقال اطلاعات به بانک اطلاعاتی(اکسل)", Sub(F)
            Dim Src = AssetJobsTests.Box(Of C1.Win.C1FlexGrid.Classic.C1FlexGridClassic)(F, "FlxScr")
            Dim Dst = AssetJobsTests.Box(Of C1.Win.C1FlexGrid.C1FlexGrid)(F, "FlxDst")
            Dim Dlg As FileDialog = Members.Field(F, "_OpenFileDialogExcel")
            Assert.Single(AssetJobsTests.Shown(Sub() Tlb(F, "TlbOpen"), Sub(D)
                                                                          CType(SalaryJobsTests.Own(Dlg, "fileNameComboBox"), Control).Text = Sheet
                                                                          CType(SalaryJobsTests.Own(Dlg, "openSaveButton"), Button).PerformClick()
                                                                      End Sub))
            Members.Invoke(Src, "OnKeyDown", New KeyEventArgs(Keys.Control Or Keys.A))
            Assert.Empty(AssetJobsTests.Shown(Sub() Tlb(F, "TlbValid")))
            CType(Members.Field(F, "_TlbErrorCheck"), C1.Win.C1Ribbon.RibbonCheckBox).Checked = True
            Dst.Row = 1
            Assert.Empty(AssetJobsTests.Shown(Sub() Dst.Refresh()))
            Assert.Equal({"کاربر محترم", "کلیه اطلاعات"}, AssetJobsTests.Shown(Sub() Tlb(F, "TlbImport")).Select(Function(T) String.Join(" ", T.Trim.Split(" "c).Take(2))).ToArray)
        End Sub)
        Assert.Equal("1 رايانه روميزي O'Brien 1 15000000", Rows("Select bh, mc, bgry, sl, zcyz From As_zcMain"))
    End Sub

    ' With no goods category of class 4, the delivered computer's good added as an asset name on "ورود مشخصات اموال و دارایی" gives the screen's error list (no hang).
    <Fact>
    Public Sub DeliveredGoodWithNoAssetCategoryGivesTheScreensError()
        GoodInOutTests.Entered("رسيد انبار", "", "96010001", "1")
        GoodInOutTests.Entered("حواله انبار", "", "96010001", "1")
        AssetJobsTests.Screen("اموال", "ورود مشخصات اموال و دارایی", Sub(F)
            CType(F.GetType.GetProperty("DtpToDate", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(F), DevExpress.XtraBars.BarEditItem).EditValue = Pub1.curDate
            Assert.Empty(AssetJobsTests.Shown(Sub() AssetJobsTests.Press(F, "ورود اطلاعات حواله های انبار")))
            AssetJobsTests.Press(F, "انتخاب همه")
            Assert.Contains("گروه کالای طبقه اموال تعریف نشده است", AssetJobsTests.Shown(Sub() AssetJobsTests.Press(F, "افزودن کالاهای انتخاب شده به لیست کالاها")))
        End Sub)
    End Sub
End Class
