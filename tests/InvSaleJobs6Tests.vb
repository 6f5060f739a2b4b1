Imports JMPUB
Imports Xunit

' 005_Inv (ribbon "انبار") and 006_Sale (ribbon "فروش") screens as their users take them (sixth file); codes 933x are this file's own.
Public Class InvSaleJobs6Tests
    ' A control or grid view the screen keeps in a WithEvents field (reached late-bound).
    Private Shared Function C(ByVal F As Object, ByVal Name As String) As Object
        Return Members.Field(F, "_" & Name)
    End Function

    ' Row R of the request's goods grid (GridView1 over its table T) given term Term from the row's list (the list checked against Terms where given)
    ' and quantity Qty, each cell clicked twice and typed into as the user does.
    Friend Shared Sub Line(ByVal F As Object, ByVal T As DataGridView, ByVal R As Integer, ByVal Term As String, ByVal Qty As String, Optional ByVal Terms As String() = Nothing)
        Dim GV1 = C(F, "GridView1")
        Dim Col = Function(Caption As String) T.Columns.Cast(Of DataGridViewColumn).Single(Function(K) K.HeaderText = Caption).Index
        Clicked(T, R, Col("فرجه")) : Clicked(T, R, Col("فرجه"))
        Dim Ed As Control = GV1.ActiveEditor
        Dim List = CType(Ed.Controls(0), ComboBox)
        If Terms IsNot Nothing Then Assert.Equal(Terms, List.Items.Cast(Of Object).Select(Function(O) CStr(O)).ToArray)
        List.SelectedIndex = List.Items.IndexOf(Term)
        Assert.Empty(Dialogs.Answering(Sub() Members.Invoke(Ed, "OnKeyDown", New KeyEventArgs(Keys.Enter))))
        Clicked(T, R, Col("مقدار")) : Clicked(T, R, Col("مقدار"))
        T.EditingControl.Text = Qty
        Assert.Empty(Dialogs.Answering(Sub() Members.Invoke(T, "ProcessDialogKey", Keys.Enter)))
    End Sub

    ' Clicks a cell of the grid's table as the mouse does: pressed (the events queued by the press run), then released.
    Friend Shared Sub Clicked(ByVal T As DataGridView, ByVal Row As Integer, ByVal Col As Integer)
        Dim R = T.GetCellDisplayRectangle(Col, Row, False)
        Dim E As New MouseEventArgs(MouseButtons.Left, 1, R.X + R.Width \ 2, R.Y + 3, 0)
        Members.Invoke(T, "OnMouseDown", E)
        Application.DoEvents()
        Members.Invoke(T, "OnClick", E)
        Members.Invoke(T, "OnMouseClick", E)
        Members.Invoke(T, "OnMouseUp", E)
    End Sub

    ' A sales request (frmGRDBchildGrid) filled in by hand: a click on a good's term (فرجه) opens its list, narrowed to that good's
    ' terms, and the term picked is kept; a click on its quantity opens the cell, where the quantity is typed; the save writes both lines.
    <Fact>
    Public Sub SalesRequestTakesTheQuantitiesAndTermsTypedIntoItsCells()
        Ui.Run(Sub()
                   TestDb.LoggedIn()
                   ' 008's circular screens (frmCircular) list only goods of category 11: the circulars of goods 1001, 1002 (category 1) go in by SQL
                   SQLLib.ExecuteX("Insert Into GoodCreditH (FromDate, ToDate, Aref) Values (" & DateConvert.DtoN("1400/01/01") & ", " & DateConvert.DtoN("1410/12/29") & ", N'I33')" &
                                   " Insert Into GoodCredit (AId, GoodCode, gaward, gcount) Select AId, N'1001', 30, 1 From GoodCreditH Where Aref = N'I33'" &
                                   " Insert Into GoodCredit (AId, GoodCode, gaward, gcount) Select AId, N'1002', 60, 1 From GoodCreditH Where Aref = N'I33'" &
                                   " Insert Into GoodCredit (AId, GoodCode, gaward, gcount) Select AId, N'1002', 90, 2 From GoodCreditH Where Aref = N'I33'")
               End Sub)
        MainTests.FromRibbon("انبار", "ثبت درخواست کالا",
                             Sub(F)
                                 Try
                                     Dim GV1 = C(F, "GridView1")
                                     Dim T = CType(C(F, "GoodGrid"), Control).Controls.OfType(Of DataGridView).First
                                     For Each G In {"1002 90*2 2", "1001 30*1 3"}
                                         Dim P = G.Split(" "c)
                                         Dim R = Enumerable.Range(0, GV1.RowCount).First(Function(I) CStr(GV1.GetRowCellValue(I, "GoodCode")) = P(0))
                                         Line(F, T, R, P(1), P(2), If(P(0) = "1002", {"60*1", "90*2"}, {"30*1"}))
                                     Next
                                     C(F, "DetailCode1").Text = "9331" : C(F, "DetailCode2").Text = "9332"
                                     Assert.Empty(Dialogs.Answering(Sub() C(F, "TlbSaveAs").PerformClick()))
                                 Finally
                                     Dialogs.Answering(Sub() F.Close())
                                 End Try
                             End Sub)
        Dim Lines As DataTable = Nothing
        Ui.Run(Sub() Lines = SQLLib.SelectX("Select B.GoodCode, B.Amount, B.ItemDesc1 From GoodRDBase B Join GRDBHeader H On H.TypeNo = B.TypeNo And H.FinancYear = B.FinancYear And H.RDBaseNo = B.RDBaseNo Where H.TypeNo = 1805 And H.DetailCode1 = 9331 Order By B.GoodCode"))
        Assert.Equal({"1001 3 30*1", "1002 2 90*2"}, Lines.Rows.Cast(Of DataRow).Select(Function(R) String.Join(" ", R.ItemArray)).ToArray)
    End Sub

    ' Unit pricing (frmUnitPricing): a customers' group code typed and left picks its group; the goods category picked in its list
    ' (the click comes before the pick) is the one whose goods are listed, and a category code typed and left picks it in the list.
    <Fact>
    Public Sub UnitPricingListsTheGoodsOfTheCategoryPickedOrTyped()
        InvSaleJobsTests.DetailGroup("9333", "همكاران")
        InvAccCostingTests.CategoryEntered(9333, "لوازم يدكي")
        InvAccJobsTests.GoodEntered("9333", "فيلتر روغن", 9333)
        MainTests.FromRibbon("فروش", "فرم قيمت گذاري جديد",
                             Sub(F)
                                 Dim P = CType(F, Sale.frmUnitPricing), G = P.flxCredit
                                 Dim Listed = Function() Enumerable.Range(1, G.Rows - 1).Select(Function(I) G.get_TextMatrix(I, 3)).ToArray
                                 P.txtDetailClass.Text = "9333" : Members.Invoke(P.txtDetailClass, "OnValidating", New System.ComponentModel.CancelEventArgs)
                                 Assert.Equal("همكاران", P.cmbDetailClass.Text)
                                 Members.Invoke(P.cmbGoodGroup, "OnClick", EventArgs.Empty)
                                 P.cmbGoodGroup.SelectedIndex = P.cmbGoodGroup.FindStringExact("لوازم يدكي")
                                 Assert.Empty(Dialogs.Answering(Sub() P._cmdAction_2.PerformClick()))
                                 Assert.Equal({"9333"}, Listed())
                                 P.txtGoodGroup.Text = "1" : Members.Invoke(P.txtGoodGroup, "OnValidating", New System.ComponentModel.CancelEventArgs)
                                 Assert.Equal("مواد اوليه", P.cmbGoodGroup.Text)
                                 Assert.Empty(Dialogs.Answering(Sub() P._cmdAction_2.PerformClick()))
                                 Assert.Equal({"1001", "1002"}, Listed())
                             End Sub)
    End Sub

    ' Receipts awaiting a price estimate (frmEstRep, a form in Arial): the Persian captions of its buttons and labels are drawn.
    <Fact>
    Public Sub EstimateReportDrawsItsPersianCaptions()
        MainTests.FromRibbon("انبار", "برآورد رسيدها",
                             Sub(F)
                                 For Each Name In {"cmdView", "cmdExit", "Label13"}
                                     Dim K As Control = C(F, Name)
                                     Using B As New Drawing.Bitmap(K.Width, K.Height)
                                         K.DrawToBitmap(B, New Drawing.Rectangle(0, 0, K.Width, K.Height))
                                         ' dark pixels of the letters inside the control's border
                                         Assert.True(Enumerable.Range(3, K.Width - 6).Any(Function(X) Enumerable.Range(3, K.Height - 6).Any(Function(Y) B.GetPixel(X, Y).GetBrightness < 0.3)), Name)
                                     End Using
                                 Next
                             End Sub)
    End Sub
End Class
