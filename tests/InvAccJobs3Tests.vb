' Tests the goods import from a spreadsheet through the good form. It seeds GoodImport with a
' field-mapping row and a header row, writes a matching sheet with C1FlexGrid's SaveExcel, and
' loads it through the form's file dialog. It then checks the grid and the saved rows, and deletes
' its goods and the mapping. Opening answers the file dialog by filling its internal file-name box
' and pressing its open button.
Imports JMPUB
Imports InvAcc
Imports Xunit

' 013_InvAcc goods import and the return delivery as frmMain's ribbon opens them.
Public Class InvAccJobs3Tests
    ' Answers the open-file dialog that Act shows with File.
    Friend Shared Function Opening(ByVal Act As Action, ByVal Dlg As FileDialog, ByVal File As String) As List(Of String)
        Return Dialogs.Answering(Of Form)(Act, Sub(D)
                                                   ' The dialog's own controls are reached by their
                                                   ' internal names through SalaryJobsTests.Own.
                                                   CType(SalaryJobsTests.Own(Dlg, "fileNameComboBox"), Control).Text = File
                                                   CType(SalaryJobsTests.Own(Dlg, "openSaveButton"), Button).PerformClick()
                                               End Sub)
    End Function

    ' A sheet of two goods (code, name, unit, a feature, category) loaded into the goods grid by the import mapping and saved.
    <Fact>
    Public Sub GoodsImportedFromASheetAreShownAndSavedWithTheirFeature()
        Ui.Run(AddressOf TestDb.LoggedIn)
        For Each T In {"GoodCompInfo", "Good"}
            SQLLib.ExecuteX("Delete From " & T & " Where GoodCode In (N'9351', N'9352')")
        Next
        SQLLib.ExecuteX("Delete From GoodImport")
        ' Row 0 maps columns C1 to C5 to Good field names, and row 1 holds the header texts
        ' expected in the sheet's first row.
        SQLLib.ExecuteX("Insert Into GoodImport (RowNo, C1, C2, C3, C4, C5) Values (0, N'GoodCode', N'GoodName', N'CountUnit', N'Spec1', N'CatCode')")
        SQLLib.ExecuteX("Insert Into GoodImport (RowNo, C1, C2, C3, C4, C5) Values (1, N'كد كالا', N'شرح كالا', N'واحد', N'رنگ', N'طبقه')")
        Dim Sheet = IO.Path.Combine(IO.Path.GetTempPath(), "InvAccJobs3-goods.xlsx")
        Ui.Run(Sub()
                   ' With no fixed rows or columns, row 0 is written as the sheet's header,
                   ' followed by the two goods.
                   Dim X As New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic With {.FixedRows = 0, .FixedCols = 0, .Rows = 3, .Cols = 5}
                   Dim Cells = {({"كد كالا", "شرح كالا", "واحد", "رنگ", "طبقه"}), ({"9351", "لوله 2", "متر", "سفيد", "1"}), ({"9352", "زانويي 2", "عدد", "مشكي", "1"})}
                   For R = 0 To 2
                       For C = 0 To 4
                           X.set_TextMatrix(R, C, Cells(R)(C))
                       Next
                   Next
                   X.SaveExcel(Sheet)
               End Sub)
        MainTests.FromRibbon("حسابداري انبار", "معرفي كالا", Sub(F)
            Dim G = CType(F, frmGood)
            ' Loading asks for confirmation before the transfer. Answering answers it and returns
            ' its text.
            Assert.Contains("آیا انتقال شروع شود", String.Join("|", Opening(Sub() G.CmdLoadExcel.PerformClick(), G.OpenFileDialogExcel, Sheet)))
            Assert.Equal({"9351 لوله 2 متر سفيد", "9352 زانويي 2 عدد مشكي"}, Enumerable.Range(0, G.VGood.RowCount).Select(Function(I) String.Join(" ", {"GoodCode", "GoodName", "CountUnit", "Spec1"}.Select(Function(C) G.VGood.GetRowCellValue(I, C)))))
            Assert.Equal({"ثبت با موفقیت انجام شد"}, Dialogs.Answering(Sub() G.CmdListSave.PerformClick()))
        End Sub)
        ' The saved goods, joined with their company info, must carry CatCode 1 from the sheet's
        ' last column and the feature in Spec1.
        Assert.Equal("9351 لوله 2 متر 1 سفيد|9352 زانويي 2 عدد 1 مشكي", String.Join("|", SalaryJobsTests.Lines("Select g.GoodCode, GoodName, CountUnit, CatCode, Spec1 From Good g Join GoodCompInfo c On c.GoodCode = g.GoodCode Where g.GoodCode In (N'9351', N'9352') Order By g.GoodCode")))
        SQLLib.ExecuteX("Delete From GoodImport")
        For Each T In {"GoodCompInfo", "Good"}
            SQLLib.ExecuteX("Delete From " & T & " Where GoodCode In (N'9351', N'9352')")
        Next
    End Sub
End Class
