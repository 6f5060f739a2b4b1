Imports JMPUB
Imports InvAcc
Imports Xunit

' 007_RP, the jobs left on its ribbon tab "دريافت و پرداخت": the branch commission sheet, the references of a cheque entered by hand, a source typed,
' a group of sources with a code that is no number, the last group of sources deleted, a cheque collected on a second status-change window.
Public Class RPJobs3Tests
    Private Shared Sub FromRibbon(ByVal Button As String, ByVal Check As Action(Of Form))
        Ui.Run(Sub()
                   TestDb.LoggedIn()
                   For Each Old As Form In Application.OpenForms.Cast(Of Form).Where(Function(X) X.Name = "frmMain").ToList()
                       Old.Dispose()
                   Next
                   Dim M As New frmMain
                   Try
                       Dialogs.Answering(Sub() M.Show())
                       Dim Btn = M.C1Ribbon1.Tabs.Cast(Of C1.Win.C1Ribbon.RibbonTab).Single(Function(T) T.Text = "دريافت و پرداخت").Groups(0).Items.
                                 Cast(Of C1.Win.C1Ribbon.RibbonItem).Single(Function(I) I.Text = Button)
                       Dim Before = Application.OpenForms.Cast(Of Form).ToList()
                       Assert.Empty(Dialogs.Answering(Sub() Btn.PerformClick()))
                       Dim F = If(M.MdiChildren.SingleOrDefault(), Application.OpenForms.Cast(Of Form).Except(Before).Single())
                       Try
                           Check(F)
                       Finally
                           F.Close()
                       End Try
                   Finally
                       M.Close()
                   End Try
               End Sub)
    End Sub

    ' Answers each message box of the action with its first button (Yes, OK), returning their texts.
    Private Shared Function Yes(ByVal Act As Action) As List(Of String)
        Dim Texts As New List(Of String)
        Dim Tm As New Timer With {.Interval = 300}
        AddHandler Tm.Tick, Sub()
                                For Each B As Form In Application.OpenForms.Cast(Of Form).Where(Function(X) X.GetType.Name.Contains("MessageBox")).ToList()
                                    Texts.Add(CStr(B.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(B)))
                                    B.Controls.OfType(Of Button).First.PerformClick()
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

    Private Shared Function Lines(ByVal Sql As String) As String
        Return String.Join(" ", SQLLib.SelectX(Sql).Rows.Cast(Of DataRow).Select(Function(R) String.Join(":", R.ItemArray.Select(Function(V) If(TypeOf V Is Double Or TypeOf V Is Decimal, CDec(V).ToString("0"), Convert.ToString(V))))))
    End Function

    ' Branch 9801's sheet for the third month: a branch must be chosen; the branch's bounced cheque and its manager's pay are offered; the
    ' sales margin is the branch's share (50%) of sales less their cost, the totals give the amount payable (row 21); the sheet is saved,
    ' restored as saved and saved again in its place.
    <Fact>
    Public Sub BranchCommissionSheetTotalsTheAmountPayableAndIsSavedAndRestored()
        Ui.Run(AddressOf TestDb.LoggedIn)
        SQLLib.ExecuteX("Delete From A_BranchPoorsant Where InvCode = 9801 Delete From Inventory Where InvCode = 9801 Delete From A_DetailAccIdent Where DetailAccCode = 9801 " &
                        "Delete From P_Fish Where Pcode = 9801 Delete From P_Personel Where Pcode = 9801 Delete From R_RPStatus Where ReceiveNo = 9801 Delete From RecPay Where ReceiveNo = 9801 " &
                        "Insert Into A_DetailAccIdent (DetailAccCode, DetailAccDesc, DetailClass) Values (9801, N'شعبه پورسانت آزمون', 1) " &
                        "Insert Into Inventory (InvCode, InvName, DetailCode, InvType, virtualFlag, InvClass, Stockflag, SalesAllow) Values (9801, N'شعبه پورسانت آزمون', 9801, 1, 0, 2, 1, 1) " &
                        "Insert Into P_Personel (Pcode, Fname, Lname, TaxType, InsurType, EmpType, Karmand, ShiftCode) Values (9801, N'مدير', N'شعبه', 0, 0, 1, 0, 0) " &
                        "Insert Into P_Fish (Yeeaar, Moonth, Pcode, CostCode, WorkPay, EmpIns, BossIns, IdelIns, Tax, NetPay) Values (1405, 3, 9801, 9801, 450000, 30000, 60000, 10000, 20000, 400000) " &
                        "Insert Into RecPay (FinancYear, DevID, ReceiveNo, RPCode, ReceiveDate, StrReceiveDate, Price, CheqNo, strCheqDate, Branch, lastStatus) Values (N'1405', 2, 9801, 1, " & DateConvert.DtoN("1405/03/02") & ", N'1405/03/02', 500000, 980101, N'1405/03/10', 9801, 3) " &
                        "Insert Into R_RPStatus (idRP, FinancYear, DevID, ReceiveNo, StatusCode, StatusDate, StrStatusDate) Select idRP, N'1405', 2, 9801, 1, ReceiveDate, StrReceiveDate From RecPay Where DevID = 2 And ReceiveNo = 9801 " &
                        "Insert Into R_RPStatus (idRP, FinancYear, DevID, ReceiveNo, StatusCode, StatusDate, StrStatusDate) Select idRP, N'1405', 2, 9801, 3, " & DateConvert.DtoN("1405/03/12") & ", N'1405/03/12' From RecPay Where DevID = 2 And ReceiveNo = 9801")
        FromRibbon("پورسانت شعب", Sub(G)
            Dim F = CType(G, RP.frmCalcporsant)
            Dim Months = CType(Members.Field(F, "_FMonth"), ComboBox)
            Dim Branches = CType(Members.Field(F, "_ChkComboInv"), DevExpress.XtraEditors.CheckedComboBoxEdit)
            Dim Managers = CType(Members.Field(F, "_CmbDetailCode"), ComboBox)
            Months.SelectedIndex = 2
            Assert.Equal("1405/03/31", F.TxtTdate.Text)
            Assert.Equal({"شعبه مشخص نشده است"}, Dialogs.Answering(Sub() F.CmdRet.PerformClick()))
            Branches.SetEditValue("9801")
            Assert.Empty(Dialogs.Answering(Sub() F.CmdRet.PerformClick()))
            Assert.Equal(21, F.GV.RowCount)
            Assert.Equal("980101:500000:برگشتي", Lines0(CType(Members.Field(F, "CheqTable"), DataTable), "CheqNo", "Price", "StatusName"))
            Assert.Equal("9801", Convert.ToString(Managers.SelectedValue))
            F.GV.SetRowCellValue(2, "PriceSale_S", 10000000.0)
            F.GV.SetRowCellValue(2, "PriceSale_B", 8000000.0)
            F.GV.SetRowCellValue(4, "Margin", 500000.0)
            F.GV.SetRowCellValue(9, "Margin", 400000.0)
            Assert.Equal(1000000.0, CDbl(F.GV.GetRowCellValue(2, "Margin")))
            Assert.Equal(1100000.0, CDbl(F.GV.GetRowCellValue(20, "MarginPer")))
            Assert.Equal({".ثبت انجام شد"}, Yes(Sub() F.CmdSave.PerformClick()))
            Assert.Equal("1:0 3:1000000 5:500000 7:500000 10:400000 21:1100000", Lines("Select Row, Coalesce(Nullif(Margin, 0), MarginPer) From A_BranchPoorsant Where FinancYear = N'1405' And Month = 3 And InvCode = 9801 And (Row In (1, 21) Or Margin <> 0) Order By Row"))
            Assert.Equal({"برای ماه فوق اطلاعات پورسانت موجود است اطلاعات بازیابی گردد؟ "}, Yes(Sub() F.CmdRet.PerformClick()))
            Assert.Equal(1000000.0, CDbl(F.GV.GetRowCellValue(2, "Margin")))
            Assert.Equal(1100000.0, CDbl(F.GV.GetRowCellValue(20, "MarginPer")))
            Assert.Equal({".ثبت انجام شد"}, Yes(Sub() F.CmdSave.PerformClick()))
            Assert.Equal(21, CInt(TestDb.Scalar("Select Count(*) From A_BranchPoorsant Where FinancYear = N'1405' And Month = 3 And InvCode = 9801")))
            ' With a second branch ticked too, the month's saved sheet is still found and offered.
            Branches.SetEditValue("9801, 1")
            Assert.Equal({"برای ماه فوق اطلاعات پورسانت موجود است اطلاعات بازیابی گردد؟ "}, Yes(Sub() F.CmdRet.PerformClick()))
        End Sub)
        SQLLib.ExecuteX("Delete From A_BranchPoorsant Where InvCode = 9801 Delete From Inventory Where InvCode = 9801 Delete From P_Fish Where Pcode = 9801 Delete From R_RPStatus Where ReceiveNo = 9801 Delete From RecPay Where ReceiveNo = 9801")
    End Sub

    ' A customer's cheque entered by hand on the receipt screen is one the references (frmDevRef, which lists device 2) list, in its
    ' first status, on the branch it was entered for.
    <Fact>
    Public Sub ReceivedChequeEnteredByHandIsListedInTheReferences()
        RPJobsTests.Seeded()
        Dim No = RPJobsTests.ChequeReceived("980201", 650000)
        Dim Branch = TestDb.Scalar("Select Branch From RecPay Where DevID = 2 And ReceiveNo = " & No).ToString
        FromRibbon("تعیین ارجاء با وسیله (جک واخواستی یا دایره حقوقی)", Sub(G)
            Dim F = CType(G, RP.frmDevRef)
            F.mskFromDate.Text = "1405/01/01"
            F.MskTodate.Text = "1405/12/29"
            CType(Members.Field(F, "_ChkComboInv"), DevExpress.XtraEditors.CheckedComboBoxEdit).SetEditValue(Branch)
            Assert.Empty(Dialogs.Answering(Sub() F.CmdRet.PerformClick()))
            Assert.Equal("650000:در جريان وصول", Lines0(CType(F.Grid.DataSource, DataTable).Select("CheqNo = 980201").CopyToDataTable(), "Price", "StatusName"))
        End Sub)
    End Sub

    ' A source of receipts as a user enters it: its code, its description (typed: the box is open), its account from the help search; then,
    ' with the source saved, a changed description makes it savable again (the typing enables the save button) and is saved; then deleted.
    <Fact>
    Public Sub SourceIsTypedWithItsAccountFromTheSearchAndItsDescriptionChanged()
        Ui.Run(AddressOf TestDb.LoggedIn)
        SQLLib.ExecuteX("Delete From RecPayType Where RPID = 9811")
        FromRibbon("معرفي منابع", Sub(G)
            Dim F = CType(G, RP.frmSUse)
            If F.cmdIns.Text = "اضافه" Then F.cmdIns.PerformClick()
            F.RPID.Text = "9811"
            Assert.Empty(Dialogs.Answering(Sub() Members.Invoke(F, "RPID_KeyDown", F.RPID, New KeyEventArgs(Keys.Return))))
            Assert.True(F.RPDsc.Enabled)
            F.RPDsc.Text = "فروش نقدي شعبه"
            Assert.Empty(RPJobsTests.Accounted(F, "فروش كالا"))
            Assert.Equal("61101", F.AstCode.Text)
            Assert.Empty(Dialogs.Answering(Sub() F.cmdSave.PerformClick()))
            Assert.False(F.cmdSave.Enabled)
            Members.Invoke(F.RPDsc, "OnKeyPress", New KeyPressEventArgs("ي"c))
            F.RPDsc.Text = "فروش نقدي شعبه يك"
            Assert.Empty(Dialogs.Answering(Sub() F.cmdSave.PerformClick()))
            Assert.Equal("1 فروش نقدي شعبه يك 61101", String.Join(" ", SQLLib.SelectX("Select RPCode, RPDsc, AstCode From RecPayType Where RPID = 9811").Rows(0).ItemArray))
            InvSaleJobsTests.Confirming(Sub() F.cmdDel.PerformClick())
        End Sub)
        Assert.Equal(0, CInt(TestDb.Scalar("Select Count(*) From RecPayType Where RPID = 9811")))
    End Sub

    ' A group of sources typed with a code that is no number (Enter pressed in its box): Save says it could not, the screen goes on and nothing
    ' is saved.
    <Fact>
    Public Sub GroupOfSourcesWithACodeThatIsNoNumberIsNotSaved()
        Ui.Run(AddressOf TestDb.LoggedIn)
        RPJobsTests.FromRibbon("معرفي گروه منابع مصارف", 0, Sub(G)
            Dim F = CType(G, RP.frmSUseGroup)
            If F.cmdIns.Text = "اضافه" Then F.cmdIns.PerformClick()
            F.txtGroupCode.Text = "98a"
            Assert.Empty(RPJobsTests.Shown(Sub() Members.Invoke(F, "txtGroupCode_KeyDown", F.txtGroupCode, New KeyEventArgs(Keys.Enter))))
            F.txtParentCode.Text = "1"
            Members.Invoke(F, "txtParentCode_KeyDown", F.txtParentCode, New KeyEventArgs(Keys.Enter))
            F.txtRPGroupDsc.Text = "گروه آزمون كد"
            Assert.Equal({"err ocured"}, RPJobsTests.Shown(Sub() F.cmdSave.PerformClick()))
        End Sub)
        Assert.Equal(0, CInt(TestDb.Scalar("Select Count(*) From R_RpGroup Where grpDesc = N'گروه آزمون كد'")))
    End Sub

    ' The only group of sources, saved and then deleted: the emptied list puts the screen in insert mode (as it opens on an empty list), with
    ' no message but the delete's question.
    <Fact>
    Public Sub DeletingTheLastGroupOfSourcesTurnsTheScreenToInsertMode()
        Ui.Run(AddressOf TestDb.LoggedIn)
        RPJobsTests.FromRibbon("معرفي گروه منابع مصارف", 0, Sub(G)
            Dim F = CType(G, RP.frmSUseGroup)
            If F.cmdIns.Text = "اضافه" Then F.cmdIns.PerformClick()
            F.txtGroupCode.Text = "9861"
            F.txtParentCode.Text = "1"
            Members.Invoke(F, "txtParentCode_KeyDown", F.txtParentCode, New KeyEventArgs(Keys.Enter))
            F.txtRPGroupDsc.Text = "گروه آزمون حذف"
            Assert.Empty(RPJobsTests.Shown(Sub() F.cmdSave.PerformClick()))
            Assert.Equal("اضافه", F.cmdIns.Text)
            Assert.Equal({"آيا مطمئن به حذف هستيد ؟"}, Yes(Sub() F.cmdDel.PerformClick()))
            Assert.Equal("انصراف", F.cmdIns.Text)
        End Sub)
        Assert.Equal(0, CInt(TestDb.Scalar("Select Count(*) From R_RpGroup Where GrpCode = 9861")))
    End Sub

    ' A received cheque listed on two windows of "تغيير وضعيت دريافتي": collected on the second, then refused on the first, whose error list
    ' (with its details) says once that the change is gone: the second window's success left no such error behind.
    <Fact>
    Public Sub ChequeCollectedOnASecondStatusWindowIsRefusedOnTheFirstWithItsOwnErrors()
        RPJobsTests.Seeded()
        RPJobsTests.ChequeReceived("980301", 800000)
        RPJobsTests.FromRibbon("تغيير وضعيت دريافتي", 0, Sub(G)
            Dim Listed = Sub(S As RP.frmStatusChange)
                             S.txtCheqNo.Text = "980301"
                             Assert.Empty(RPJobsTests.Shown(Sub() S.cmdLoad.PerformClick()))
                             Assert.Empty(RPJobsTests.Shown(Sub() S.cnb1.PerformClick()))
                             Assert.Equal(2, S.fgList2.Rows)
                         End Sub
            Dim F = CType(G, RP.frmStatusChange)
            Dim M = CType(F.MdiParent, frmMain)
            Dim Btn = M.C1Ribbon1.Tabs.Cast(Of C1.Win.C1Ribbon.RibbonTab).Single(Function(T) T.Text = "دريافت و پرداخت").Groups(0).Items.
                      Cast(Of C1.Win.C1Ribbon.RibbonItem).First(Function(I) I.Text = "تغيير وضعيت دريافتي")
            Assert.Empty(Dialogs.Answering(Sub() Btn.PerformClick()))
            Dim Second = CType(M.MdiChildren.Single(Function(X) X IsNot F), RP.frmStatusChange)
            Listed(F)
            Listed(Second)
            Assert.Equal({"اتمام عملیات"}, RPJobsTests.Shown(Sub() Second.cmdOk.PerformClick()))
            Assert.Equal(2, F.fgList2.Rows)
            Dim Errs As New List(Of String)
            Assert.Empty(Dialogs.Answering(Of Form)(Sub() F.cmdOk.PerformClick(), Sub(D)
                                                                                   Members.Invoke(D, "Details_Click", D, EventArgs.Empty)
                                                                                   Errs.AddRange(CType(D.Controls.Find("lstErrors", True)(0), ListBox).Items.Cast(Of Object).Select(Function(O) CStr(O)))
                                                                                   D.Close()
                                                                               End Sub))
            Assert.Contains("cmdOk: Can Not Save ! ", Errs)
            Assert.Single(Errs, "CmdSave: این تغییر وضعیت موجود نیست! ")
        End Sub)
        Assert.Equal(2, CInt(TestDb.Scalar("Select lastStatus From RecPay Where DevID = 2 And CheqNo = 980301")))
    End Sub

    Private Shared Function Lines0(ByVal T As DataTable, ParamArray Cols() As String) As String
        Return String.Join(" ", T.Rows.Cast(Of DataRow).Select(Function(R) String.Join(":", Cols.Select(Function(C) If(TypeOf R(C) Is Double Or TypeOf R(C) Is Decimal, CDec(R(C)).ToString("0"), Convert.ToString(R(C)))))))
    End Function
End Class
