' Exercises the active price circulars' screen and the goods barcode list. xUnit makes a new
' instance for each test, so the constructor rebuilds supplier group 98 and goods 9801 and 9802
' before every test, clearing their pictures. The price test takes one circular through save,
' reload by number, a price edit and a row delete, checking GoodPriceType and the header count
' each time. The barcode tests refresh the list for supplier 98 and inspect the bitmaps in the
' list's barcode column.
Imports JMPUB
Imports Xunit

' 008_Buy ("خريد"), further jobs: the active price circulars and the goods' barcode list.
Public Class BuyJobsTests
    Public Sub New()
        Ui.Run(Sub()
                   TestDb.LoggedIn()
                   ' GoodPicture and Good rows are deleted before GoodGroup, so each test decides
                   ' for itself which goods get a picture.
                   SQLLib.ExecuteX("Delete From GoodPicture Where GoodCode In (N'9801', N'9802') Delete From Good Where GoodCode In (N'9801', N'9802') Delete From GoodGroup Where GID = 98" &
                                   " Insert Into GoodGroup (GID, GCode, GName, Capacity) Values (98, N'98', N'تامين كننده آزمون', 1)" &
                                   " Insert Into Good (GoodCode, GoodName, CountUnit, CatCode, GID) Values (N'9801', N'كالاي بخشنامه الف', N'عدد', 1, 98)" &
                                   " Insert Into Good (GoodCode, GoodName, CountUnit, CatCode, GID) Values (N'9802', N'كالاي بخشنامه ب', N'عدد', 1, 98)")
               End Sub)
    End Sub

    ' A price circular made on the active circulars' screen with two goods of the checked supplier and their three prices; an empty end date refused.
    ' Loaded again by its number it lists the goods; a price changed and saved again is updated in place, a good deleted with the Delete key is deleted.
    <Fact>
    Public Sub PriceCircularIsSavedLoadedByItsNumberAndChanged()
        AssetJobsTests.Screen("خريد", "نمایش بخشنامه های قیمت فعال", Sub(F)
            Dim C = CType(F, Buy.frmCircularPrice)
            C.ToolStripNew.PerformClick()
            For Each R In {0, 1}
                ' Single requires exactly one goods row with the code, so a duplicate or missing
                ' good fails at the pick.
                C.FlexGood.Row = Enumerable.Range(C.FlexGood.FixedRows, C.FlexGood.Rows - C.FlexGood.FixedRows).Single(Function(X) CStr(C.FlexGood(X, 0)) = "980" & (R + 1))
                Members.Invoke(C.FlexGood, "OnKeyDown", New KeyEventArgs(Keys.Enter))
                For Each Col In {3, 4, 5}
                    ' The value is (R+1)*1000+Col in columns 3 to 5. Good 9801 gets 1003, 1004 and
                    ' 1005, and 9802 gets 2003, 2004 and 2005.
                    BuyConfigJobsTests.Typed(C.FlexDetail, R + 1, Col, CStr((R + 1) * 1000 + Col))
                Next
            Next
            C.mskTodate.Text = ""
            Assert.Equal({"تاریخ  پایان اشتباه است"}, AssetJobsTests.Shown(Sub() C.ToolStripSave.PerformClick()))
            C.mskTodate.Text = "1405/12/29"
            Assert.Equal({".اطلاعات ثبت گرديد"}, AssetJobsTests.Shown(Sub() C.ToolStripSave.PerformClick()))
            ' The newest header is taken as this circular's number; the last assertion compares
            ' against it again.
            Dim PId = CStr(TestDb.Scalar("Select Max(PId) From GoodPriceTypeH"))
            Assert.Equal("9801 1003 1004 1005 | 9802 2003 2004 2005", BuyConfigJobsTests.Rows("Select GoodCode, Pfprice, Psprice, Puprice From GoodPriceType Where PId = " & PId & " Order By GoodCode"))
            C.TlbLoad.PerformClick()
            ' After TlbLoad only the header row is left, so the rows seen next can only come from
            ' loading by number.
            Assert.Equal(1, C.FlexDetail.Rows)
            C.txtPId.Text = PId
            ' Leaving the number box loads the circular; no message may appear on the way.
            Assert.Empty(AssetJobsTests.Shown(Sub() Members.Invoke(C.txtPId, "OnLostFocus", EventArgs.Empty)))
            ' Columns 1 to 3 are read from each loaded row: code, name and first price.
            Assert.Equal({"9801 كالاي بخشنامه الف 1003", "9802 كالاي بخشنامه ب 2003"}, Enumerable.Range(1, C.FlexDetail.Rows - 1).Select(Function(R) C.FlexDetail.get_TextMatrix(R, 1) & " " & C.FlexDetail.get_TextMatrix(R, 2) & " " & C.FlexDetail.get_TextMatrix(R, 3)).ToArray)
            Assert.Equal("1405/12/29", C.mskTodate.Text)
            ' Row 2, column 4 is 9802's second price, changed from 2004 to 2500. The saved rows
            ' show it updated in place, with 9801 unchanged.
            BuyConfigJobsTests.Typed(C.FlexDetail, 2, 4, "2500")
            Assert.Equal({".اطلاعات ثبت گرديد"}, AssetJobsTests.Shown(Sub() C.ToolStripSave.PerformClick()))
            Assert.Equal("9801 1003 1004 1005 | 9802 2003 2500 2005", BuyConfigJobsTests.Rows("Select GoodCode, Pfprice, Psprice, Puprice From GoodPriceType Where PId = " & PId & " Order By GoodCode"))
            C.FlexDetail.Row = 1 : C.FlexDetail.Col = 3
            ' With row 1 current, the Delete key removes 9801 from the detail, and the following
            ' save deletes its database row.
            Members.Invoke(C.FlexDetail, "OnKeyDown", New KeyEventArgs(Keys.Delete))
            Assert.Equal({".اطلاعات ثبت گرديد"}, AssetJobsTests.Shown(Sub() C.ToolStripSave.PerformClick()))
            Assert.Equal("9802 2003 2500 2005", BuyConfigJobsTests.Rows("Select GoodCode, Pfprice, Psprice, Puprice From GoodPriceType Where PId = " & PId & " Order By GoodCode"))
            ' The maximum header id is unchanged after both saves, so editing an existing circular
            ' added no new header.
            Assert.Equal(PId, CStr(TestDb.Scalar("Select Max(PId) From GoodPriceTypeH")))
        End Sub)
    End Sub

    ' The barcode list of the checked supplier's goods that have a picture (the picture entered on the goods screen): read on refresh, each with its barcode drawn.
    <Fact>
    Public Sub BarcodeListShowsTheSuppliersGoodsWithPictures()
        ' Only 9801 gets a picture, so the list must show one row even though both goods belong to
        ' supplier 98.
        Ui.Run(Sub() SQLLib.ExecuteX("Insert Into GoodPicture (GoodCode, Pictures) Values (N'9801', 0x89504E47)"))
        AssetJobsTests.Screen("خريد", "فهرست باركد كالا", Sub(F)
            Dim Sup = AssetJobsTests.Box(Of DevExpress.XtraEditors.CheckedComboBoxEdit)(F, "chkProvider")
            Sup.EditValue = "98"
            Assert.Empty(AssetJobsTests.Shown(Sub() AssetJobsTests.Click(F, "cmdRefresh")))
            ' MainView is cast to GridView so rows can be read by field name and counted with
            ' RowCount.
            Dim G = CType(AssetJobsTests.Box(Of DevExpress.XtraGrid.GridControl)(F, "MGrid").MainView, DevExpress.XtraGrid.Views.Grid.GridView)
            Assert.Equal({"9801 كالاي بخشنامه الف عدد"}, Enumerable.Range(0, G.RowCount).Select(Function(R) G.GetRowCellValue(R, "GoodCode") & " " & G.GetRowCellValue(R, "GoodName") & " " & G.GetRowCellValue(R, "CountUnit")).ToArray)
            ' its barcode is drawn in the barcode column of the list shown
            Dim T = AssetJobsTests.Box(Of DevExpress.XtraGrid.GridControl)(F, "MGrid").Controls.OfType(Of DataGridView).First
            ' The barcode column is found by its header text. TryCast gives Nothing for a value
            ' that is not a Bitmap, which NotNull then reports.
            Dim Img = TryCast(T.Rows(0).Cells(T.Columns.Cast(Of DataGridViewColumn).Single(Function(C) C.HeaderText = "بارکد").Index).Value, Drawing.Bitmap)
            Assert.NotNull(Img)
            ' This scans the pixel row at half the image height. Any pixel with brightness below
            ' 0.2 shows that dark bars were drawn rather than a blank image.
            Assert.Contains(Enumerable.Range(0, Img.Width).Select(Function(X) Img.GetPixel(X, Img.Height \ 2).GetBrightness), Function(L) L < 0.2)
        End Sub)
    End Sub
    ' The barcode list sorted by its good code column (header clicked twice, descending): each row keeps the barcode of its own good.
    <Fact>
    Public Sub BarcodeListSortedKeepsEachGoodsBarcode()
        ' Both goods get a picture, so the sorted list holds two rows whose barcodes can be told
        ' apart.
        Ui.Run(Sub() SQLLib.ExecuteX("Insert Into GoodPicture (GoodCode, Pictures) Values (N'9801', 0x89504E47) Insert Into GoodPicture (GoodCode, Pictures) Values (N'9802', 0x89504E47)"))
        AssetJobsTests.Screen("خريد", "فهرست باركد كالا", Sub(F)
            AssetJobsTests.Box(Of DevExpress.XtraEditors.CheckedComboBoxEdit)(F, "chkProvider").EditValue = "98"
            Assert.Empty(AssetJobsTests.Shown(Sub() AssetJobsTests.Click(F, "cmdRefresh")))
            Dim T = AssetJobsTests.Box(Of DevExpress.XtraGrid.GridControl)(F, "MGrid").Controls.OfType(Of DataGridView).First
            Dim Col = Function(Caption As String) T.Columns.Cast(Of DataGridViewColumn).Single(Function(C) C.HeaderText = Caption).Index
            ' This maps each good code to a 150-character fingerprint taken at pixel row 75, with
            ' "1" where brightness is below 0.5. The grid's new row is skipped. ToDictionary
            ' throws if a code repeats.
            Dim Codes = Function() Enumerable.Range(0, T.Rows.Count).Where(Function(R) Not T.Rows(R).IsNewRow).ToDictionary(Function(R) CStr(T.Rows(R).Cells(Col("کدکالا")).Value),
                                                                                   Function(R) String.Concat(Enumerable.Range(0, 150).Select(Function(X) If(CType(T.Rows(R).Cells(Col("بارکد")).Value, Drawing.Bitmap).GetPixel(X, 75).GetBrightness < 0.5, "1", "0"))))
            Dim Unsorted = Codes()
            ' The two fingerprints must differ, or a barcode moved to the wrong row after sorting
            ' could not be detected.
            Assert.NotEqual(Unsorted("9801"), Unsorted("9802"))
            For Each K In {1, 2}
                ' The header click is raised twice on the good code column with row index -1;
                ' after the second click 9802 comes first.
                Members.Invoke(T, "OnColumnHeaderMouseClick", New DataGridViewCellMouseEventArgs(Col("کدکالا"), -1, 5, 5, New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0)))
            Next
            Assert.Equal("9802", CStr(T.Rows(0).Cells(Col("کدکالا")).Value))
            Dim Sorted = Codes()
            ' Each code keeps the fingerprint it had before sorting, so every barcode image moved
            ' with its own good.
            Assert.Equal(Unsorted("9801"), Sorted("9801"))
            Assert.Equal(Unsorted("9802"), Sorted("9802"))
        End Sub)
    End Sub
End Class
