' Drives the goods-request screen the way a user would, then checks that each typed quantity is
' actually drawn in the grid. The test seeds credit circulars for goods 1001 and 1002 and opens
' the screen from the ribbon. For each good it picks a term and types a quantity in turn. It then
' renders the grid to a bitmap and checks the pixels of each quantity cell.
Imports JMPUB
Imports Xunit

' 005_Inv (ribbon "انبار") and 006_Sale (ribbon "فروش") screens as their users take them (seventh file).
Public Class InvSaleJobs7Tests
    ' A sales request (frmGRDBchildGrid): quantities typed into two goods' cells (set in 12-point Tahoma) are drawn in both rows, not only in the row clicked last.
    <Fact>
    Public Sub SalesRequestDrawsTheQuantityOfEveryRow()
        Ui.Run(Sub()
                   ' The circular rows must exist before the screen opens, because the screen
                   ' reads the credit terms that it offers per good when it loads.
                   TestDb.LoggedIn()
                   ' 008's circular screens (frmCircular) list only goods of category 11: the circulars of goods 1001, 1002 (category 1) go in by SQL
                   SQLLib.ExecuteX("Insert Into GoodCreditH (FromDate, ToDate, Aref) Values (" & DateConvert.DtoN("1400/01/01") & ", " & DateConvert.DtoN("1410/12/29") & ", N'I37')" &
                                   " Insert Into GoodCredit (AId, GoodCode, gaward, gcount) Select AId, N'1001', 30, 1 From GoodCreditH Where Aref = N'I37'" &
                                   " Insert Into GoodCredit (AId, GoodCode, gaward, gcount) Select AId, N'1002', 60, 1 From GoodCreditH Where Aref = N'I37'")
               End Sub)
        MainTests.FromRibbon("انبار", "ثبت درخواست کالا",
                             Sub(F)
                                 Try
                                     Dim GV1 = Members.Field(F, "_GridView1")
                                     Dim T = CType(Members.Field(F, "_GoodGrid"), Control).Controls.OfType(Of DataGridView).First
                                     Dim Q = T.Columns.Cast(Of DataGridViewColumn).Single(Function(K) K.HeaderText = "مقدار").Index
                                     ' Finds each good's row index in GV1, so Rows(0) is good 1001
                                     ' and Rows(1) is good 1002; First throws if a good is
                                     ' missing. The same indices are then used on T's rows, so
                                     ' both grids must list the goods in the same order.
                                     Dim Rows = {"1001", "1002"}.Select(Function(G) Enumerable.Range(0, GV1.RowCount).First(Function(I) CStr(GV1.GetRowCellValue(I, "GoodCode")) = G)).ToArray
                                     Dim Term = T.Columns.Cast(Of DataGridViewColumn).Single(Function(K) K.HeaderText = "فرجه").Index
                                     For I = 0 To 1
                                         InvSaleJobs6Tests.Clicked(T, Rows(I), Term)
                                         InvSaleJobs6Tests.Clicked(T, Rows(I), Term)
                                         Dim Ed As Control = GV1.ActiveEditor
                                         ' Index 0 takes the first term in the editor's list, and
                                         ' Enter then commits it.
                                         CType(Ed.Controls(0), ComboBox).SelectedIndex = 0
                                         Dialogs.Answering(Sub() Members.Invoke(Ed, "OnKeyDown", New KeyEventArgs(Keys.Enter)))
                                         InvSaleJobs6Tests.Clicked(T, Rows(I), Q)
                                         InvSaleJobs6Tests.Clicked(T, Rows(I), Q)
                                         ' This only works if the two clicks above left the
                                         ' quantity cell in edit mode, because otherwise
                                         ' EditingControl is Nothing.
                                         T.EditingControl.Text = {"3", "2"}(I)
                                         Dialogs.Answering(Sub() Members.Invoke(T, "ProcessDialogKey", Keys.Enter))
                                     Next
                                     Using B As New Drawing.Bitmap(T.Width, T.Height)
                                         T.DrawToBitmap(B, New Drawing.Rectangle(0, 0, T.Width, T.Height))
                                         For I = 0 To 1
                                             ' Clips the cell to the bitmap, because GetPixel
                                             ' throws for any point outside the bitmap.
                                             Dim Cell = Drawing.Rectangle.Intersect(T.GetCellDisplayRectangle(Q, Rows(I), False), New Drawing.Rectangle(0, 0, B.Width, B.Height))
                                             ' The pixel 3 pixels in from the cell's top-left
                                             ' corner is taken as the background colour.
                                             Dim Back = B.GetPixel(Cell.Left + 3, Cell.Top + 3)
                                             ' A correct FormattedValue alone does not prove the
                                             ' value was painted, so the pixel scan below is also
                                             ' needed. For a 100×22 cell at (50,40), it scans x
                                             ' from 53 to 146 and y from 43 to 58.
                                             Assert.Equal({"3", "2"}(I), CStr(T.Rows(Rows(I)).Cells(Q).FormattedValue))
                                             ' pixels of the digits on the cell's background
                                             Assert.True(Enumerable.Range(Cell.Left + 3, Cell.Width - 6).Any(Function(X) Enumerable.Range(Cell.Top + 3, Cell.Height - 6).Any(Function(Y) B.GetPixel(X, Y) <> Back)), "row " & I)
                                         Next
                                     End Using
                                 Finally
                                     ' Closing goes through Dialogs.Answering so that any prompt
                                     ' the screen raises on close gets answered.
                                     Dialogs.Answering(Sub() F.Close())
                                 End Try
                             End Sub)
    End Sub
End Class
