Imports JMPUB
Imports InvAcc
Imports Xunit

' Costing tail of inventory accounting (013_InvAcc) from frmMain's ribbon: consignment to final, in-transit difference, product costing,
' material shares, price-circular adjustments.
Public Class InvAccCosting4Tests
    ' Clicks a button of the inventory-accounting tab and hands the screen it opened to Check (no error dialog on the way).
    Private Shared Sub FromRibbon(Of T As Form)(ByVal Button As String, ByVal Check As Action(Of T))
        MainTests.FromRibbon("حسابداري انبار", Button, Sub(F) Check(CType(F, T)))
    End Sub

    ' A control the screen keeps private, by its name.
    Private Shared Function Ctl(Of T As Control)(ByVal F As Form, ByVal Name As String) As T
        Return CType(F.Controls.Find(Name, True)(0), T)
    End Function

    ' Supplier group Code (detail account Code) under the consignment suppliers' group 416, holding the goods of category Code; returns its GId.
    Private Shared Function Supplier(ByVal Code As Integer) As Integer
        SQLLib.ExecuteX("Delete From A_DetailAccIdent Where DetailAccCode = " & Code & " Delete From GoodGroup Where Capacity = " & Code &
                        " Insert Into A_DetailAccIdent (DetailAccCode, DetailAccDesc, DetailClass) Values (" & Code & ", N'تامين كننده آزمون', 1)" &
                        " Insert Into GoodGroup (GName, PGId, Capacity) Values (N'تامين كننده آزمون', 416, " & Code & ")")
        Dim GId As Integer = CInt(TestDb.Scalar("Select GID From GoodGroup Where Capacity = " & Code))
        SQLLib.ExecuteX("Update Good Set GID = " & GId & " Where CatCode = " & Code)
        Return GId
    End Function

    ' The goods of supplier 9741 delivered in Azar (9741-1: 4 at its receipt fee 100) are drafted; the fee typed 120 makes the price 480;
    ' the draft is saved, its voucher debits stock and credits the supplier 480 on the month's last day; the saved draft is then refused a
    ' change until the voucher is deleted; the draft is deleted.
    <Fact>
    Public Sub ConsignmentSalesOfTheMonthBecomeAFinalPurchaseVoucher()
        Dim GId As Integer
        Ui.Run(Sub()
                   InvAccCostingTests.Seed(9741, 97401)
                   GId = Supplier(9741)
               End Sub)
        Dim Draft As Func(Of String) = Function() String.Join(" ", SQLLib.SelectX("Select GoodCode, PSaleAmount, PSaleFee, PSalePrice, IsNull(TempDocNo, 0) From I_AmaniToGhati Where GID = " & GId).Rows.Cast(Of DataRow).Select(Function(R) String.Join("/", R.ItemArray)))
        Try
            FromRibbon(Of frmConvertDocAtoG)("سند تبدیل امانی به قطعی",
                       Sub(F)
                           Dim G = F.fgList
                           F.CmbCompany.SelectedIndex = CType(F.CmbCompany.DataSource, DataTable).Rows.IndexOf(CType(F.CmbCompany.DataSource, DataTable).Select("GId = " & GId)(0))
                           Ctl(Of ComboBox)(F, "FMonth").SelectedIndex = 8
                           F.CmdRet.PerformClick()
                           Assert.Equal(3, G.Rows)
                           Assert.Equal({"9741-1", "4", "100", "400"}, {G.TextMatrix(2, 5), G.TextMatrix(2, 7), G.TextMatrix(2, 8), G.TextMatrix(2, 9)})
                           G.Select(2, 8) : G.StartEditing(2, 8) : G.EditText = "120" : G.FinishEditing()
                           Assert.Equal({"480", "480"}, {G.TextMatrix(2, 9), G.TextMatrix(2, 19)})
                           Assert.Equal({".ثبت موقت انجام شد"}, InvAccCostingTests.SayingYes(Sub() F.okbutton.PerformClick()).ToArray())
                           Assert.Equal("9741-1/4/120/480/0", Draft())
                           Assert.Equal({" عمليات انجام شد "}, InvAccCostingTests.SayingYes(Sub() F.CmdDocIns.PerformClick()).ToArray())
                           Dim DocNo As String = G.TextMatrix(2, 21)
                           Assert.Equal("11101:480/0 11301:0/480", String.Join(" ", SQLLib.SelectX("Select AstAccCode, DebtPrice, CredPrice From A_AccDocItems Where FinancYear = N'1405' And TempDocNo = " & DocNo & " Order By idRow").Rows.Cast(Of DataRow).Select(Function(R) R(0) & ":" & CDec(R(1)) & "/" & CDec(R(2)))))
                           Assert.Equal("1405/09/30 9741", String.Join(" ", SQLLib.SelectX("Select D.strDocDate, I.DetailAccCode From A_AccDocuments D Join A_AccDocItems I On I.FinancYear = D.FinancYear And I.TempDocNo = D.TempDocNo Where D.FinancYear = N'1405' And D.TempDocNo = " & DocNo & " And I.CredPrice > 0").Rows(0).ItemArray))
                           Assert.Contains(InvAccCostingTests.SayingYes(Sub() F.okbutton.PerformClick()), Function(S) S.Contains(DocNo & " .در سیستم موجود است"))
                           Assert.Contains(".حذف سند انجام شد", InvAccCostingTests.SayingYes(Sub() F.CmdDocDel.PerformClick()))
                           Assert.Equal(0, CInt(TestDb.Scalar("Select Count(*) From A_AccDocuments Where FinancYear = N'1405' And TempDocNo = " & DocNo)))
                           Assert.Equal("9741-1/4/120/480/0", Draft())
                           InvAccCostingTests.SayingYes(Sub() F.CmdDelAll.PerformClick())
                       End Sub)
            Assert.Equal("", Draft())
        Finally
            Ui.Run(Sub() SQLLib.ExecuteX("Delete From I_AmaniToGhati Where GID = " & GId & " Delete From GoodGroup Where GID = " & GId & " Delete From A_DetailAccIdent Where DetailAccCode = 9741"))
        End Try
    End Sub

    ' At the year's end 2 of the 3 of 9742-1 sent by transfer delivery 1703 (1 received by receipt 1704 based on it) are still in transit:
    ' source type 1703 ticks its adjustment types 2106/2107; the adjustment receipt (based on the line, which closes it) and delivery of 2 at
    ' the fee 100 are saved with their vouchers; a second run finds nothing in transit and is refused.
    <Fact>
    Public Sub InTransitDifferenceIsPostedAtTheYearsEnd()
        Ui.Run(Sub()
                   InvAccCostingTests.Seed(9742, 97411)
                   InvAccCostingTests.TypeEntered(2, 1703, "حواله انتقال", 3)
                   InvAccCostingTests.TypeEntered(1, 1704, "رسيد انتقال", 3, 1703)
                   InvAccCostingTests.TypeEntered(1, 2106, "رسيد تعديل بين راهي", 7)
                   InvAccCostingTests.TypeEntered(2, 2107, "حواله تعديل بين راهي", 7)
                   SQLLib.ExecuteX("Insert Into GoodRecDlvH (RDType, FinancYear, InvCode, RDNo, TypeNo, RDDate, StrDate) Values (2, N'1405', 1, 97414, 1703, " & DateConvert.DtoN("1405/09/20") & ", N'1405/09/20')" &
                                   " Insert Into GoodRecDlv (idRD, RDType, FinancYear, InvCode, RDNo, GoodCode, Amount, Fee, Price) Select idRD, 2, N'1405', 1, 97414, N'9742-1', 3, 100, 300 From GoodRecDlvH Where RDType = 2 And RDNo = 97414" &
                                   " Insert Into GoodRecDlvH (RDType, FinancYear, InvCode, RDNo, TypeNo, RDDate, StrDate) Values (1, N'1405', 1, 97414, 1704, " & DateConvert.DtoN("1405/09/21") & ", N'1405/09/21')" &
                                   " Insert Into GoodRecDlv (idRD, RDType, FinancYear, InvCode, RDNo, GoodCode, Amount, Fee, Price, idBaseRD) Select H.idRD, 1, N'1405', 1, 97414, N'9742-1', 1, 100, 100, D.RD_UID From GoodRecDlvH H, GoodRecDlv D Where H.RDType = 1 And H.RDNo = 97414 And D.RDType = 2 And D.RDNo = 97414")
               End Sub)
        Dim Posted As Func(Of String) = Function() String.Join(" ", SQLLib.SelectX("Select H.TypeNo, H.StrDate, D.Amount, D.Price, Case When H.idEstDoc Is Null Then 0 Else 1 End From GoodRecDlvH H Join GoodRecDlv D On D.idRD = H.idRD Where H.TypeNo In (2106, 2107) And D.GoodCode = N'9742-1' Order By H.RDType").Rows.Cast(Of DataRow).Select(Function(R) String.Join("/", R.ItemArray)))
        Try
            FromRibbon(Of frmDocBeineRahi)("ثبت سند اختلاف بین راهی انبار(انتهای دوره مالی)",
                       Sub(F)
                           Dim Source = Ctl(Of ComboBox)(F, "CmbSource")
                           Source.SelectedIndex = CType(Source.DataSource, DataTable).Rows.IndexOf(CType(Source.DataSource, DataTable).Select("RecDlvType = 1703")(0))
                           Assert.Equal({"2106", "2107"}, {CStr(Ctl(Of DevExpress.XtraEditors.CheckedComboBoxEdit)(F, "chkComboRecDest").EditValue), CStr(Ctl(Of DevExpress.XtraEditors.CheckedComboBoxEdit)(F, "chkComboDlvDest").EditValue)})
                           Ctl(Of CheckBox)(F, "chkRD").Checked = True
                           F.mseToDate.Text = "1405/12/29"
                           Assert.Equal({" عمليات انجام شد "}, InvAccCostingTests.SayingYes(Sub() F.okbutton.PerformClick()).ToArray())
                           Assert.Equal("2106/1405/12/29/2/200/1 2107/1405/12/29/2/200/1", Posted())
                           Assert.Contains(InvAccCostingTests.SayingYes(Sub() F.okbutton.PerformClick()), Function(S) S.Contains("كالاي بين راهي وجود ندارد"))
                       End Sub)
        Finally
            Ui.Run(Sub() SQLLib.ExecuteX("Declare @I int Select @I = Min(idEstDoc) From GoodRecDlvH Where TypeNo In (2106, 2107)" &
                                         " While @I Is Not Null Begin Exec INA_spDeleteDocWithIdRD @I Select @I = Min(idEstDoc) From GoodRecDlvH Where TypeNo In (2106, 2107) End" &
                                         " Delete From GoodRecDlv Where idRD In (Select idRD From GoodRecDlvH Where TypeNo In (1703, 1704, 2106, 2107))" &
                                         " Delete From GoodRecDlvH Where TypeNo In (1703, 1704, 2106, 2107) Delete From GoodRDType Where RecDlvType In (1703, 1704, 2106, 2107)"))
        End Try
    End Sub

    ' Product 9743-2's batch 1 (3 received in Azar) was made of 4 of 9743-1 delivered for it (400); with its wage 10 and overhead 5 a unit in
    ' force it costs 445: listed over the year and posted, its receipt takes the costs.
    <Fact>
    Public Sub ProductReceiptsArePricedAtTheirMaterialsWageAndOverhead()
        Ui.Run(Sub()
                   InvAccCostingTests.Seed(9743, 97421)
                   ' SQL on Seed's priced lines (SQL, see Seed), over which the rate screens refuse a rate (a priced receipt in the year)
                   SQLLib.ExecuteX("Update GoodRecDlv Set BatchNo = 1, BatchYear = N'1405' Where RDType = 1 And RDNo = 97423" &
                                   " Update GoodRecDlv Set prodGoodCode = N'9743-2', prodBatchNo = 1, prodBatchYear = N'1405' Where RDType = 2 And RDNo = 97422" &
                                   " Delete From INA_StandardFee Where GoodCode Like N'9743-%'" &
                                   " Insert Into INA_StandardFee (FinancYear, GoodCode, MatShare, WageShare, OverShare, StdMatShare, StdWageShare, StdOverShare) Values (N'1405', N'9743-2', 100, 10, 5, 100, 10, 5)")
               End Sub)
        FromRibbon(Of frmproductpricing)("قيمت گذاري محصول",
                   Sub(F)
                       F.mskForm(1).Text = "1405/12/29"
                       F.cmdAction(1).PerformClick()
                       Dim G = F.flxDocumentList
                       Dim R As Integer = Enumerable.Range(1, G.Rows - 1).Single(Function(I) G.TextMatrix(I, 1) = "9743-2")
                       Assert.Equal({"1", "3", "445", "400", "15", "30"}, {G.TextMatrix(R, 3), G.TextMatrix(R, 5), G.TextMatrix(R, 6), G.TextMatrix(R, 7), G.TextMatrix(R, 8), G.TextMatrix(R, 9)})
                       Assert.Equal({" محاسبه انجام شد "}, InvAccCostingTests.SayingYes(Sub() F.cmdAction(2).PerformClick()).ToArray())
                   End Sub)
        Assert.Equal("445/400/30/15", String.Join("/", SQLLib.SelectX("Select Price, MatPrice, WagePrice, OverPrice From GoodRecDlv Where RDType = 1 And RDNo = 97423").Rows(0).ItemArray))
    End Sub

    ' Product 9744-1's bill takes 2 of 9744-2 (received at 40): its material share 60 differs from the 80 computed; ticked (space key) and
    ' corrected, its entered share is 80 and the list shows no difference; so again with the select-all box.
    <Fact>
    Public Sub MaterialShareOfAProductIsCorrectedFromItsBill()
        Ui.Run(Sub()
                   InvAccCostingTests.Seed(9744, 97431)
                   ' SQL: the bill of materials (BOM) is kept by a production system not in this repository; the rate as in Seed's other tests
                   SQLLib.ExecuteX("Delete From INA_StandardFee Where GoodCode Like N'9744-%' Delete From BOM Where ProdCode = N'9744-1'" &
                                   " Insert Into BOM (ProdCode, MatCode, Amount) Values (N'9744-1', N'9744-2', 2)" &
                                   " Insert Into INA_StandardFee (FinancYear, GoodCode, MatShare, WageShare, OverShare, StdMatShare, StdWageShare, StdOverShare) Values (N'1405', N'9744-1', 60, 30, 10, 60, 30, 10)")
               End Sub)
        FromRibbon(Of frmProductMaterialFix)("محاسبه سهم مواد نرخ استاندارد مواد",
                   Sub(F)
                       Dim G = F.FlxProduct
                       Dim Row = Function() Enumerable.Range(1, G.Rows - 1).Single(Function(I) G.TextMatrix(I, 2) = "9744-1")
                       F.cmdRefresh.PerformClick()
                       Assert.Equal({"60", "80", "-20"}, {G.TextMatrix(Row(), 4), G.TextMatrix(Row(), 5), G.TextMatrix(Row(), 6)})
                       G.Select(Row(), 1)
                       Members.Invoke(G, "OnKeyDown", New KeyEventArgs(Keys.Space))
                       Assert.True(F.cmdCalc.Enabled)
                       InvAccCostingTests.SayingYes(Sub() F.cmdCalc.PerformClick())
                       Assert.Equal({"80", "0"}, {G.TextMatrix(Row(), 4), G.TextMatrix(Row(), 6)})
                       ' SQL: the share set back to the seed's 60
                       SQLLib.ExecuteX("Update INA_StandardFee Set MatShare = 60 Where GoodCode = N'9744-1'")
                       F.cmdRefresh.PerformClick()
                       F.chkCheckedAll.CheckState = CheckState.Checked
                       InvAccCostingTests.SayingYes(Sub() F.cmdCalc.PerformClick())
                       Assert.Equal({"80", "0"}, {G.TextMatrix(Row(), 4), G.TextMatrix(Row(), 6)})
                   End Sub)
        Assert.Equal(80.0, CDbl(TestDb.Scalar("Select MatShare From INA_StandardFee Where GoodCode = N'9744-1'")))
    End Sub

    ' Circular 9745 puts 9745-1's buying fee at 120 from Azar 20th: its 6 in stock (worth 600) are raised to 720 by an adjustment receipt
    ' of 120 with its voucher, and the circular is marked posted; posted again it is replaced, not doubled. At the year's end, 9745-2 (none
    ' left, 10 of value left over) is brought to nothing by an adjustment delivery of 10.
    <Fact>
    Public Sub PriceCircularAdjustsTheStockValueAndTheYearEndClearsWhatIsLeft()
        Ui.Run(Sub()
                   InvAccCostingTests.Seed(9745, 97451)
                   InvAccCostingTests.TypeEntered(1, 1118, "رسيد تعديل بخشنامه", 7)
                   InvAccCostingTests.TypeEntered(2, 1611, "تحويل تعديل بخشنامه", 7)
                   ' SQL: 008's three-price circular lists only goods of category 11 (not 9745-1), and Seed's lines are SQL (see Seed)
                   SQLLib.ExecuteX("Delete From GoodPriceType Where PId = 9745 Delete From GoodPriceTypeH Where PId = 9745" &
                                   " Insert Into GoodPriceTypeH (PId, InDate, FromDate, ToDate, Pref) Values (9745, " & DateConvert.DtoN("1405/09/19") & ", " & DateConvert.DtoN("1405/09/20") & ", " & DateConvert.DtoN("1405/12/29") & ", N'آزمون')" &
                                   " Insert Into GoodPriceType (PId, GoodCode, Pfprice) Values (9745, N'9745-1', 120)" &
                                   " Update GoodRecDlv Set Fee = 10, Price = 30 Where RDType = 1 And RDNo = 97453" &
                                   " Insert Into GoodRecDlvH (RDType, FinancYear, InvCode, RDNo, TypeNo, RDDate, StrDate) Values (2, N'1405', 1, 97453, 201, " & DateConvert.DtoN("1405/09/25") & ", N'1405/09/25')" &
                                   " Insert Into GoodRecDlv (idRD, RDType, FinancYear, InvCode, RDNo, GoodCode, Amount, Fee, Price) Select idRD, 2, N'1405', 1, 97453, N'9745-2', 8, 27.5, 220 From GoodRecDlvH Where RDType = 2 And RDNo = 97453")
               End Sub)
        Dim Adjusted As Func(Of String) = Function() String.Join(" ", SQLLib.SelectX("Select H.TypeNo, H.StrDate, D.GoodCode, D.Amount, D.Price, Case When H.idEstDoc Is Null Then 0 Else 1 End From GoodRecDlvH H Join GoodRecDlv D On D.idRD = H.idRD Where H.TypeNo In (1118, 1611) And D.GoodCode Like N'9745-%' Order By H.TypeNo").Rows.Cast(Of DataRow).Select(Function(R) String.Join("/", R.ItemArray)))
        ' Posts the ticked circulars and waits for the background work; its closing message (shown on the worker's thread) is closed on that thread.
        Dim Posted As Action(Of frmTadilDoc) = Sub(F)
                                                   Dim Seen As New HashSet(Of Form)
                                                   F.CmdDelAndSave.PerformClick()
                                                   Do While F.BackgroundWorker1.IsBusy
                                                       For Each B As Form In Application.OpenForms.Cast(Of Form).ToList()
                                                           If B.GetType.Name.Contains("MessageBox") AndAlso B.IsHandleCreated AndAlso Seen.Add(B) Then B.BeginInvoke(New MethodInvoker(AddressOf B.Close))
                                                       Next
                                                       Application.DoEvents()
                                                       Threading.Thread.Sleep(50)
                                                   Loop
                                                   Application.DoEvents()
                                               End Sub
        Try
            FromRibbon(Of frmTadilDoc)("تعدیل بخشنامه",
                       Sub(F)
                           F.txtDocF.Text = "9745"
                           F.txtDocTo.Text = "9745"
                           F.CmdRet.PerformClick()
                           Assert.Equal({"9745", "True", "False"}, {F.fglist.TextMatrix(1, 3), F.fglist.TextMatrix(1, 1), F.fglist.TextMatrix(1, 2)})
                           Posted(F)
                           Assert.Equal({"True", ""}, {F.fglist.TextMatrix(1, 2), F.fglist.TextMatrix(1, 8)})
                           Assert.Equal("1118/1405/09/20/9745-1/0/120/1", Adjusted())
                           Assert.Equal(1, CInt(TestDb.Scalar("Select DocFlag From GoodPriceTypeH Where PId = 9745")))
                           F.CmdRet.PerformClick()
                           Assert.Equal("False", F.fglist.TextMatrix(1, 1))
                           ' Found by its field: a search of the form's controls here (Controls.Find) once came back empty, while the worker's thread had been at the grid.
                           CType(Members.Field(F, "_ChkAll"), CheckBox).Checked = True
                           Posted(F)
                           Assert.Equal("1118/1405/09/20/9745-1/0/120/1", Adjusted())
                           F.TxtTdate.Text = "1405/12/29"
                           Assert.Equal({"عمليات انجام شد "}, InvAccCostingTests.SayingYes(Sub() F.cmdTadilEndYear.PerformClick()).ToArray())
                       End Sub)
            Assert.Equal("1118/1405/09/20/9745-1/0/120/1 1611/1405/12/29/9745-2/0/10/1", Adjusted())
        Finally
            Ui.Run(Sub() SQLLib.ExecuteX("I_spDRTadilDel 9745 Declare @I int Select @I = Min(idEstDoc) From GoodRecDlvH Where TypeNo In (1118, 1611)" &
                                         " While @I Is Not Null Begin Exec INA_spDeleteDocWithIdRD @I Select @I = Min(idEstDoc) From GoodRecDlvH Where TypeNo In (1118, 1611) End" &
                                         " Delete From GoodRecDlv Where idRD In (Select idRD From GoodRecDlvH Where TypeNo In (1118, 1611)) Delete From GoodRecDlvH Where TypeNo In (1118, 1611)" &
                                         " Delete From GoodRDType Where RecDlvType In (1118, 1611) Delete From GoodPriceType Where PId = 9745 Delete From GoodPriceTypeH Where PId = 9745"))
        End Try
    End Sub
End Class
