Imports JMPUB
Imports Xunit

' 005_Inv and 006_Sale screens as their users take them (second file); codes 918x are this file's own.
Public Class InvSaleJobs2Tests
    Private Shared Function C(ByVal F As Object, ByVal Name As String) As Object
        Return Members.Field(F, "_" & Name)
    End Function

    ' Invoice credit days (frmFactCreditDays): a missing delay percentage is refused; then the chosen customer group's invoice issued
    ' from an approved request (011's sales manager: ZenriRiaJobs5Tests.Sold) shows what was collected against it in the collection range, what remains, and the days left to its due date.
    <Fact>
    Public Sub InvoiceCreditDaysShowWhatIsCollectedAndWhatRemains()
        Dim No = ZenriRiaJobs5Tests.Sold()
        ' The list takes only groups under group id 118: the group is made under it on 013's detail groups tree, the customer put in it on the detail account screen.
        Dim Failed As Exception = Nothing
        MainTests.FromRibbon("حسابداري انبار", "ساختار درختي طبقات تفصيل", Sub(F)
            Dim T = CType(F, InvAcc.frmdetailGroup), Root = T.TreeView1.Nodes(0)
            InvAccJobs2Tests.Clicked(T.TreeView1, Root, MouseButtons.Left)
            Root.Expand()
            Assert.Empty(Dialogs.Answering(Of InvAcc.frmdetailGroupItem)(Sub()
                                                                             InvAccJobs2Tests.Clicked(T.TreeView1, Root.Nodes("R118"), MouseButtons.Right)
                                                                             T.contextpop_new.PerformClick()
                                                                         End Sub, Sub(E) InvAccJobs2Tests.WhenActive(E, Sub()
                                                                                                                             E.groupCode.Text = "9181" : E.groupName.Text = "مشتريان شمال"
                                                                                                                             InvAccJobs2Tests.Pressed(E.cmdOk)
                                                                                                                         End Sub, Sub(Ex) Failed = Ex)))
        End Sub)
        If Failed IsNot Nothing Then Throw Failed
        MainTests.FromRibbon("حسابداري انبار", "معرفي طبقات تفصیل", Sub(F)
            Dim L = CType(F, InvAcc.frmDetailClassIdent)
            L.AdcDGSource.Position = L.AdcDGSource.Find("ClassCode", 94)
            Assert.Empty(Dialogs.Answering(Of Form)(Sub() L.cmdDetail.PerformClick(),
                Sub(D)
                    If TypeOf D Is InvAcc.frmDetailAccIdent Then
                        Dim A = CType(D, InvAcc.frmDetailAccIdent)
                        A.BeginInvoke(Sub()
                                          A.adcdetSource.Position = A.adcdetSource.Find("DetailAccCode", 9401)
                                          A.cmdMod.PerformClick()
                                          A.cmdExit.PerformClick()
                                      End Sub)
                    ElseIf TypeOf D Is InvAcc.frmDetailAcc Then
                        Dim E = CType(D, InvAcc.frmDetailAcc)
                        E.groupCode.Text = "9181"
                        Members.Invoke(E.groupCode, "OnValidating", New ComponentModel.CancelEventArgs)
                        E.cmdOk.PerformClick()
                    End If
                End Sub))
        End Sub)
        Assert.Equal({"9401", "3000", ".ثبت انجام شد"}, RPJobs6Tests.Received(No, 3000, True))
        MainTests.FromRibbon("فروش", "وضعیت فاکتورها",
                             Sub(F)
                                 Dim Grp = C(F, "ChkComboInv")
                                 Dim Items = CType(Grp.Properties.Items, IEnumerable).Cast(Of DevExpress.XtraEditors.Controls.CheckedListBoxItem).ToList
                                 Dim Mine = Items.Single(Function(I) I.Description = "مشتريان شمال")
                                 Grp.EditValue = CStr(Mine.Value)
                                 C(F, "TxtSaleFdate").Text = Pub1.curDate : C(F, "TxtSaleTdate").Text = Pub1.curDate
                                 C(F, "txtTakhir").Text = "" : C(F, "txtTjil").Text = "1"
                                 Assert.Equal({".درصد تاخیر خالی است"}, Dialogs.Answering(Sub() C(F, "CmdRet").PerformClick()))
                                 C(F, "txtTakhir").Text = "2"
                                 Assert.Empty(Dialogs.Answering(Sub() C(F, "CmdRet").PerformClick()))
                                 Dim T = CType(C(F, "MGrid").DataSource, DataTable)
                                 Assert.Equal(1, T.Rows.Count)
                                 Dim R = T.Rows(0)
                                 ' The invoice is dated today with no credit days: due the day before, no days left.
                                 Assert.Equal({CStr(No), "3000", "4000", DateConvert.NtoD(Pub1.curDateN - 1)}, {CStr(R("FactNo")), CStr(R("RecPrice")), CStr(R("MandehPrice")), CStr(R("SaresidDateStr"))})
                                 Assert.Equal(0L, CLng(R("TakhirDays")))
                                 ' collected today: a collection range from tomorrow counts nothing against it
                                 C(F, "TxtRecFdate").Text = DateConvert.NtoD(Pub1.curDateN + 1)
                                 Assert.Empty(Dialogs.Answering(Sub() C(F, "CmdRet").PerformClick()))
                                 R = CType(C(F, "MGrid").DataSource, DataTable).Rows(0)
                                 Assert.Equal({"0", "7000"}, {CStr(R("RecPrice")), CStr(R("MandehPrice"))})
                             End Sub)
    End Sub
    ' Automatic invoices (frmFactAuto) for two orders of customer 9403 (ZenriRiaJobs5Tests.Entered) saved and approved on 011's sales manager: in the
    ' search (بازيابي) each request's lines are priced at their own fees, each request's row is ticked with Space on its tick cell and taken at its
    ' price, and each request gets its sale invoice.
    <Fact>
    Public Sub AutomaticInvoicesAreIssuedForRequestsTickedWithSpace()
        ZenriRiaJobs5Tests.Entered()
        ZenriRiaJobsTests.Screen(Of ZenriRia.FrmSalesManager)("مديريت فروش", Sub(M)
            Dim G = CType(Members.Field(M, "gridBasket"), Janus.Windows.GridEX.GridEX)
            For Each Q In {"1", "2"}
                ZenriRiaJobs5Tests.NewOrder(M, "9403", Sub(E)
                                                           ZenriRiaJobs5Tests.Ordered(E, "Z9401", Q) : ZenriRiaJobs5Tests.Ordered(E, "Z9402", "1")
                                                           Dialogs.Answering(Sub() ZenriRiaJobsTests.Click(E, "btnOk"))
                                                       End Sub)
                Dialogs.Answering(Sub() ZenriRiaJobsTests.Click(M, "radMenuItem1"))
                G.Row = Enumerable.Range(0, G.RowCount).Single(Function(I) Convert.ToString(G.GetRow(I).Cells("DetailCode1").Value) = "9403")
                Dialogs.Answering(Sub() ZenriRiaJobsTests.Click(M, "radMenuItem7"))
            Next
        End Sub)
        Dim Listed As String() = Nothing, Priced As String() = Nothing
        MainTests.FromRibbon("فروش", "صدور فاکتور", Sub(F)
            Dim A = CType(F, Sale.frmFactAuto)
            Dialogs.Answering(Of Sale.frmCustomBaseSearchNested)(Sub() A.cmdLoadData.PerformClick(), Sub(S)
                S.CmdFilter.PerformClick()
                ' Good, quantity, fee (في), price (مبلغ) and invoice price (مبلغ پيش فاكتور) of each request line.
                Priced = Enumerable.Range(1, S.fgList.Rows - 1).Where(Function(R) Not S.fgList.get_IsSubtotal(R)).Select(Function(R) String.Join(" ", {18, 15, 26, 28, 33}.Select(Function(Cl) S.fgList.get_TextMatrix(R, Cl)))).ToArray
                For Each I In Enumerable.Range(1, S.fgList.Rows - 1).Where(Function(R) S.fgList.get_IsSubtotal(R))
                    S.fgList.Select(I, 1)
                    Members.Invoke(S.fgList, "OnKeyDown", New KeyEventArgs(Keys.Space))
                Next
                S.cmdOk.PerformClick()
            End Sub)
            Listed = Enumerable.Range(1, A.flxGRDB.Rows - 1).Select(Function(I) A.flxGRDB.get_TextMatrix(I, 4) & " " & A.flxGRDB.get_TextMatrix(I, 10)).ToArray
            Assert.Equal({"صدور فاکتور انجام شد"}, Dialogs.Answering(Sub() A.cmdCalculate.PerformClick()).Select(Function(T) T.Trim))
        End Sub)
        Assert.Equal({"Z9401 1 1000 1000 1000", "Z9402 1 2000 2000 2000", "Z9401 2 1000 2000 2000", "Z9402 1 2000 2000 2000"}, Priced)
        Assert.Equal({"مشتري دوم 3000", "مشتري دوم 4000"}, Listed)
        Assert.Equal({"3000", "4000"}, ZenriRiaJobsTests.Rows("Select FactPrice From Fact Where TypeNo = 12 And DetailCode1 = 9403 Order By FactPrice"))
    End Sub
    ' Batches (frmBatch): a good's batch is refused without its number, saved once confirmed with its description, code and
    ' Jalali expiry date (its empty test and contract dates stored as none), found again by its number, and Ctrl+D shows its dates in the Gregorian calendar.
    <Fact>
    Public Sub BatchIsSavedFoundAgainAndShownInGregorian()
        Ui.Run(Sub()
                   TestDb.LoggedIn()
                   SQLLib.ExecuteX("Delete From G_GoodBatch Where GoodCode = N'1002' And BatchNo = 9181")
               End Sub)
        MainTests.FromRibbon("انبار", "تعريف سري ساخت",
                             Sub(F)
                                 Dim Find = Sub(No As String)
                                                C(F, "BatchNo").Text = No : Members.Invoke(C(F, "BatchNo"), "OnLeave", EventArgs.Empty)
                                            End Sub
                                 C(F, "GoodCode").Text = "1002" : Members.Invoke(C(F, "GoodCode"), "OnLeave", EventArgs.Empty)
                                 Assert.Equal("مهره فولادي", C(F, "GoodName").Text)
                                 Find("")
                                 Assert.Equal({"شماره سري را وارد كنيد"}, Dialogs.Answering(Sub() C(F, "cmdSave").PerformClick()))
                                 Find("9181")
                                 C(F, "BatchDsc").Text = "سري بهار" : C(F, "UID").Text = "U-9181" : C(F, "mseExpireDate").Text = "1406/06/31"
                                 Assert.Equal({"ذخیره شود؟"}, InvSaleJobsTests.Confirming(Sub() C(F, "cmdSave").PerformClick()))
                                 Find("9181")
                                 Assert.Equal({"سري بهار", "U-9181", "1406/06/31"}, {C(F, "BatchDsc").Text, C(F, "UID").Text, C(F, "mseExpireDate").Text})
                                 Members.Invoke(C(F, "mseExpireDate"), "OnKeyDown", New KeyEventArgs(Keys.ControlKey))
                                 Members.Invoke(C(F, "mseExpireDate"), "OnKeyDown", New KeyEventArgs(Keys.D))
                                 Assert.Equal("2027/09/22", C(F, "mseExpireDate").Text)
                             End Sub)
        Ui.Run(Sub() Assert.Equal({"1405 سري بهار U-9181 " & DateConvert.DtoN("1406/06/31") & " 1406/06/31 2027/09/22 0 0"},
                                  SQLLib.SelectX("Select FinancYear, BatchDsc, UID, ExpireDate, strExpireDate, UK_strExpireDate, IsNull(TestDate, 0), IsNull(ConstractDate, 0) From G_GoodBatch Where GoodCode = N'1002' And BatchNo = 9181").Rows.Cast(Of DataRow).Select(Function(R) String.Join(" ", R.ItemArray)).ToArray))
    End Sub
    ' Save-as of a warehouse receipt (013 frmGoodInOut's save-as opens 005 frmGoodInOutSaveAs): a number already taken is refused;
    ' the type and the new number chosen in the dialog are handed to the receipt on screen.
    <Fact>
    Public Sub ReceiptSaveAsHandsTheNewTypeAndNumberToTheReceipt()
        Ui.Run(Sub()
                   TestDb.LoggedIn()
                   For Each No In {9182, 9183}
                       SQLLib.ExecuteX("I_spDeleteRecDlv N'1405', 1, 1, " & No)
                   Next
                   SQLLib.ExecuteX("Insert Into GoodRecDlvH (RDType, FinancYear, InvCode, RDNo, TypeNo, RDDate, StrDate) Values (1, N'1405', 1, 9182, 101, 20100, N'1405/01/11')")
                   SQLLib.ExecuteX("Insert Into GoodRecDlv (idRD, RDType, FinancYear, InvCode, RDNo, ItemRow, GoodCode, Amount) Select idRD, 1, N'1405', 1, 9182, 1, N'1002', 7 From GoodRecDlvH Where RDType = 1 And FinancYear = N'1405' And InvCode = 1 And RDNo = 9182")
                   SQLLib.ExecuteX("I_spDRInsert " & TestDb.Scalar("Select idRD From GoodRecDlvH Where RDType = 1 And FinancYear = N'1405' And InvCode = 1 And RDNo = 9182"))
               End Sub)
        MainTests.FromRibbon("حسابداري انبار", "رسيد انبار",
                             Sub(F)
                                 Dim G = CType(F, InvAcc.frmGoodInOut)
                                 G.mseRDNo.Text = "9182"
                                 Dialogs.Answering(Sub() Members.Invoke(G, "mseRDNo_KeyDown", G.mseRDNo, New KeyEventArgs(Keys.Enter)))
                                 Assert.Equal("1002", G.vsfGoodList.TextMatrix(1, 5))
                                 Dim Texts As List(Of String) = Nothing
                                 Dialogs.Answering(Of Form)(Sub() G.TlbSaveAs.PerformClick(),
                                     Sub(D)
                                         C(D, "cmbRDType").SelectedIndex = 0 : Members.Invoke(C(D, "cmbRDType"), "OnLeave", EventArgs.Empty)
                                         C(D, "dcmTypeNo").SelectedIndex = 0
                                         C(D, "txtRDNo").Text = "9182"
                                         Texts = Dialogs.Answering(Sub() C(D, "Command1").PerformClick())
                                         C(D, "txtRDNo").Text = "9183"
                                         C(D, "Command1").PerformClick()
                                     End Sub)
                                 Assert.Equal({"اين شماره قبلا ثبت گرديده است."}, Texts)
                                 Assert.Equal("9183", G.mseRDNo.Text)
                                 Assert.Equal("101", CStr(G.dcmTypeNo.SelectedValue))
                             End Sub)
        Ui.Run(Sub() SQLLib.ExecuteX("I_spDeleteRecDlv N'1405', 1, 1, 9182"))
    End Sub
End Class
