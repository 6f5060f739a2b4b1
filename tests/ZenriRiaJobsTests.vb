Imports JMPUB
Imports Xunit
Imports ZenriRia
Imports ZenriRia.DistributionSystem.Sales

' 011's "پخش" screens beyond the sales manager's orders: invoice list, customers and credit, bans, promotions, reports, the A4 invoice.
Public Class ZenriRiaJobsTests
    ' Customer 9401 of class 94, which admin's user type may see (allowed on 014's screen); visitor 9402 of the staff class 3 in the visitors' group (153), entered on the detail account screen; goods Z9401/Z9402 on the good screen (ZenriRiaJobs5Tests.Goods); none of their orders, invoices or deliveries left. Settlement type 1 offered to orders and returns (014's type groups, entered there with the return receipt type 1810).
    Friend Shared Sub Parties()
        FreshDbJobsTests.Classed(94, "مشتريان پخش", 2)
        If Rows("Select 1 From I_UserTypeDetailClassAllow Where ClassCode = 94 And AllowFlag = 1").Length = 0 Then FreshDbJobsTests.Allow(94)
        Ui.Run(Sub()
                   TestDb.LoggedIn()
                   SQLLib.ExecuteX("Delete From FactItem1 Where Exists (Select 1 From Fact f Where f.TypeNo = FactItem1.TypeNo And f.FinancYear = FactItem1.FinancYear And f.FactNo = FactItem1.FactNo And f.DetailCode1 = 9401)" &
                                   " Delete From Fact Where DetailCode1 = 9401 Delete From Fact_ref Where idGRDB In (Select idGRDB From GRDBHeader Where DetailCode1 = 9401)" &
                                   " Delete From GoodRDBase Where GoodCode In (N'Z9401', N'Z9402') Delete From GRDBHeader Where DetailCode1 = 9401" &
                                   " Delete From GoodRecDlv Where idRD In (Select idRD From GoodRecDlvH Where DetailCode = 9401) Delete From GoodRecDlvH Where DetailCode = 9401" &
                                   " Delete From S_ProhibitGoodRet Where GoodCode In (N'Z9401', N'Z9402') Delete From S_CustomerDenyToPromotion Where CustomerID = 9401 Delete From CompanyPersonIdent Where CompanyCode In (9401, 9403) Delete From S_ProhibitGoodSale Where GoodCode In (N'Z9401', N'Z9402')" &
                                   " Delete From A_DetailAccIdent Where DetailAccCode In (9401, 9403)")
               End Sub)
        If Rows("Select 1 From A_DetailAccIdent Where DetailAccCode = 9402").Length = 0 Then ZenriRiaJobs5Tests.Account(3, 9402, "ويزيتور پخش", 153)
        ZenriRiaJobs5Tests.Goods()
        ZenriRiaJobs6Tests.TypeGroup(1, "نقدي")
        ZenriRiaJobs6Tests.TypeGiven(1, 1805, 1)
        ZenriRiaJobs6Tests.ReceiptType(1810, "برگشت از فروش")
        ZenriRiaJobs6Tests.TypeGiven(2, 1810, 1)
        FreshDbJobsTests.NewCustomer(9401, "مشتري پخش", 94)
    End Sub

    Friend Shared Function Rows(ByVal Sql As String) As String()
        Dim R As String() = Nothing
        Ui.Run(Sub() R = SQLLib.SelectX(Sql).Rows.Cast(Of DataRow).Select(Function(D) String.Join(" ", D.ItemArray)).ToArray)
        Return R
    End Function

    ' The screen of ribbon button Button on tab "پخش", as T.
    Friend Shared Sub Screen(Of T As Form)(ByVal Button As String, ByVal Check As Action(Of T))
        MainTests.FromRibbon("پخش", Button, Sub(F) Check(CType(F, T)))
    End Sub

    ' Clicks the form's button or menu item Name.
    Friend Shared Sub Click(ByVal F As Form, ByVal Name As String)
        Members.Field(F, Name).PerformClick()
    End Sub

    ' The buttons a dialog builds in code, by their text.
    Friend Shared Function Btn(ByVal C As Control, ByVal Text As String) As Button
        Return If(TypeOf C Is Button AndAlso C.Text = Text, CType(C, Button), C.Controls.Cast(Of Control).Select(Function(X) Btn(X, Text)).FirstOrDefault(Function(B) B IsNot Nothing))
    End Function

    ' The code Id ticked and taken in the lookup (FrmShowDataSelector) that button B opens.
    Friend Shared Sub Pick(ByVal B As Button, ByVal Id As String)
        Dialogs.Answering(Of ZenriRia.UC.FrmShowDataSelector)(Sub() B.PerformClick(),
            Sub(D)
                Dim G = CType(Members.Field(D, "gridEX1"), Janus.Windows.GridEX.GridEX)
                G.Row = Enumerable.Range(0, G.RowCount).Single(Function(I) CStr(G.GetRow(I).Cells("ID").Value).Trim = Id)
                G.CurrentRow.Cells(0).Value = True
                Click(D, "uiButton1")
            End Sub)
    End Sub

    ' A new order of 9401 at centre 1 with its lines (good, quantity, fee) entered in the sales manager; the messages it gave.
    Friend Shared Function NewOrder(ByVal M As FrmSalesManager, ParamArray Lines()() As Object) As List(Of String)
        Dim Msgs As List(Of String) = Nothing
        Dialogs.Answering(Of FrmOrderEntry)(Sub() Click(M, "radMenuItem2"),
                                            Sub(E)
                                                E.DSID = "1" : E.Customer = "9401" : E.VisitorID = "9402"
                                                Dim T = CType(Members.Field(E, "dtprodpro"), DataTable)
                                                For Each L In Lines
                                                    T.Rows.Add(L)
                                                Next
                                                Msgs = Dialogs.Answering(Sub() Click(E, "btnOk"))
                                                E.Close()
                                            End Sub)
        Return Msgs
    End Function

    ' An order of 9401 with 3 x Z9401 and 2 x Z9402 entered, approved and invoiced in the sales manager; returns the invoice's FactNo.
    Friend Shared Function Invoiced() As Integer
        Screen(Of FrmSalesManager)("مديريت فروش",
            Sub(M)
                NewOrder(M, {"Z9401", 3D, 1000D}, {"Z9402", 2D, 2000D})
                Dim G = CType(Members.Field(M, "gridBasket"), Janus.Windows.GridEX.GridEX)
                Dialogs.Answering(Sub() Click(M, "radMenuItem1"))
                G.Row = Enumerable.Range(0, G.RowCount).Single(Function(I) Convert.ToString(G.GetRow(I).Cells("DetailCode1").Value) = "9401")
                Dialogs.Answering(Sub() Click(M, "radMenuItem7"))
                Dim Ok = CType(Members.Field(M, "gridOkOrder"), Janus.Windows.GridEX.GridEX)
                Dialogs.Answering(Sub() Click(M, "radMenuRetMain"))
                Ok.Row = Enumerable.Range(0, Ok.RowCount).Single(Function(I) Convert.ToString(Ok.GetRow(I).Cells("DetailCode1").Value) = "9401")
                Ok.CurrentRow.Cells(1).Value = True
                Dialogs.Answering(Sub() Click(M, "radMenuItem13"))
            End Sub)
        Return CInt(Rows("Select FactNo From Fact Where TypeNo = 12 And DetailCode1 = 9401")(0))
    End Function

    ' The invoice list (مدیریت فاکتورهای فروش): view and print with no row do nothing; today's invoices of the customer typed, its lines on view, its print previews
    ' its rows, centre 1 typed keeps it; its start date's year 1399/12/30 stepped up with the arrow key gives 1400/12/29, a cleared year steps nothing.
    <Fact>
    Public Sub InvoiceListShowsViewsAndPrintsTheInvoice()
        Parties()
        Dim No = Invoiced()
        Screen(Of FrmFactHeader)("مدیریت فاکتورهای فروش",
            Sub(F)
                Dim G = CType(Members.Field(F, "gridBasket"), Janus.Windows.GridEX.GridEX)
                Assert.Empty(Dialogs.Answering(Sub() CType(Members.Field(F, "radMenuItem5"), ToolStripItem).PerformClick()))
                Assert.Empty(Dialogs.Answering(Sub() CType(Members.Field(F, "radMenuItem8"), ToolStripItem).PerformClick()))
                CType(Members.Field(F, "ucCustomer"), UCSelector).ID = "9401"
                CType(Members.Field(F, "startdate"), JALNETIXCalendar).TextDate = Pub1.curDate
                CType(Members.Field(F, "enddate"), JALNETIXCalendar).TextDate = Pub1.curDate
                Assert.Empty(Dialogs.Answering(Sub() CType(Members.Field(F, "radMenuItem1"), ToolStripItem).PerformClick()))
                Assert.Equal({No & " 9401 9402 7000"}, Enumerable.Range(0, G.RowCount).Select(Function(I) String.Join(" ", {"FactNo", "DetailCode1", "DetailCode2", "Total"}.Select(Function(C) G.GetRow(I).Cells(C).Value))).ToArray)
                G.Row = 0
                Dim Lines As String() = Nothing
                Dialogs.Answering(Of FrmShowFactDetail)(Sub() CType(Members.Field(F, "radMenuItem5"), ToolStripItem).PerformClick(),
                                                        Sub(D)
                                                            Dim DG = CType(Members.Field(D, "grid"), Janus.Windows.GridEX.GridEX)
                                                            Lines = Enumerable.Range(0, DG.RowCount).Select(Function(I) String.Format("{0} {1}", DG.GetRow(I).Cells("GoodCode").Value, DG.GetRow(I).Cells("Amount").Value)).ToArray
                                                            D.Close()
                                                        End Sub)
                Assert.Equal({"Z9401 3", "Z9402 2"}, Lines)
                Assert.Empty(Dialogs.Answering(Sub() CType(Members.Field(F, "radMenuItem8"), ToolStripItem).PerformClick()))
                Dim V = Application.OpenForms.Cast(Of Form).Single(Function(X) X.Text.EndsWith("SaleFact4.rpt"))
                Dim T = CType(V.Controls.OfType(Of DataGridView).Single.DataSource, DataTable)
                V.Close()
                Assert.Equal({"Z9401 3", "Z9402 2"}, T.Rows.Cast(Of DataRow).Select(Function(R) String.Format("{0} {1}", R("GoodCode"), R("Amount"))).ToArray)
                CType(Members.Field(F, "ucDS"), UCSelector).ID = "1"
                Assert.Empty(Dialogs.Answering(Sub() CType(Members.Field(F, "radMenuItem1"), ToolStripItem).PerformClick()))
                Assert.Equal(1, G.RowCount)
                Dim Cal = CType(Members.Field(F, "startdate"), JALNETIXCalendar), Y = CType(Members.Field(Cal, "txtYear"), TextBox)
                Cal.TextDate = "1399/12/30"
                Members.Invoke(Y, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 1, 1, 0))
                Members.Invoke(Y, "OnKeyDown", New KeyEventArgs(Keys.Up))
                Assert.Equal("1400/12/29", Cal.TextDate)
                Y.Text = ""
                Members.Invoke(Y, "OnKeyDown", New KeyEventArgs(Keys.Up))
            End Sub)
    End Sub

    ' A ban (مدیریت ممنوع الفروش کالا, new): Z9401 banned to centre 1 from today; an order of it there is refused, one of Z9402 alone is saved.
    <Fact>
    Public Sub BannedGoodIsRefusedOnAnOrder()
        Parties()
        Screen(Of FrmProhibitGoodSaleHeader)("مدیریت ممنوع الفروش کالا",
            Sub(H)
                Dialogs.Answering(Of FrmProhibitGoodSaleEntry)(Sub() Click(H, "radMenuItem2"),
                    Sub(D)
                        CType(Members.Field(D, "cmbPGroup"), ComboBox).SelectedValue = 3
                        Pick(Btn(D, "انتخاب مشمولین"), "1")
                        Pick(Btn(D, "انتخاب کالا"), "Z9401")
                        Btn(D, "ثبت").PerformClick()
                    End Sub)
            End Sub)
        Assert.Equal({"Z9401 1 3 1"}, Rows("Select GoodCode, LTrim(RTrim(PCode)), PGroupID, StatusID From S_ProhibitGoodSale Where GoodCode Like N'Z94%'"))
        Screen(Of FrmSalesManager)("مديريت فروش",
            Sub(M)
                Assert.Contains(NewOrder(M, {"Z9401", 3D, 1000D}, {"Z9402", 2D, 2000D}), Function(T) T.Contains("ممنوع الفروش"))
                Assert.Empty(Rows("Select 1 From GRDBHeader Where DetailCode1 = 9401"))
                NewOrder(M, {"Z9402", 2D, 2000D})
            End Sub)
        Assert.Equal({"Z9402 2"}, Rows("Select b.GoodCode, b.Amount From GRDBHeader h Join GoodRDBase b On b.TypeNo = h.TypeNo And b.FinancYear = h.FinancYear And b.RDBaseNo = h.RDBaseNo Where h.DetailCode1 = 9401"))
    End Sub

    ' The customer entry the list's button opened (a window of its own): code, name, class and one particular typed, then saved.
    Friend Shared Sub EnterCustomer(ByVal Code As String, ByVal Name As String, ByVal Field As String, ByVal Value As String, Optional ByVal Cls As Integer = 94)
        Dim E = Application.OpenForms.OfType(Of FrmCustomerEntry).Single
        If Code <> "" Then
            CType(Members.Field(E, "txtCode"), TextBox).Text = Code : CType(Members.Field(E, "txtName"), TextBox).Text = Name
            CType(Members.Field(E, "cmbClass"), ComboBox).SelectedValue = Cls
        End If
        CType(Members.Field(E, "fields"), DataTable).Select("Field = '" & Field & "'")(0)("Value") = Value
        Assert.Empty(Dialogs.Answering(Sub() Btn(E, "ثبت").PerformClick()))
        Assert.False(E.Visible)
    End Sub

    ' تعریف مشتریان, new: customer 9403 of class 94 with his phone, listed once saved; then edited there and on اعتبارات مشتریان.
    <Fact>
    Public Sub NewCustomerIsSavedAndListed()
        Parties()
        Screen(Of ZenriRia.DistributionSystem.Customer.FrmCustomerHeader)("تعریف مشتریان",
            Sub(H)
                Click(H, "radMenuItem2")
                EnterCustomer("9403", "مشتري تازه", "Tel", "021-5550")
                Dialogs.Answering(Sub() Click(H, "radMenuItem1"))
                Dim G = CType(Members.Field(H, "gridBatch"), Janus.Windows.GridEX.GridEX)
                Assert.Contains("9403 مشتري تازه 021-5550", Enumerable.Range(0, G.RowCount).Select(Function(I) String.Format("{0} {1} {2}", G.GetRow(I).Cells("DetailAccCode").Value, G.GetRow(I).Cells("DetailAccDesc").Value, G.GetRow(I).Cells("Tel").Value)))
            End Sub)
        Assert.Equal({"9403 94 021-5550"}, Rows("Select a.DetailAccCode, a.DetailClass, c.Tel From A_DetailAccIdent a Join CompanyPersonIdent c On c.CompanyCode = a.DetailAccCode Where a.DetailAccCode = 9403"))
        ' Here and on اعتبارات مشتریان, 9403 listed by his code, the code box cleared, his row edited: the list reloads with every customer (9401 first),
        ' and his phone and credit are saved, not 9401's.
        For Each S In {"تعریف مشتریان", "اعتبارات مشتریان"}
            MainTests.FromRibbon("پخش", S,
                Sub(H)
                    Dim U = CType(Members.Field(H, "ucCustomer"), UCSelector)
                    U.ID = "9403"
                    Dialogs.Answering(Sub() Click(H, "radMenuItem1"))
                    U.ID = "-1"
                    Click(H, "radMenuItem3")
                    If S = "تعریف مشتریان" Then EnterCustomer("", "", "Tel", "021-5551") Else EnterCustomer("", "", "Dsc3", "6000")
                End Sub)
        Next
        Assert.Equal({"9401 021 ", "9403 021-5551 6000"}, Rows("Select CompanyCode, Tel, Dsc3 From CompanyPersonIdent Where CompanyCode In (9401, 9403) Order By CompanyCode"))
    End Sub

    ' اعتبارات مشتریان: 9401's credit set to 5000 on his row; his approved order of 7000 is then listed over credit, with the reason, where credit is checked.
    <Fact>
    Public Sub CreditSetOnTheCustomerIsCheckedOnHisApprovedOrder()
        Parties()
        Screen(Of ZenriRia.DistributionSystem.Customer.FrmCustomerEtebarat)("اعتبارات مشتریان",
            Sub(C)
                CType(Members.Field(C, "ucCustomer"), UCSelector).ID = "9401"
                Dialogs.Answering(Sub() Click(C, "radMenuItem1"))
                CType(Members.Field(C, "gridBatch"), Janus.Windows.GridEX.GridEX).Row = 0
                Click(C, "radMenuItem3")
                EnterCustomer("", "", "Dsc3", "5000")
            End Sub)
        Assert.Equal({"5000"}, Rows("Select Dsc3 From CompanyPersonIdent Where CompanyCode = 9401"))
        Screen(Of FrmSalesManager)("مديريت فروش",
            Sub(M)
                NewOrder(M, {"Z9401", 3D, 1000D}, {"Z9402", 2D, 2000D})
                Dim G = CType(Members.Field(M, "gridBasket"), Janus.Windows.GridEX.GridEX)
                Dialogs.Answering(Sub() Click(M, "radMenuItem1"))
                G.Row = Enumerable.Range(0, G.RowCount).Single(Function(I) Convert.ToString(G.GetRow(I).Cells("DetailCode1").Value) = "9401")
                Dialogs.Answering(Sub() Click(M, "radMenuItem7"))
                Dim Ok = CType(Members.Field(M, "gridOkOrder"), Janus.Windows.GridEX.GridEX)
                Assert.Empty(Dialogs.Answering(Sub() CType(Members.Field(M, "radMenuRetMain"), ToolStripMenuItem).DropDownItems(0).PerformClick()))
                Assert.Equal({"مانده مشتری با این سفارش از اعتبار او بیشتر است"}, Enumerable.Range(0, Ok.RowCount).Where(Function(I) Convert.ToString(Ok.GetRow(I).Cells("DetailCode1").Value) = "9401").Select(Function(I) CStr(Ok.GetRow(I).Cells("ErrorDesc").Value)))
            End Sub)
    End Sub

    ' مديريت فروش, invoices tab (the invoice's goods delivered with it): the invoice ticked and "چاپ A4 / فاکتور فروش" previews its two copies (016)
    ' with each line, its QR code and 7000 in all. (Its print, which counts the print on the invoice (010), needs a printer.)
    <Fact>
    Public Sub A4InvoicePreviewsEachLineWithItsQrCode()
        Parties()
        Dim No = Invoiced()
        Screen(Of FrmSalesManager)("مديريت فروش",
            Sub(M)
                CType(Members.Field(M, "ucCustomerFact"), UCSelector).ID = "9401"
                CType(Members.Field(M, "jalnetixCalendar3"), JALNETIXCalendar).TextDate = Pub1.curDate
                CType(Members.Field(M, "jalnetixCalendar4"), JALNETIXCalendar).TextDate = Pub1.curDate
                Assert.Empty(Dialogs.Answering(Sub() Click(M, "radMenuItem16")))
                Dim G = CType(Members.Field(M, "gridFact"), Janus.Windows.GridEX.GridEX)
                G.Row = 0
                G.GetRow(0).IsChecked = True
                Assert.Empty(Dialogs.Answering(Sub() Click(M, "radMenuItem26")))
                Dim V = Application.OpenForms.Cast(Of Form).Last
                Dim Cells = V.Controls.OfType(Of DataGridView).Single.Rows.Cast(Of DataGridViewRow).Select(Function(R) R.Cells.Cast(Of DataGridViewCell).Select(Function(C) CStr(C.Value)).ToArray).ToList
                Dim Head = Cells.First(Function(R) R.Contains("GoodCode"))
                Dim Lines = Cells.Where(Function(R) R(Array.IndexOf(Head, "GoodCode")) Like "Z940#").ToList
                Assert.Equal({"Z9401 3", "Z9402 2", "Z9401 3", "Z9402 2"}, Lines.Select(Function(R) R(Array.IndexOf(Head, "GoodCode")) & " " & R(Array.IndexOf(Head, "Amount"))))
                Assert.All(Lines, Sub(R) Assert.Equal("System.Drawing.Bitmap", R(Array.IndexOf(Head, "QRcode"))))
                Assert.All(Lines, Sub(R) Assert.Equal("7,000", R(Array.IndexOf(Head, "FactPrice"))))
                V.Close()
            End Sub)
    End Sub

    ' مدیریت فاکتورهای برگشتی, new: OK before an invoice is picked does nothing; of the invoice picked by centre and customer, 4 x Z9401 is refused (3 sold), 1 x Z9401 is taken back: a return
    ' invoice (13) of 1 x 1000 with its receipt (1810) of the good, listed against the invoice; deleting it leaves nothing of it.
    <Fact>
    Public Sub PartOfAnInvoiceIsReturnedAndTheReturnDeleted()
        Parties()
        Dim No = Invoiced()
        Screen(Of FrmFactReturnHeader)("مدیریت فاکتورهای برگشتی",
            Sub(H)
                Dialogs.Answering(Of FrmFactReturnEntry)(Sub() Click(H, "radMenuItem2"),
                    Sub(E)
                        Assert.Empty(Dialogs.Answering(Sub() Click(E, "btnOk")))
                        CType(Members.Field(E, "ucDS"), UCSelector).ID = "1"
                        CType(Members.Field(E, "ucCustomer"), UCSelector).ID = "9401"
                        Dim C = CType(Members.Field(E, "cmbFact"), ComboBox)
                        Assert.Equal(1, C.Items.Count)
                        Dim G = CType(Members.Field(E, "gridFactProd"), Janus.Windows.GridEX.GridEX)
                        Dim Row = Enumerable.Range(0, G.RowCount).Single(Function(I) CStr(G.GetRow(I).Cells("GoodCode").Value) = "Z9401")
                        G.GetRow(Row).Cells("RetQty").Value = 4
                        Assert.Equal({"تعداد برگشتی نباید از تعداد قابل برگشت بیشتر باشد"}, Dialogs.Answering(Sub() Click(E, "btnCheck")))
                        G.GetRow(Row).Cells("RetQty").Value = 1
                        Assert.Empty(Dialogs.Answering(Sub() Click(E, "btnCheck")))
                        Dialogs.Answering(Of FrmConfirmFactReturn)(Sub() Click(E, "btnOk"), Sub(F) Dialogs.Answering(Sub() Click(F, "btnOk")))
                    End Sub)
                Dim L = CType(Members.Field(H, "gridBasket"), Janus.Windows.GridEX.GridEX)
                Assert.Equal({"9401 " & No & " 1000"}, Enumerable.Range(0, L.RowCount).Select(Function(I) String.Format("{0} {1} {2}", L.GetRow(I).Cells("DetailCode1").Value, L.GetRow(I).Cells("BaseFactNo").Value, L.GetRow(I).Cells("Total").Value)))
            End Sub)
        Assert.Equal({"Z9401 1 1000"}, Rows("Select i.GoodCode, i.Amount, i.Fee From Fact f Join FactItem1 i On i.TypeNo = f.TypeNo And i.FinancYear = f.FinancYear And i.FactNo = f.FactNo Where f.TypeNo = 13 And f.DetailCode1 = 9401"))
        Assert.Equal({"1 1810 Z9401 1"}, Rows("Select h.RDType, h.TypeNo, d.GoodCode, d.Amount From GoodRecDlvH h Join GoodRecDlv d On d.idRD = h.idRD Where h.FactType = 13 And h.DetailCode = 9401"))
        Screen(Of FrmFactReturnHeader)("مدیریت فاکتورهای برگشتی",
            Sub(H)
                Dialogs.Answering(Sub() Click(H, "radMenuItem1"))
                CType(Members.Field(H, "gridBasket"), Janus.Windows.GridEX.GridEX).Row = 0
                Assert.Equal({"آیا برای حذف برگشتی مطمئن هستید؟"}, Dialogs.Answering(Sub() Click(H, "radMenuItem4")))
            End Sub)
        Assert.Empty(Rows("Select 1 From Fact Where TypeNo = 13 And DetailCode1 = 9401 Union All Select 1 From GoodRecDlvH Where FactType = 13 And DetailCode = 9401"))
    End Sub

    ' گزارش عملکرد ویزیتورها over the working day: visitor 9402's row holds his invoice of 5 goods for 7000 and no return (nor return invoice).
    <Fact>
    Public Sub VisitorReportSumsTheInvoiceOfTheVisitor()
        Parties()
        Invoiced()
        Screen(Of ZenriRia.DistributionSystem.Reports.Commercial.FrmRptSalesVisitor)("گزارش عملکرد ویزیتورها",
            Sub(R)
                CType(Members.Field(R, "startdate"), JALNETIXCalendar).TextDate = Pub1.curDate
                CType(Members.Field(R, "enddate"), JALNETIXCalendar).TextDate = Pub1.curDate
                Assert.Empty(Dialogs.Answering(Sub() Click(R, "btnOk")))
                Dim G = CType(Members.Field(R, "gridVisitor"), Janus.Windows.GridEX.GridEX)
                Assert.Equal({"1 0 5 7000 0"}, Enumerable.Range(0, G.RowCount).Where(Function(I) Convert.ToString(G.GetRow(I).Cells("DetailCode2").Value) = "9402").
                             Select(Function(I) String.Join(" ", {"CountFact", "CountFactRet", "SumAmount", "SumPrice", "RetPrice"}.Select(Function(C) CDbl(G.GetRow(I).Cells(C).Value)))))
            End Sub)
    End Sub

    ' 001 ساخت دیسک کلر (دريافت و پرداخت): a date picked for its "to" box is spelt out in words on the box (001's number-to-words); its year
    ' stepped down (Down key) from 1399/12/30 gives the last day of 1398's Esfand.
    <Fact>
    Public Sub ClearingDiskDateIsSpeltInWords()
        MainTests.FromRibbon("دريافت و پرداخت", "ساخت دیسک کلر",
            Sub(F)
                Dim C = CType(Members.Field(F, "txtToDate"), AcountExplorer.IDMCalendar)
                Dim T = CType(Members.Field(C, "toolTip1"), ToolTip)
                Dim Said = New List(Of String)
                For Each D In {({1405, 9, 24}), ({1403, 1, 13}), ({1399, 12, 30})}
                    C.CurrentDateTime = New Globalization.PersianCalendar().ToDateTime(D(0), D(1), D(2), 0, 0, 0, 0)
                    Said.Add(C.TextDate & " " & T.GetToolTip(CType(Members.Field(C, "lblDayText"), Control)))
                Next
                Assert.Equal({"1405/09/24 سه شنبه : بیست و چهارم آذر ماه یک هزار و چهارصد و پنج", "1403/01/13 دوشنبه : سیزدهم فروردین ماه یک هزار و چهارصد و سه",
                              "1399/12/30 شنبه : سیم اسفند ماه یک هزار و سیصد و نود و نه"}, Said)
                Dim Y = CType(Members.Field(C, "txtYear"), TextBox)
                Members.Invoke(Y, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
                Members.Invoke(Y, "OnKeyDown", New KeyEventArgs(Keys.Down))
                Assert.Equal("1398/12/29", C.TextDate)
            End Sub)
    End Sub

    ' مدیریت ممنوعیت دریافت جایزه: customer 9401 listed, his link "ثبت ممنوعیت دریافت جایزه" clicked bars him from prizes; a second click is refused.
    <Fact>
    Public Sub CustomerIsBarredFromPrizesOnce()
        Parties()
        Screen(Of ZenriRia.DistributionSystem.Customer.FrmDenyAssignPromotionToCustomer)("مدیریت ممنوعیت دریافت جایزه",
            Sub(D)
                CType(Members.Field(D, "ucCustomer"), UCSelector).ID = "9401"
                Assert.Empty(Dialogs.Answering(Sub() Click(D, "btnOk")))
                Dim G = CType(Members.Field(D, "gridBatch"), Janus.Windows.GridEX.GridEX)
                Dim Link = New DataGridViewCellEventArgs(G.Columns("Op").Index, 0)
                G.Row = 0
                Assert.Equal({"آیا برای ممنوعیت مشتری انتخابی مطمئن هستید؟"}, Dialogs.Answering(Sub() Members.Invoke(G, "OnCellContentClick", Link)))
                Assert.Equal({"آیا برای ممنوعیت مشتری انتخابی مطمئن هستید؟", "این مشتری هم اکنون از دریافت جایزه ممنوع است"}, Dialogs.Answering(Sub() Members.Invoke(G, "OnCellContentClick", Link)))
            End Sub)
        Assert.Equal({"9401 1"}, Rows("Select CustomerID, OpStatus From S_CustomerDenyToPromotion Where CustomerID = 9401"))
    End Sub

    ' مدیریت ممنوعیت برگشت کالا, new: Z9401 may not be taken back from centre 1, listed over a range around it; a return of it from 9401's invoice is refused at
    ' saving, also once its quantity is cleared after the check, with nothing saved.
    <Fact>
    Public Sub ReturnOfABannedGoodIsRefused()
        Parties()
        Invoiced()
        Screen(Of FrmProhibitGoodRetHeader)("مدیریت ممنوعیت برگشت کالا",
            Sub(H)
                Dialogs.Answering(Of FrmProhibitGoodRetEntry)(Sub() Click(H, "radMenuItem2"),
                    Sub(D)
                        Boxes(D).Single.SelectedValue = 3
                        Pick(Btn(D, "انتخاب مشمولین"), "1")
                        Pick(Btn(D, "انتخاب کالا"), "Z9401")
                        Btn(D, "ثبت").PerformClick()
                    End Sub)
                CType(Members.Field(H, "startdate"), JALNETIXCalendar).TextDate = "1300/01/01"
                CType(Members.Field(H, "enddate"), JALNETIXCalendar).TextDate = "1499/12/29"
                Click(H, "radMenuItem1")
                Dim P = CType(Members.Field(H, "gridProd"), Janus.Windows.GridEX.GridEX)
                Assert.Contains("Z9401", Enumerable.Range(0, P.RowCount).Select(Function(I) CStr(P.GetRow(I).Cells("GoodCode").Value)))
            End Sub)
        Dim Msgs, Cleared As List(Of String)
        Screen(Of FrmFactReturnHeader)("مدیریت فاکتورهای برگشتی",
            Sub(H)
                Dialogs.Answering(Of FrmFactReturnEntry)(Sub() Click(H, "radMenuItem2"),
                    Sub(E)
                        CType(Members.Field(E, "ucDS"), UCSelector).ID = "1"
                        CType(Members.Field(E, "ucCustomer"), UCSelector).ID = "9401"
                        Dim G = CType(Members.Field(E, "gridFactProd"), Janus.Windows.GridEX.GridEX)
                        Dim Qty = G.GetRow(Enumerable.Range(0, G.RowCount).Single(Function(I) CStr(G.GetRow(I).Cells("GoodCode").Value) = "Z9401")).Cells("RetQty")
                        Qty.Value = 1
                        Dialogs.Answering(Sub() Click(E, "btnCheck"))
                        Msgs = Dialogs.Answering(Sub() Click(E, "btnOk"))
                        Qty.Value = DBNull.Value
                        Cleared = Dialogs.Answering(Sub() Click(E, "btnOk"))
                        E.Close()
                    End Sub)
            End Sub)
        Assert.Equal({"کالای ممنوع برای مرجوعی موجود می باشد لطفا کالاهای ممنوع مشاهده و از لیست مرجوعی ها حدف گردد. "}, Msgs)
        Assert.Equal(Msgs, Cleared)
        Assert.Empty(Rows("Select 1 From Fact Where TypeNo = 13 And DetailCode1 = 9401"))
    End Sub

    ' The combo boxes on a form built in code (the return-ban entry keeps its own in its base class).
    Private Shared Function Boxes(ByVal C As Control) As IEnumerable(Of ComboBox)
        Return If(TypeOf C Is ComboBox, {CType(C, ComboBox)}, C.Controls.Cast(Of Control).SelectMany(Function(X) Boxes(X)))
    End Function
End Class
