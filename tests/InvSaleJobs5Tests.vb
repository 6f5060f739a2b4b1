' Drives the inventory screens from the ribbon against a test database, as their users do. A
' shared fixture, Clothes, rebuilds category 9179 with its group and three QZ goods, and returns
' the group's id. Three tests call it before opening their screen, so each run starts from the
' same goods and barcodes. The tests cover codes made from a category's features (typed or loaded
' from a sheet), the analysis and save of those codes, deleting a supply source, deleting a batch,
' and the barcode panel. C reaches a screen's controls by field name; GroupPicked fills the group
' boxes through the groups tree, after the category is set.
Imports JMPUB
Imports InvAcc
Imports Xunit

' 005_Inv (ribbon "انبار"): good codes made from the features of a category; codes 9179 and goods QZ... are this file's own.
Public Class InvSaleJobs5Tests
    ' A control the screen keeps in a WithEvents field (reached late-bound).
    Private Shared Function C(ByVal F As Object, ByVal Name As String) As Object
        ' The leading underscore names the field behind a WithEvents member, so callers pass the
        ' plain name; "_SpecDesc_9" becomes "__SpecDesc_9".
        Return Members.Field(F, "_" & Name)
    End Function

    ' Clicks a tree node where the user clicks it.
    Private Shared Sub Clicked(ByVal T As TreeView, ByVal N As TreeNode)
        ' The press lands at the node's centre, using integer halves; bounds X=20, Width=41 give
        ' X=40.
        Members.Invoke(T, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, N.Bounds.X + N.Bounds.Width \ 2, N.Bounds.Y + N.Bounds.Height \ 2, 0))
    End Sub

    ' A good of category 9179 with its features: Spec1..15 as given, size Spec9 and colour Spec10.
    Private Shared Function Good(ByVal Code As String, ByVal Size As String, ByVal Colour As String, ByVal Bar As String, Optional ByVal Season As String = "تابستان") As String
        ' GID comes from group 9179 through Insert…Select, so the group must exist before this
        ' runs. Spec9, Spec10 and Spec5 vary per good, and OtherT3 holds the barcode.
        Return " Insert Into Good (GoodCode, GoodName, CatCode, GID, CountUnit) Select N'" & Code & "', N'پيراهن', 9179, GID, N'عدد' From GoodGroup Where GCode = N'9179'" &
               " Insert Into GoodCompInfo (GoodCode, Spec1, Spec2, Spec3, Spec4, Spec5, Spec6, Spec7, Spec8, Spec9, Spec10, Spec11, Spec12, Spec13, Spec14, Spec15, OtherT3)" &
               " Values (N'" & Code & "', N'QZ', N'نخي', N'گرد', N'كوتاه', N'" & Season & "', N'M1', N'A', N'6', N'" & Size & "', N'" & Colour & "', N'ساده', N'ماشيني', N'دار', N'0001', N'2026', N'" & Bar & "')"
    End Function

    ' Category 9179 (clothes, its 15 features captioned as no screen sets them), its group, and three goods of it; returns the group's id.
    Private Shared Function Clothes() As Integer
        Ui.Run(Sub()
                   TestDb.LoggedIn()
                   ' Children are deleted before their group and category, and the category and
                   ' group are inserted before the goods whose insert selects the group's GID.
                   ' This makes the fixture rerunnable. The three goods are 38/01, 40/02 and a
                   ' winter 40/3, with barcodes ending 001 to 003.
                   SQLLib.ExecuteX("Delete From GoodCompInfo Where GoodCode Like N'QZ%' Delete From Good Where GoodCode Like N'QZ%'" &
                                   " Delete From GoodGroup Where GCode = N'9179' Delete From GoodCategory Where CatCode = 9179" &
                                   " Insert Into GoodCategory (CatCode, CatName, CatType, SpecFlag, SpecD1, SpecD2, SpecD3, SpecD4, SpecD5, SpecD6, SpecD7, SpecD8, SpecD9, SpecD10, SpecD11, SpecD12, SpecD13, SpecD14, SpecD15)" &
                                   " Values (9179, N'پوشاك', 1, 1, N'مدل', N'جنس', N'يقه', N'آستين', N'فصل', N'برند', N'كيفيت', N'بسته', N'سايز', N'رنگ', N'طرح', N'دوخت', N'جيب', N'سري', N'سال')" &
                                   " Insert Into GoodGroup (GCode, GName, CatType) Values (N'9179', N'پيراهن آزمون', 1)" &
                                   Good("QZM1A6380120260001", "38", "01", "6269179000001") & Good("QZM1A6400220260001", "40", "02", "6269179000002") &
                                   Good("QZM1A640320260001", "40", "3", "6269179000003", "زمستان"))
               End Sub)
        ' The group's GID is an identity, so it is read back rather than assumed.
        Return CInt(InvSaleJobs4Tests.Rows("Select GID From GoodGroup Where GCode = N'9179'")(0))
    End Function

    ' F2 on the group box opens the groups tree, where group Gid is picked.
    Private Shared Sub GroupPicked(ByVal F As Form, ByVal Gid As Integer)
        ' An exception thrown inside the BeginInvoke callback would not reach the test, so it is
        ' kept here and rethrown after the dialog returns.
        Dim Failed As Exception = Nothing
        ' The first delegate presses F2 to open the tree; the second gets the opened
        ' frmGrpGoodTree. BeginInvoke defers the clicks until the tree form is running.
        Dialogs.Answering(Of frmGrpGoodTree)(Sub() Members.Invoke(C(F, "GrpCode"), "OnKeyDown", New KeyEventArgs(Keys.F2)),
            Sub(T) T.BeginInvoke(Sub()
                                     Try
                                         Clicked(T.TreeView1, T.TreeView1.Nodes(0))
                                         ' The root is clicked and expanded first, then the group
                                         ' is found by its node key "R" plus the id; a missing key
                                         ' gives Nothing and a caught failure.
                                         T.TreeView1.Nodes(0).Expand()
                                         Clicked(T.TreeView1, T.TreeView1.Nodes(0).Nodes("R" & Gid))
                                         ' Command1 confirms the pick back to the screen.
                                         T.Command1.PerformClick()
                                     Catch Ex As Exception
                                         Failed = Ex
                                     Finally
                                         ' The tree is closed if still open, so Answering returns
                                         ' even when a step failed.
                                         If T.Visible Then T.Close()
                                     End Try
                                 End Sub))
        If Failed IsNot Nothing Then Throw Failed
        Assert.Equal("9179 پيراهن آزمون", C(F, "GrpCode").Text & " " & C(F, "GrpName").Text)
    End Sub

    ' Good codes from features (FrmGoodGen): a category and its group (picked in the groups tree) and two sizes by three colours give
    ' six codes (two seasons for one good are refused); the analysis numbers their barcodes after the category's last, marks the codes that stand already and the one too short
    ' (a colour of one letter), and the save adds the two new goods with their features and barcodes; exit closes the screen.
    <Fact>
    Public Sub GoodCodesMadeFromTwoSizesAndThreeColoursAddTheNewGoods()
        Dim Gid = Clothes()
        MainTests.FromRibbon("انبار", "تولید کد کالا براساس ویژگی ها",
                             Sub(F)
                                 ' Picking the category fills the fifteen feature captions from
                                 ' SpecD1..SpecD15; caption 9 is checked as سايز.
                                 C(F, "cmbCatCode").SelectedValue = 9179
                                 Assert.Equal("سايز", C(F, "_SpecDesc_9").Text)
                                 GroupPicked(F, Gid)
                                 C(F, "GoodName").Text = "پيراهن مردانه" : C(F, "_dcmCountunit_1").Text = "عدد" : C(F, "Ratio").Text = "1" : C(F, "txtBarCode").Text = ""
                                 ' Lists joined by ", " give several choices: 2 sizes times 3
                                 ' colours make 6 codes. Codes join Spec1, Spec6, Spec7, Spec8,
                                 ' size, colour, Spec15 and Spec14, e.g. QZ M1 A 6 38 01 2026
                                 ' 0001.
                                 Dim Values = {"QZ", "نخي", "گرد", "كوتاه", "تابستان", "M1", "A", "6", "38, 40", "01, 02, 3", "ساده", "ماشيني", "دار", "0001", "2026"}
                                 For I = 1 To 15
                                     C(F, "_dcmSpec_" & I).EditValue = Values(I - 1)
                                 Next
                                 ' two seasons picked for one good: the box is not left
                                 Dim Season = C(F, "_dcmSpec_5"), Leaving As New System.ComponentModel.CancelEventArgs
                                 Season.EditValue = "تابستان, زمستان"
                                 ' Validating is raised directly, so the cancel flag and ErrorText
                                 ' can be read back.
                                 Members.Invoke(Season, "OnValidating", Leaving)
                                 Assert.True(Leaving.Cancel)
                                 Assert.Equal("فقط یک مقدار انتخاب گردد", Season.ErrorText)
                                 ' The single season is restored before generating; otherwise
                                 ' generation would run with two seasons.
                                 Season.EditValue = "تابستان"
                                 Assert.Equal({"ساخت کد کالاها با موفقیت انجام شد و به لیست منتقل گردید ابتدا عملیات آنالیز و سپس ثبت گردد"}, Dialogs.Answering(Sub() C(F, "CmdNewGoodCode").PerformClick()))
                                 Dim V = C(F, "VGood")
                                 ' Each row shows code, barcode and batchFlag, with "-" for a null
                                 ' flag.
                                 Dim Listed = Function() Enumerable.Range(0, V.RowCount).Select(Function(I) V.GetRowCellValue(I, "GoodCode") & " " & V.GetRowCellValue(I, "OtherT3") & " " & Tools.NullCheck(V.GetRowCellValue(I, "batchFlag"), "-")).ToArray
                                 ' Before analysis the barcode is empty, hence the double space.
                                 ' Colour "3" makes the 17-character code QZM1A638320260001.
                                 Assert.Equal({"QZM1A6380120260001  False", "QZM1A6380220260001  False", "QZM1A638320260001  False", "QZM1A6400120260001  False", "QZM1A6400220260001  False", "QZM1A640320260001  False"}, Listed())
                                 Assert.Equal({"آنالیز با موفقیت انجام شد به ردیف های رنگی توجه شود"}, Dialogs.Answering(Sub() C(F, "CmdAnalyze").PerformClick()))
                                 ' Barcodes 004 to 009 follow the category's last one, 003, in row
                                 ' order. Codes already in Good get a null flag ("-"), new ones
                                 ' True, and the short code False.
                                 Assert.Equal({"QZM1A6380120260001 6269179000004 -", "QZM1A6380220260001 6269179000005 True", "QZM1A638320260001 6269179000006 False",
                                               "QZM1A6400120260001 6269179000007 True", "QZM1A6400220260001 6269179000008 -", "QZM1A640320260001 6269179000009 -"}, Listed())
                                 ' Only the two True rows are saved.
                                 Assert.Equal({" تعداد 2 کالا در سیستم ثبت گردید"}, Dialogs.Answering(Sub() C(F, "cmdSave").PerformClick()))
                                 ' the six codes are made again with no ratio, then with a feature left unset too (one the category does not use)
                                 C(F, "Ratio").Text = ""
                                 ' Generation still yields six rows with Ratio empty, and again
                                 ' with Spec11 cleared.
                                 Dialogs.Answering(Sub() C(F, "CmdNewGoodCode").PerformClick())
                                 Assert.Equal(6, V.RowCount)
                                 C(F, "_dcmSpec_11").EditValue = ""
                                 Dialogs.Answering(Sub() C(F, "CmdNewGoodCode").PerformClick())
                                 Assert.Equal(6, V.RowCount)
                                 C(F, "cmdExit").PerformClick()
                                 Assert.True(F.IsDisposed)
                             End Sub)
        ' Read after the screen closes. The name filter leaves out Clothes' own goods, named
        ' پيراهن, so only the two saved rows with barcodes 005 and 007 remain.
        Assert.Equal({"QZM1A6380220260001 پيراهن مردانه 9179 " & Gid & " عدد 38 02 6269179000005", "QZM1A6400120260001 پيراهن مردانه 9179 " & Gid & " عدد 40 01 6269179000007"},
                     InvSaleJobs4Tests.Rows("Select G.GoodCode, G.GoodName, G.CatCode, G.GID, G.CountUnit, C.Spec9, C.Spec10, C.OtherT3 From Good G Join GoodCompInfo C On C.GoodCode = G.GoodCode" &
                          " Where G.GoodCode Like N'QZ%' And G.GoodName = N'پيراهن مردانه' Order By G.GoodCode"))
    End Sub

    ' A goods list loaded from a sheet (FrmGoodGen's Excel load, its columns named by the import mapping GoodImport, which no
    ' screen keeps): the analysis marks the code that stands already and numbers the barcodes, and the save adds the new good.
    <Fact>
    Public Sub GoodsListLoadedFromASheetAddsTheGoodNotYetDefined()
        Dim Gid = Clothes()
        Dim Sheet = IO.Path.Combine(IO.Path.GetTempPath(), "InvSaleJobs5-goods.xlsx")
        Ui.Run(Sub()
                   ' Mapping row 0 gives the field names and row 1 the sheet's headings, column
                   ' for column, C1..C8.
                   SQLLib.ExecuteX("Delete From GoodImport" &
                                   " Insert Into GoodImport (RowNo, C1, C2, C3, C4, C5, C6, C7, C8) Values (0, N'GoodCode', N'GoodName', N'CountUnit', N'UnitsRatio', N'CatCode', N'Spec9', N'Spec10', N'OtherT3')" &
                                   " Insert Into GoodImport (RowNo, C1, C2, C3, C4, C5, C6, C7, C8) Values (1, N'كد كالا', N'شرح كالا', N'واحد', N'نسبت', N'طبقه', N'سايز', N'رنگ', N'باركد')")
                   ' With no fixed rows, row 0 holds the headings and is written into the sheet
                   ' like any other row.
                   Dim X As New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic With {.FixedRows = 0, .FixedCols = 0, .Rows = 3, .Cols = 8}
                   ' The first good already stands from Clothes; the 42 good is new. Both barcodes
                   ' are left blank for the analysis to number.
                   Dim Cells = {({"كد كالا", "شرح كالا", "واحد", "نسبت", "طبقه", "سايز", "رنگ", "باركد"}),
                                ({"QZM1A6380120260001", "پيراهن كتان", "عدد", "1", "9179", "38", "01", ""}), ({"QZM1A6420120260001", "پيراهن كتان", "عدد", "1", "9179", "42", "01", ""})}
                   For R = 0 To 2
                       For K = 0 To 7
                           X.set_TextMatrix(R, K, Cells(R)(K))
                       Next
                   Next
                   X.SaveExcel(Sheet)
               End Sub)
        MainTests.FromRibbon("انبار", "تولید کد کالا براساس ویژگی ها",
                             Sub(F)
                                 C(F, "cmbCatCode").SelectedValue = 9179
                                 GroupPicked(F, Gid)
                                 C(F, "txtBarCode").Text = ""
                                 Dim Dlg As FileDialog = C(F, "OpenFileDialogExcel")
                                 ' Answering(Of Form) handles the open-file dialog; the messages
                                 ' shown are joined so the confirmation question can be found
                                 ' among them.
                                 Assert.Contains("آیا انتقال شروع شود", String.Join("|", Dialogs.Answering(Of Form)(Sub() C(F, "CmdLoadExcel").PerformClick(),
                                     Sub(D)
                                         ' The file name is typed into the dialog's own box and
                                         ' confirmed with its open button.
                                         CType(SalaryJobsTests.Own(Dlg, "fileNameComboBox"), Control).Text = Sheet
                                         CType(SalaryJobsTests.Own(Dlg, "openSaveButton"), Button).PerformClick()
                                     End Sub)))
                                 Dim V = C(F, "VGood")
                                 Dim Listed = Function() Enumerable.Range(0, V.RowCount).Select(Function(I) V.GetRowCellValue(I, "GoodCode") & " " & V.GetRowCellValue(I, "Spec9") & " " & V.GetRowCellValue(I, "OtherT3") & " " & Tools.NullCheck(V.GetRowCellValue(I, "batchFlag"), "-")).ToArray
                                 Assert.Equal({"QZM1A6380120260001 38  -", "QZM1A6420120260001 42  -"}, Listed())
                                 Assert.Equal({"آنالیز با موفقیت انجام شد به ردیف های رنگی توجه شود"}, Dialogs.Answering(Sub() C(F, "CmdAnalyze").PerformClick()))
                                 ' The existing code stays "-" and the new one is True. Their
                                 ' barcodes, 004 and 005, again follow 003.
                                 Assert.Equal({"QZM1A6380120260001 38 6269179000004 -", "QZM1A6420120260001 42 6269179000005 True"}, Listed())
                                 Assert.Equal({" تعداد 1 کالا در سیستم ثبت گردید"}, Dialogs.Answering(Sub() C(F, "cmdSave").PerformClick()))
                             End Sub)
        Assert.Equal({"QZM1A6420120260001 پيراهن كتان 9179 " & Gid & " عدد 42 01 6269179000005"},
                     InvSaleJobs4Tests.Rows("Select G.GoodCode, G.GoodName, G.CatCode, G.GID, G.CountUnit, C.Spec9, C.Spec10, C.OtherT3 From Good G Join GoodCompInfo C On C.GoodCode = G.GoodCode" &
                          " Where G.GoodCode Like N'QZ%' And G.GoodName = N'پيراهن كتان'"))
        ' The mapping is removed afterwards so it does not carry into other tests.
        Ui.Run(Sub() SQLLib.ExecuteX("Delete From GoodImport"))
    End Sub

    ' Supply sources (frmFormula): Delete on a source's row, once confirmed, removes it from the grid and the table.
    <Fact>
    Public Sub FormulaSourceIsDeletedWithTheDeleteKey()
        Ui.Run(Sub()
                   TestDb.LoggedIn()
                   ' A source left by an earlier run is removed by its description first.
                   SQLLib.ExecuteX("Delete From I_GoodSource Where description = N'منبع حذفي'")
               End Sub)
        ' Id is declared outside the screen's lambda so the table check can use it after the
        ' screen closes.
        Dim Id = ""
        MainTests.FromRibbon("انبار", "تغييرات در فرمول",
                             Sub(F)
                                 Dim G = C(F, "fg_I_GoodSource")
                                 ' the source typed into the blank row and saved first
                                 Dim R As Integer = G.Rows - 1
                                 BuyConfigJobsTests.Typed(G, R, 1, "منبع حذفي") : BuyConfigJobsTests.Typed(G, R, 2, "2") : BuyConfigJobsTests.Typed(G, R, 4, "1")
                                 Assert.Empty(Dialogs.Answering(Sub() C(F, "cmdSave").PerformClick()))
                                 ' Column 6 holds the ID given on save.
                                 Id = CStr(G.get_TextMatrix(R, 6))
                                 ' Rows start at 1 to skip the header row, so an index in this
                                 ' list is one less than its grid row.
                                 Dim Ids = Function() Enumerable.Range(1, G.Rows - 1).Select(Function(K) CStr(G.get_TextMatrix(K, 6))).ToList
                                 G.Select(Ids().IndexOf(Id) + 1, 1)
                                 ' Confirming answers the question and returns its text; the row
                                 ' is deleted only after that.
                                 Assert.Equal({"اين سطر حذف شود؟  "}, InvSaleJobsTests.Confirming(Sub() Members.Invoke(G, "OnKeyDown", New KeyEventArgs(Keys.Delete))))
                                 Assert.DoesNotContain(Id, Ids())
                             End Sub)
        ' The table check proves the delete reached the database, not only the grid.
        Assert.Empty(InvSaleJobs4Tests.Rows("Select ID From I_GoodSource Where ID = " & Id))
    End Sub

    ' Batches (frmBatch): a batch found by its good and number is deleted once confirmed; the barcode panel lists the goods
    ' (with a picture) of a chosen group, each with its code drawn as a barcode.
    <Fact>
    Public Sub BatchIsDeletedAndTheBarcodePanelListsTheGroupsGoods()
        Dim Gid = Clothes()
        ' A batch left by an earlier run is removed so the save below adds a fresh one.
        Ui.Run(Sub() SQLLib.ExecuteX("Delete From G_GoodBatch Where GoodCode = N'QZM1A6380120260001'"))
        ' the good's picture loaded from a file on "معرفي كالا", the good picked in its category's list
        Dim Pic = IO.Path.Combine(IO.Path.GetTempPath(), "InvSaleJobs5-good.JPG")
        ' A 60×30 JPEG is written as the picture to load.
        Using B As New Bitmap(60, 30)
            B.Save(Pic, Imaging.ImageFormat.Jpeg)
        End Using
        MainTests.FromRibbon("حسابداري انبار", "معرفي كالا", Sub(F)
            Dim G = CType(F, frmGood)
            G.cmbCatCode.SelectedValue = 9179
            ' Leaving the category box loads its goods into VGood; the bound box is clicked only
            ' while unchecked.
            Members.Invoke(G.cmbCatCode, "OnLeave", EventArgs.Empty)
            If Not G.chkBound.Checked Then Members.Invoke(G.chkBound, "OnClick", EventArgs.Empty)
            ' Focusing the good's row fills GoodCode, which is checked before the picture is
            ' added.
            G.VGood.FocusedRowHandle = G.VGood.LocateByValue("GoodCode", "QZM1A6380120260001")
            Assert.Equal("QZM1A6380120260001", G.GoodCode.Text)
            G.SSTab1.SelectedTab = G.TabFee
            ' The file dialog is answered by typing the picture's path and pressing open; no
            ' message is expected.
            Assert.Empty(Dialogs.Answering(Of Form)(Sub() G.CmdAddPic.PerformClick(), Sub(D)
                                                                                     CType(SalaryJobsTests.Own(G.CommonDialog1Open, "fileNameComboBox"), Control).Text = Pic
                                                                                     CType(SalaryJobsTests.Own(G.CommonDialog1Open, "openSaveButton"), Button).PerformClick()
                                                                                 End Sub))
        End Sub)
        MainTests.FromRibbon("انبار", "تعريف سري ساخت",
                             Sub(F)
                                 ' the batch entered on the screen first
                                 C(F, "GoodCode").Text = "QZM1A6380120260001" : Members.Invoke(C(F, "GoodCode"), "OnLeave", EventArgs.Empty)
                                 C(F, "BatchNo").Text = "9179" : Members.Invoke(C(F, "BatchNo"), "OnLeave", EventArgs.Empty)
                                 C(F, "BatchDsc").Text = "سري پاييز"
                                 Assert.Equal({"ذخیره شود؟"}, InvSaleJobsTests.Confirming(Sub() C(F, "cmdSave").PerformClick()))
                                 ' Entering the same good and number again reloads the batch, and
                                 ' the stored description shows the save wrote it.
                                 C(F, "GoodCode").Text = "QZM1A6380120260001" : Members.Invoke(C(F, "GoodCode"), "OnLeave", EventArgs.Empty)
                                 C(F, "BatchNo").Text = "9179" : Members.Invoke(C(F, "BatchNo"), "OnLeave", EventArgs.Empty)
                                 Assert.Equal("سري پاييز", C(F, "BatchDsc").Text)
                                 Assert.Equal({"آيا مطمئن هستيد؟"}, InvSaleJobsTests.Confirming(Sub() C(F, "cmdDel").PerformClick()))
                                 ' After the confirmed delete, no batch of the good remains in
                                 ' G_GoodBatch.
                                 Assert.Empty(InvSaleJobs4Tests.Rows("Select BatchNo From G_GoodBatch Where GoodCode = N'QZM1A6380120260001'"))
                                 C(F, "ChkBarcode").Checked = True
                                 ' The group's id, as text, selects the group whose goods the
                                 ' panel lists.
                                 C(F, "chkProvider").EditValue = CStr(Gid)
                                 Assert.Empty(Dialogs.Answering(Sub() C(F, "CmdBarcodeRet").PerformClick()))
                                 Dim V = C(F, "GV")
                                 ' Only the good given a picture above is listed, with its size
                                 ' and colour.
                                 Assert.Equal({"QZM1A6380120260001 38 01"}, Enumerable.Range(0, V.RowCount).Select(Function(I) V.GetRowCellValue(I, "GoodCode") & " " & V.GetRowCellValue(I, "Spec9") & " " & V.GetRowCellValue(I, "Spec10")).ToArray)
                                 ' The barcode column holds a drawn Bitmap, not text.
                                 Assert.IsType(Of Bitmap)(V.GetRowCellValue(0, "BarCode"))
                             End Sub)
    End Sub
End Class
