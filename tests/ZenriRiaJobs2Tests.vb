Imports JMPUB
Imports Xunit
Imports ZenriRia
Imports ZenriRia.DistributionSystem.Commercial
Imports ZenriRia.DistributionSystem.Sales
Imports J = Tests.ZenriRiaJobsTests

' 011's "پخش" screens, continued: promotions and the prize they give on an order, quotas, the pro-forma, reports.
Public Class ZenriRiaJobs2Tests
    ' ZenriRiaJobsTests' parties, with the goods in group 9431 of supplier 9431 (class 95), their prices and 10 of each received at centre 1, entered on
    ' their screens (ZenriRiaJobs5Tests.Entered); the supplier's particulars row, which the promotions list needs and no screen writes for a
    ' supplier's class (011's customer screen takes customers' classes, 012's سهامداران kinds 2 and 3); no promotion of 9431 left.
    Private Shared Sub Parties()
        NoPromotion()
        ZenriRiaJobs5Tests.Entered()
        J.Parties()
        Ui.Run(Sub() SQLLib.ExecuteX("If Not Exists (Select 1 From CompanyPersonIdent Where CompanyCode = 9431) Insert Into CompanyPersonIdent (CompanyCode) Values (9431)"))
    End Sub

    ' No promotion of supplier 9431 nor prize of an order of 9401 left (so no later order is offered its prize).
    Private Shared Sub NoPromotion()
        Ui.Run(Sub()
                   TestDb.LoggedIn()
                   SQLLib.ExecuteX("Delete From S_SalesPromotion Where PromotionID In (Select PromotionID From S_PromotionHeader Where SupplierID = 9431) Or OrderID In (Select idGRDB From GRDBHeader Where DetailCode1 = 9401)" &
                                   " Delete From S_PromotionPrizeDetails Where PrizeID In (Select PrizeID From S_PromotionPrizeHeader Where ConditionID In (Select ConditionID From S_PromotionConditions Where PromotionID In (Select PromotionID From S_PromotionHeader Where SupplierID = 9431)))" &
                                   " Delete From S_PromotionPrizeHeader Where ConditionID In (Select ConditionID From S_PromotionConditions Where PromotionID In (Select PromotionID From S_PromotionHeader Where SupplierID = 9431))" &
                                   " Delete From S_PromotionConditionBasket Where ConditionID In (Select ConditionID From S_PromotionConditions Where PromotionID In (Select PromotionID From S_PromotionHeader Where SupplierID = 9431))" &
                                   " Delete From S_PromotionConditions Where PromotionID In (Select PromotionID From S_PromotionHeader Where SupplierID = 9431) Delete From S_PromotionHeader Where SupplierID = 9431")
               End Sub)
    End Sub

    ' Runs Act and answers Yes (the first button) to each question it asks; the other message boxes are closed; the texts shown.
    Private Shared Function Yes(ByVal Act As Action) As List(Of String)
        Dim Texts As New List(Of String)
        Dim Tm As New Timer With {.Interval = 300}
        AddHandler Tm.Tick, Sub()
                                For Each F As Form In Application.OpenForms.Cast(Of Form).Where(Function(X) X.GetType.Name.Contains("MessageBox")).ToList()
                                    Dim Fld = F.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                                    Texts.Add(If(Fld Is Nothing, F.Text, CStr(Fld.GetValue(F))))
                                    Dim B = F.Controls.OfType(Of Button).ToList
                                    If B.Count = 1 Then F.Close() Else B.First.PerformClick()
                                Next
                            End Sub
        Tm.Start()
        Try
            Act()
        Finally
            Tm.Dispose()
        End Try
        Return Texts
    End Function

    ' Pumps the screen's messages until its background load has given its grid back.
    Private Shared Sub Loaded(ByVal G As Control)
        Dim Until = Now.AddSeconds(20)
        Do Until G.Enabled OrElse Now > Until
            Application.DoEvents()
            Threading.Thread.Sleep(50)
        Loop
    End Sub

    ' A promotion (ليست جوايز و تخفيفات, new) of supplier 9431: 2 or more of Z9401 on a line earn one Z9402 to be chosen; approved, its condition is found
    ' on the "مرور جوایز و تخفیفات" page by its search with no kind ticked, and an order of 3 x Z9401 offers it in the prize-choice dialog and the
    ' order keeps the prize ticked there; on its prize test a basket line deleted keeps the prize the other lines still earn. A condition without its
    ' amount is refused first.
    <Fact>
    Public Sub PromotionGivesTheChosenPrizeOnAnOrder()
        Parties()
        Dim Offered As String() = Nothing, Kept As String() = Nothing, Shown As String() = Nothing
        Try
            J.Screen(Of FrmPromotionHeader)("ليست جوايز و تخفيفات",
                Sub(H)
                    Dialogs.Answering(Of FrmPromotionEntry)(Sub() J.Click(H, "radMenuItem2"),
                        Sub(E)
                            CType(Members.Field(E, "UCSupplier"), UCSelector).ID = "9431"
                            CType(Members.Field(E, "txtName"), Control).Text = "جايزه آزمون"
                            CType(Members.Field(E, "startdate"), JALNETIXCalendar).TextDate = Pub1.curDate
                            CType(Members.Field(E, "enddate"), JALNETIXCalendar).TextDate = "1499/12/29"
                            Assert.Equal({"آیا برای ثبت مطمئن هستید؟"}, Yes(Sub() J.Click(E, "btnOk")))
                            Dialogs.Answering(Of FrmPromotionConditionEntry)(Sub() J.Click(E, "btnNew"),
                                Sub(C)
                                    Assert.Equal({"مقدار شرط را وارد کنید"}, Dialogs.Answering(Sub() J.Click(C, "btnOk")))
                                    CType(Members.Field(C, "txtConditionAmount"), Control).Text = "2"
                                    Assert.Empty(Dialogs.Answering(Sub() J.Click(C, "btnOk")))
                                    J.Pick(CType(Members.Field(C, "radButton2"), Button), "Z9401")
                                    CType(Members.Field(C, "rdbSelective"), RadioButton).Checked = True
                                    Dialogs.Answering(Of FrmPromotionPrizeSelectiveEntry)(Sub() J.Click(C, "btnNew"),
                                        Sub(P)
                                            CType(Members.Field(P, "UCProd"), UCSelector).ID = "Z9402"
                                            CType(Members.Field(P, "chkQty"), CheckBox).Checked = True
                                            CType(Members.Field(P, "txtQtyA"), TextBox).Text = "1"
                                            Assert.Empty(Dialogs.Answering(Sub() J.Click(P, "radButton1")))
                                            J.Click(P, "radButton7")
                                        End Sub)
                                    C.Close()
                                End Sub)
                            E.Close()
                        End Sub)
                    Dim G = CType(Members.Field(H, "gridPromotion"), Janus.Windows.GridEX.GridEX)
                    Loaded(G)
                    CType(Members.Field(H, "comboBox1"), ComboBox).SelectedIndex = 1
                    J.Click(H, "radMenuItem1")
                    Loaded(G)
                    G.Row = Enumerable.Range(0, G.RowCount).Single(Function(I) Convert.ToString(G.GetRow(I).Cells("SupplierID").Value) = "9431")
                    Yes(Sub() J.Click(H, "radMenuItem7"))
                    Loaded(G)
                    Members.Field(H, "radPageView1").SelectedPage = Members.Field(H, "radPageViewPage2")
                    Assert.Empty(Dialogs.Answering(Sub() J.Click(H, "btnOk")))
                    Dim Found = CType(CType(Members.Field(H, "gridCondition"), Janus.Windows.GridEX.GridEX).DataSource, DataTable)
                    Assert.Equal({"2"}, Found.Rows.Cast(Of DataRow).Select(Function(R) Convert.ToString(R("Amount"))))
                End Sub)
            Assert.Equal({"1 2 Z9401 2 Z9402 1"}, J.Rows("Select h.PromotionStatus, c.Amount, b.GoodCode, p.PrizeType, d.GoodCode, d.PrizeQty From S_PromotionHeader h Join S_PromotionConditions c On c.PromotionID = h.PromotionID" &
                                                        " Join S_PromotionConditionBasket b On b.ConditionID = c.ConditionID Join S_PromotionPrizeHeader p On p.ConditionID = c.ConditionID Join S_PromotionPrizeDetails d On d.PrizeID = p.PrizeID Where h.SupplierID = 9431"))
            J.Screen(Of FrmSalesManager)("مديريت فروش",
                Sub(M)
                    Dialogs.Answering(Of FrmOrderEntry)(Sub() J.Click(M, "radMenuItem2"),
                        Sub(E)
                            E.DSID = "1" : E.Customer = "9401" : E.VisitorID = "9402"
                            Dim P = CType(Members.Field(E, "gridProd"), Janus.Windows.GridEX.GridEX)
                            P.Row = Enumerable.Range(0, P.RowCount).Single(Function(I) Convert.ToString(P.GetRow(I).Cells("GoodCode").Value) = "Z9401")
                            Dialogs.Answering(Of Form)(Sub() Members.Invoke(P, "OnDoubleClick", EventArgs.Empty),
                                Sub(D)
                                    If TypeOf D Is FrmOrderProdEntry Then
                                        CType(Members.Field(D, "txtQty1"), TextBox).Text = "3"
                                        J.Click(D, "btnOk")
                                    ElseIf TypeOf D Is FrmPrizeSelect Then
                                        Dim T = D.Controls.OfType(Of DataGridView).Single
                                        Offered = T.Rows.Cast(Of DataGridViewRow).Select(Function(R) CStr(R.Cells("GoodCode").Value & " " & R.Cells("ProQty").Value)).ToArray
                                        T.Rows(0).Cells("Selected").Value = True
                                        J.Btn(D, "تایید").PerformClick()
                                    End If
                                End Sub)
                            Dialogs.Answering(Sub() J.Click(E, "btnOk"))
                            E.Close()
                        End Sub)
                End Sub)
            Kept = J.Rows("Select s.GoodCode, s.ProQty From S_SalesPromotion s Join GRDBHeader h On h.idGRDB = s.OrderID Where h.DetailCode1 = 9401")
            ' The prize test on the new (not yet approved) promotions offers no prize of the approved one for 3 x Z9401.
            Dim Trial As New List(Of String)
            J.Screen(Of FrmPromotionHeader)("ليست جوايز و تخفيفات",
                Sub(H)
                    Dialogs.Answering(Of FrmPromotionTest)(Sub() J.Click(H, "radMenuItem5"),
                        Sub(T)
                            CType(Members.Field(T, "radioButton2"), RadioButton).Checked = True
                            Dim P = CType(Members.Field(T, "gridProd"), Janus.Windows.GridEX.GridEX)
                            P.Row = Enumerable.Range(0, P.RowCount).Single(Function(I) Convert.ToString(P.GetRow(I).Cells("GoodCode").Value) = "Z9401")
                            Dialogs.Answering(Of Form)(Sub() Members.Invoke(P, "OnCellDoubleClick", New DataGridViewCellEventArgs(0, P.Row)),
                                Sub(D)
                                    If TypeOf D Is FrmOrderProdEntry OrElse TypeOf D Is FrmPrizeSelect Then Trial.Add(D.GetType.Name)
                                    If TypeOf D Is FrmOrderProdEntry Then CType(Members.Field(D, "txtQty1"), TextBox).Text = "3" : J.Click(D, "btnOk")
                                    If TypeOf D Is FrmPrizeSelect Then D.Close()
                                End Sub)
                            T.Close()
                        End Sub)
                End Sub)
            Assert.Equal({"FrmOrderProdEntry"}, Trial)
            ' The prize test ("تست جوایز"): 1 x Z9402, then 3 x Z9401 with its prize chosen; Z9402 deleted from the basket keeps the prize 3 x Z9401 still earns.
            J.Screen(Of FrmPromotionHeader)("ليست جوايز و تخفيفات",
                Sub(H)
                    Dialogs.Answering(Of FrmPromotionTest)(Sub() J.Click(H, "radMenuItem5"),
                        Sub(T)
                            Dim P = CType(Members.Field(T, "gridProd"), Janus.Windows.GridEX.GridEX)
                            For Each Q In {({"Z9402", "1"}), ({"Z9401", "3"})}
                                P.Row = Enumerable.Range(0, P.RowCount).Single(Function(I) Convert.ToString(P.GetRow(I).Cells("GoodCode").Value) = Q(0))
                                Dialogs.Answering(Of Form)(Sub() Members.Invoke(P, "OnCellDoubleClick", New DataGridViewCellEventArgs(0, P.Row)),
                                    Sub(D)
                                        If TypeOf D Is FrmOrderProdEntry Then
                                            CType(Members.Field(D, "txtQty1"), TextBox).Text = Q(1)
                                            J.Click(D, "btnOk")
                                        ElseIf TypeOf D Is FrmPrizeSelect Then
                                            D.Controls.OfType(Of DataGridView).Single.Rows(0).Cells("Selected").Value = True
                                            J.Btn(D, "تایید").PerformClick()
                                        End If
                                    End Sub)
                            Next
                            Dim B = CType(Members.Field(T, "gridBasket"), Janus.Windows.GridEX.GridEX)
                            B.Row = Enumerable.Range(0, B.RowCount).Single(Function(I) Convert.ToString(B.GetRow(I).Cells("GoodCode").Value) = "Z9402")
                            Dialogs.Answering(Sub() Members.Invoke(B, "OnCellContentClick", New DataGridViewCellEventArgs(B.Columns("Delete").Index, B.Row)))
                            Shown = ZenriRiaJobs3Tests.Lines(CType(Members.Field(T, "gridEX1"), Janus.Windows.GridEX.GridEX), "GoodCode", "ProQty")
                            T.Close()
                        End Sub)
                End Sub)
        Finally
            NoPromotion()
        End Try
        Assert.Equal({"Z9402 1"}, Offered)
        Assert.Equal({"Z9402 1"}, Kept)
        Assert.Equal({"Z9402 1"}, Shown)
    End Sub

    ' A quota (سهمیه بندی کالا, new): saved without goods it is refused; its goods are not picked before its kind; with its centre taken off the list again
    ' it is refused for no one; 5 of Z9401 per invoice line at centre 1 (picked again) is saved active with its good and centre, and listed by a search
    ' whose range holds its whole period, and by one for two goods, Z9401 among them.
    <Fact>
    Public Sub QuotaIsSavedWithItsGoodAndCentre()
        J.Parties()
        Ui.Run(Sub() SQLLib.ExecuteX("Delete From S_SalesLimitationDetails Where LimitID In (Select LimitID From S_SaleLimitationGoodCode Where GoodCode Like N'Z94%')" &
                                     " Delete From S_SalesLimitation Where LimitID In (Select LimitID From S_SaleLimitationGoodCode Where GoodCode Like N'Z94%') Delete From S_SaleLimitationGoodCode Where GoodCode Like N'Z94%'"))
        J.Screen(Of FrmLimitationGoodSaleHeader)("سهمیه بندی کالا",
            Sub(H)
                Dialogs.Answering(Of ZenriRia.DistributionSystem.FrmLimitationGoodSaleEntry)(Sub() J.Click(H, "radMenuItem2"),
                    Sub(D)
                        CType(Members.Field(D, "txtName"), Control).Text = "5"
                        Assert.Equal({"آیا برای ثبت نهایی مطمئن هستید؟", "کالا انتخاب نشده است"}, Yes(Sub() J.Click(D, "btnOk")))
                        CType(Members.Field(D, "startdate"), JALNETIXCalendar).TextDate = Pub1.curDate
                        CType(Members.Field(D, "enddate"), JALNETIXCalendar).TextDate = "1499/12/29"
                        CType(Members.Field(D, "cmbPGroup"), ComboBox).SelectedValue = 3
                        J.Pick(CType(Members.Field(D, "uiButton5"), Button), "1")
                        Assert.Equal({"نوع اعمال را انتخاب کنید"}, Dialogs.Answering(Of ZenriRia.UC.FrmShowDataSelector)(Sub() J.Click(D, "radButton2"), Sub(S) S.Close()))
                        CType(Members.Field(D, "cmbType"), ComboBox).SelectedIndex = 0
                        J.Pick(CType(Members.Field(D, "radButton2"), Button), "Z9401")
                        Dim P = CType(Members.Field(D, "gridPermision"), Janus.Windows.GridEX.GridEX)
                        P.Row = 0
                        Members.Invoke(P, "OnCellContentClick", New DataGridViewCellEventArgs(P.Columns("Deleted").Index, 0))
                        Assert.Equal({"آیا برای ثبت نهایی مطمئن هستید؟", "مشمولین سهمیه انتخاب نشده اند"}, Yes(Sub() J.Click(D, "btnOk")))
                        J.Pick(CType(Members.Field(D, "uiButton5"), Button), "1")
                        Assert.Equal({"آیا برای ثبت نهایی مطمئن هستید؟"}, Yes(Sub() J.Click(D, "btnOk")))
                    End Sub)
                ' Listed by a search from 1400 to 1500, which its whole period lies inside.
                CType(Members.Field(H, "startdate"), JALNETIXCalendar).TextDate = "1400/01/01"
                CType(Members.Field(H, "enddate"), JALNETIXCalendar).TextDate = "1500/01/01"
                J.Click(H, "radMenuItem1")
                Dim G = CType(Members.Field(H, "gridProd"), Janus.Windows.GridEX.GridEX)
                Assert.Equal({Pub1.curDate & " 1499/12/29 5.00"}, ZenriRiaJobs3Tests.Lines(G, "StartDate", "EndDate", "LimitAmount"))
                ' Searched again for Z9402 and Z9401 picked together (the list sorted by code, last first): the quota of Z9401 is listed.
                Dialogs.Answering(Of ZenriRia.UC.FrmShowDataSelector)(Sub() J.Click(H, "radButton2"),
                    Sub(S)
                        Dim P = CType(Members.Field(S, "gridEX1"), Janus.Windows.GridEX.GridEX)
                        P.Sort(P.Columns("ID"), System.ComponentModel.ListSortDirection.Descending)
                        For Each I In Enumerable.Range(0, P.RowCount).Where(Function(X) CStr(P.GetRow(X).Cells("ID").Value).Trim Like "Z940[12]")
                            P.Row = I : P.CurrentRow.Cells(0).Value = True
                        Next
                        J.Click(S, "uiButton1")
                    End Sub)
                Assert.Equal({Pub1.curDate & " 1499/12/29 5.00"}, ZenriRiaJobs3Tests.Lines(G, "StartDate", "EndDate", "LimitAmount"))
            End Sub)
        Assert.Equal({"5.00 1 1 Z9401 1 3"}, J.Rows("Select l.LimitAmount, l.LimitType, l.LimitStatus, g.GoodCode, d.PCode, d.PGroupID From S_SalesLimitation l Join S_SaleLimitationGoodCode g On g.LimitID = l.LimitID" &
                                                  " Join S_SalesLimitationDetails d On d.LimitID = l.LimitID Where g.GoodCode Like N'Z94%'"))
    End Sub

    ' A customer request (مدیریت درخواست های مشتری ...): edit, delete and view with no row listed do nothing; new, without goods it is refused; with 3 x Z9401 and 1 x Z9402 it is saved, listed for customer 9401 and printed as a pro-forma.
    <Fact>
    Public Sub RequestIsSavedListedAndPrintedAsAProForma()
        Parties()
        Ui.Run(Sub() SQLLib.ExecuteX("Delete From GoodRDBaseTemp Where GoodCode Like N'Z94%' Delete From GRDBHeaderTemp Where DetailCode1 = 9401"))
        J.Screen(Of FrmOrderTempHeader)("مدیریت درخواست های مشتری (چاپ پیش فاکتور بدون کنترل موجودی)",
            Sub(H)
                Assert.Empty(Dialogs.Answering(Sub() Array.ForEach({"radMenuItem3", "radMenuItem4", "radMenuItem5"}, Sub(B) J.Click(H, B))))
                Dialogs.Answering(Of FrmOrderTempEntry)(Sub() J.Click(H, "radMenuItem2"),
                    Sub(E)
                        E.DSID = "1" : E.Customer = "9401" : E.VisitorID = "9402"
                        Assert.Equal({"کالایی انتخاب نشده است"}, Dialogs.Answering(Sub() J.Btn(E, "ثبت").PerformClick()))
                        J.Pick(J.Btn(E, "افزودن کالا"), "Z9401")
                        J.Pick(J.Btn(E, "افزودن کالا"), "Z9402")
                        E.Controls.OfType(Of DataGridView).Single.Rows(0).Cells("Amount").Value = 3D
                        Assert.Empty(Dialogs.Answering(Sub() J.Btn(E, "ثبت").PerformClick()))
                    End Sub)
                CType(Members.Field(H, "ucCustomer"), UCSelector).ID = "9401"
                CType(Members.Field(H, "startdate"), JALNETIXCalendar).TextDate = Pub1.curDate
                CType(Members.Field(H, "enddate"), JALNETIXCalendar).TextDate = Pub1.curDate
                J.Click(H, "radMenuItem1")
                Dim G = CType(Members.Field(H, "gridBasket"), Janus.Windows.GridEX.GridEX)
                Assert.Equal({"9401 9402 5000"}, Enumerable.Range(0, G.RowCount).Select(Function(I) String.Join(" ", {"DetailCode1", "DetailCode2", "SumPrice"}.Select(Function(C) G.GetRow(I).Cells(C).Value))).ToArray)
                G.Row = 0
                Assert.Empty(Dialogs.Answering(Sub() J.Click(H, "radMenuItem8")))
                Dim V = Application.OpenForms.Cast(Of Form).Single(Function(X) X.Text.EndsWith("235047.rpt"))
                Dim T = CType(V.Controls.OfType(Of DataGridView).Single.DataSource, DataTable)
                V.Close()
                Assert.Equal({"Z9401 3 3000", "Z9402 1 2000"}, T.Rows.Cast(Of DataRow).Select(Function(R) String.Format("{0} {1} {2}", R("GoodCode"), R("Amount"), R("Price"))).OrderBy(Function(X) X).ToArray)
            End Sub)
    End Sub
End Class
