Imports JMPUB
Imports Xunit

' 005_Inv (ribbon "انبار") and 006_Sale (ribbon "فروش") screens as their users take them; codes 917x are this file's own.
Public Class InvSaleJobsTests
    ' A control or grid view the screen keeps in a WithEvents field (Inv's screens are Friend, reached late-bound).
    Private Shared Function C(ByVal F As Object, ByVal Name As String) As Object
        Return Members.Field(F, "_" & Name)
    End Function

    Private Shared Function Rows(ByVal Sql As String) As String()
        Dim T As DataTable = Nothing
        Ui.Run(Sub() T = SQLLib.SelectX(Sql))
        Return T.Rows.Cast(Of DataRow).Select(Function(R) String.Join(" ", R.ItemArray)).ToArray
    End Function

    ' As MainTests.FromRibbon, for a screen that speaks as it opens (or beside the dashboards the main window shows): returns what its opening showed.
    Private Shared Function Opened(ByVal Tab As String, ByVal Button As String, ByVal Check As Action(Of Form)) As List(Of String)
        Dim Shown As List(Of String) = Nothing
        Ui.Run(Sub()
                   TestDb.LoggedIn()
                   Dim M As New InvAcc.frmMain
                   Try
                       Dialogs.Answering(Sub() M.Show())
                       Dim Btn = M.C1Ribbon1.Tabs.Cast(Of C1.Win.C1Ribbon.RibbonTab).Single(Function(T) T.Text = Tab).Groups(0).Items.
                                 Cast(Of C1.Win.C1Ribbon.RibbonItem).Single(Function(I) I.Text = Button)
                       Shown = Dialogs.Answering(Sub() Btn.PerformClick())
                       Check(M.MdiChildren.Last)
                   Finally
                       Dialogs.Answering(Sub() M.Close())
                   End Try
               End Sub)
        Return Shown
    End Function

    ' A sales request (frmGRDBchildGrid): the find box narrows the goods, the credit term of the circular in force is offered
    ' per good, a bad award amount and a missing term are refused, and the save writes the header and the lines.
    <Fact>
    Public Sub SalesRequestIsSavedWithTheCreditTermsOfTheCircularInForce()
        Ui.Run(Sub()
                   TestDb.LoggedIn()
                   ' 008's circular screens (frmCircular) list only goods of category 11: the circulars of goods 1001, 1002 (category 1) go in by SQL
                   SQLLib.ExecuteX("Delete From GoodRDBase Where TypeNo = 1805 And RDBaseNo In (Select RDBaseNo From GRDBHeader Where TypeNo = 1805 And DetailCode1 = 9171)" &
                                   " Delete From GRDBHeader Where TypeNo = 1805 And DetailCode1 = 9171" &
                                   " Delete From GoodCredit Where AId In (Select AId From GoodCreditH Where Aref = N'I17')  Delete From GoodCreditH Where Aref = N'I17'" &
                                   " Delete From GoodAward Where AId = 9171  Delete From GoodAwardH Where AId = 9171" &
                                   " Insert Into GoodCreditH (FromDate, ToDate, Aref) Values (" & DateConvert.DtoN("1400/01/01") & ", " & DateConvert.DtoN("1410/12/29") & ", N'I17')" &
                                   " Insert Into GoodCredit (AId, GoodCode, gaward, gcount) Select AId, N'1001', 30, 1 From GoodCreditH Where Aref = N'I17'" &
                                   " Insert Into GoodCredit (AId, GoodCode, gaward, gcount) Select AId, N'1002', 60, 1 From GoodCreditH Where Aref = N'I17'" &
                                   " Insert Into GoodAwardH (AId, FromDate, ToDate, Aref) Values (9171, " & DateConvert.DtoN("1400/01/01") & ", " & DateConvert.DtoN("1410/12/29") & ", N'I17')" &
                                   " Insert Into GoodAward (AId, GoodCode, gcount, gaward) Values (9171, N'1002', 0, 100)")
               End Sub)
        MainTests.FromRibbon("انبار", "ثبت درخواست کالا",
                             Sub(F)
                                 Try
                                     Dim Find = C(F, "txtFind"), GV1 = C(F, "GridView1"), GV2 = C(F, "GridView2")
                                     Dim All As Integer = GV1.RowCount
                                     Find.Text = "1002"
                                     Assert.Equal({"1002"}, Enumerable.Range(0, GV1.RowCount).Select(Function(I) CStr(GV1.GetRowCellValue(I, "GoodCode"))).ToArray)
                                     Members.Invoke(Find, "OnClick", EventArgs.Empty)
                                     Assert.Equal(4, Find.SelectionLength)
                                     Members.Invoke(GV1, "RaiseKeyDown", New KeyEventArgs(Keys.Delete))
                                     Assert.Equal(All, GV1.RowCount)
                                     Find.Text = "1001"
                                     C(F, "btnfildel").PerformClick()
                                     Assert.Equal("", Find.Text)
                                     Members.Invoke(Find, "OnKeyDown", New KeyEventArgs(Keys.Enter))
                                     ' the terms offered for the goods of branch 1: each good's own circular (goods 11xx are other tests')
                                     Dim Terms As DataTable = C(F, "RepositoryItemGridLookUpEdit1").DataSource
                                     Assert.Equal({"1001 30*1", "1002 60*1"}, Terms.Rows.Cast(Of DataRow).Where(Function(R) CStr(R("GoodCode")) < "1100").Select(Function(R) R("GoodCode") & " " & R("ItemDesc1")).OrderBy(Function(S) S).ToArray)
                                     Assert.Equal({"1002"}, Enumerable.Range(0, GV2.RowCount).Select(Function(I) CStr(GV2.GetRowCellValue(I, "GoodCode"))).ToArray)
                                     C(F, "DetailCode1").Text = "9171" : C(F, "DetailCode2").Text = "9172"
                                     Dim R1 = Enumerable.Range(0, GV1.RowCount).First(Function(I) CStr(GV1.GetRowCellValue(I, "GoodCode")) = "1001")
                                     Dim R2 = Enumerable.Range(0, GV1.RowCount).First(Function(I) CStr(GV1.GetRowCellValue(I, "GoodCode")) = "1002")
                                     GV1.SetRowCellValue(R1, "Amount", "3") : GV1.SetRowCellValue(R1, "ItemDesc1", "30*1")
                                     GV1.SetRowCellValue(R2, "Amount", "2") : GV1.SetRowCellValue(R2, "ItemDesc1", "60*1")
                                     ' an award amount that is no whole number is refused
                                     GV2.FocusedRowHandle = 0
                                     GV2.SetRowCellValue(0, "Amount", "1.5")
                                     Dialogs.Answering(Sub() GV2.UpdateCurrentRow())
                                     Assert.Equal("مقدار صحیح وارد شود", C(F, "lblerr").Text.Trim)
                                     Assert.True(GV2.HasColumnErrors)
                                     GV2.SetRowCellValue(0, "Amount", "1")
                                     Dialogs.Answering(Sub() GV2.UpdateCurrentRow())
                                     Assert.Equal("مدت اعتبار تعیین گردد", C(F, "lblerr").Text.Trim)
                                     GV2.SetRowCellValue(0, "ItemDesc1", "60*1")
                                     Dialogs.Answering(Sub() GV2.UpdateCurrentRow())
                                     Assert.False(GV2.HasColumnErrors)
                                     Assert.Empty(Dialogs.Answering(Sub() C(F, "TlbSaveAs").PerformClick()))
                                     Assert.NotEqual("", C(F, "RDNo").Text)
                                     ' sending it by SMS stops at the GSM modem: its licence refuses the placeholder key (no serial port: the port is asked for)
                                     Dim Sent = Dialogs.Answering(Sub() C(F, "TlbSend").PerformClick())
                                     Assert.Contains(If(IO.Ports.SerialPort.GetPortNames.Length > 0, "Invalid license key.", "لطفا درگاه مشخص گردد"), Sent)
                                 Finally
                                     Dialogs.Answering(Sub() F.Close())
                                 End Try
                             End Sub)
        Assert.Equal({"9172 1 1 "}, Rows("Select DetailCode2, InvCode, TGCode, SerialNo From GRDBHeader Where TypeNo = 1805 And DetailCode1 = 9171"))
        Assert.Equal({"1001 3 30*1", "1002 2 60*1", "1002 1 60*1"},
                     Rows("Select B.GoodCode, B.Amount, B.ItemDesc1 From GoodRDBase B Join GRDBHeader H On H.TypeNo = B.TypeNo And H.FinancYear = B.FinancYear And H.RDBaseNo = B.RDBaseNo Where H.TypeNo = 1805 And H.DetailCode1 = 9171 Order By B.Id"))
    End Sub

    ' Services (frmServices) of a services category (type 3, as frmCategory defines one): a new code is saved into Good;
    ' an empty name and a code of another system's category are refused.
    <Fact>
    Public Sub ServiceOfAServicesCategoryIsSavedAndOtherSystemsCodesAreRefused()
        Ui.Run(Sub()
                   TestDb.LoggedIn()
                   SQLLib.ExecuteX("Delete From Good Where GoodCode = N'S9171' Delete From GoodCategory Where CatCode = 9171")
               End Sub)
        InvAccCostingTests.CategoryEntered(9171, "خدمات فني", Kind:="خدمات")
        MainTests.FromRibbon("انبار", "معرفي خدمات",
                             Sub(F)
                                 Dim Code = C(F, "GoodCode")
                                 Assert.Equal(9171, CInt(C(F, "cmbCatCode").SelectedValue))
                                 C(F, "cmdIns").PerformClick()
                                 Code.Text = "1001"
                                 Assert.Equal({"اين كد براي ساير سيستمها رزرو شده است."}, Dialogs.Answering(Sub() Members.Invoke(Code, "OnKeyDown", New KeyEventArgs(Keys.Enter))))
                                 Code.Text = "S9171"
                                 Assert.Empty(Dialogs.Answering(Sub() Members.Invoke(Code, "OnKeyDown", New KeyEventArgs(Keys.Enter))))
                                 C(F, "CountUnit").Text = "ساعت" : C(F, "SaleFee").Text = "250000"
                                 Assert.Equal({".شرح كالا را وارد كنيد"}, Dialogs.Answering(Sub() C(F, "cmdSave").PerformClick()))
                                 C(F, "GoodName").Text = "تعمير دستگاه"
                                 Assert.Empty(Dialogs.Answering(Sub() C(F, "cmdSave").PerformClick()))
                             End Sub)
        Assert.Equal({"9171 تعمير دستگاه ساعت 250000"}, Rows("Select CatCode, GoodName, CountUnit, SaleFee From GoodS Where GoodCode = N'S9171'"))
    End Sub

    ' Receipts awaiting a price estimate (frmEstRep, "برآورد رسيدها"): the lines of the estimatable receipt types in the dates,
    ' narrowed to a type and to unpriced lines; a start after the end is refused.
    <Fact>
    Public Sub EstimateReportListsTheUnpricedReceiptLinesOfTheDates()
        ' two receipts entered on 013's "رسيد انبار" dated 1405/05/03 (1001 and 1002) and 1405/05/04 (1001), unpriced
        Dim No As New List(Of String)
        For Each Receipt In {({"1405/05/03", "1001", "4", "", "1002", "6", ""}), ({"1405/05/04", "1001", "4", ""})}
            MainTests.FromRibbon("حسابداري انبار", "رسيد انبار", Sub(F)
                Dim R = CType(F, InvAcc.frmGoodInOut)
                AssetJobsTests.Shown(Sub() R.cmdNew.PerformClick())
                R.mseStrDate.Text = Receipt(0)
                For I = 1 To Receipt.Length - 1
                    If Receipt(I) <> "" Then BuyConfigJobsTests.Typed(R.vsfGoodList, (I - 1) \ 3 + 1, {5, 13, 15}((I - 1) Mod 3), Receipt(I))
                Next
                Assert.Empty(AssetJobsTests.Shown(Sub() R.cmdSave.PerformClick()))
                No.Add(R.mseRDNo.Text.Trim)
            End Sub)
        Next
        ' the 1002 line priced at 1500 as its purchase invoice prices it (no typed price is kept for this receipt type)
        Ui.Run(Sub() SQLLib.ExecuteX("Update GoodRecDlv Set Fee = 1500 Where RDType = 1 And FinancYear = N'1405' And InvCode = 1 And RDNo = " & No(0) & " And GoodCode = N'1002'"))
        MainTests.FromRibbon("انبار", "برآورد رسيدها",
                             Sub(F)
                                 Dim G = C(F, "fgList")
                                 Dim Listed = Function() Enumerable.Range(1, G.Rows - 1).Select(Function(R) G.TextMatrix(R, 3) & " " & G.TextMatrix(R, 6) & " " & G.TextMatrix(R, 7)).ToArray
                                 C(F, "RDNo").Text = No(0) : C(F, "toRDNo").Text = No(1)
                                 C(F, "FromDate").Text = "1405/05/04" : C(F, "ToDate").Text = "1405/05/03"
                                 Assert.Equal({"تاريخ ابتدا نبايد بزرگتر از تاريخ انتها باشد"}, Dialogs.Answering(Sub() C(F, "cmdView").PerformClick()))
                                 C(F, "FromDate").Text = "1405/05/01" : C(F, "ToDate").Text = "1405/05/31"
                                 Assert.Empty(Dialogs.Answering(Sub() C(F, "cmdView").PerformClick()))
                                 Assert.Equal({No(0) & " مهره فولادي 6", No(0) & " پيچ فولادي 4", No(1) & " پيچ فولادي 4"}.OrderBy(Function(S) S, StringComparer.Ordinal), Listed().OrderBy(Function(S) S, StringComparer.Ordinal).ToArray)
                                 C(F, "chkRecDlvType").Checked = True
                                 C(F, "RecDlvType").SelectedIndex = 0
                                 C(F, "_optPriceType_1").Checked = True
                                 Assert.Empty(Dialogs.Answering(Sub() C(F, "cmdView").PerformClick()))
                                 Assert.Equal({No(0) & " پيچ فولادي 4", No(1) & " پيچ فولادي 4"}.OrderBy(Function(S) S, StringComparer.Ordinal), Listed().OrderBy(Function(S) S, StringComparer.Ordinal).ToArray)
                             End Sub)
    End Sub

    ' Visitors' commission (frmVisPorsant) on a fresh database: the empty rule table (B_BuzPardakhteVisSop) is told as the screen
    ' opens, and loading refuses to compute without rules.
    <Fact>
    Public Sub VisitorsCommissionRefusesToComputeWithoutRules()
        Dim Shown = Opened("فروش", "پورسانت ویزیتورها",
                           Sub(F)
                               Dim V = CType(F, Sale.frmVisPorsant)
                               Assert.Equal(Pub1.objYear.Financyear, V.txtFinancyear.Text)
                               Assert.Equal({".آیین نامه ها خالی است"}, Dialogs.Answering(Sub() V.CmdRet.PerformClick()))
                           End Sub)
        Assert.Equal({"آیین نامه خالی است"}, Shown)
    End Sub

    ' A branch customer (frmCompanyLimit) of a customers' class: a missing name is refused, then the detail account and the
    ' customer's details are written; a second save updates them.
    <Fact>
    Public Sub BranchCustomerIsSavedAsDetailAccountWithItsDetails()
        FreshDbJobsTests.Classed(9171, "مشتريان شعب", 2)
        Ui.Run(Sub() SQLLib.ExecuteX("Delete From CompanyPersonIdent Where CompanyCode = 9171 Delete From A_DetailAccIdent Where DetailAccCode = 9171"))
        Dim Shown = Opened("فروش", "اطلاعات تكميلي مشتریان شعب",
                           Sub(F)
                               Dim L = CType(F, Sale.frmCompanyLimit)
                               L.detailClass.SelectedValue = 9171
                               L.CompanyCode.Text = "9171"
                               L.Manager.Text = "رضايي" : L.Tel.Text = "02155550000"
                               Assert.Equal({"نام تفصيل را وارد كنيد"}, Dialogs.Answering(Sub() L.cmdSave.PerformClick()))
                               L.DetailAccDesc.Text = "فروشگاه آزمون نهصد و هفتاد و يك"
                               Assert.Empty(Dialogs.Answering(Sub() L.cmdSave.PerformClick()).Where(Function(M) Not M.Contains("ثبت")))
                               L.Tel.Text = "02155550001"
                               Assert.Empty(Dialogs.Answering(Sub() L.cmdSave.PerformClick()).Where(Function(M) Not M.Contains("ثبت")))
                           End Sub)
        Assert.Empty(Shown)
        Assert.Equal({"فروشگاه آزمون نهصد و هفتاد و يك 9171"}, Rows("Select DetailAccDesc, DetailClass From A_DetailAccIdent Where DetailAccCode = 9171"))
        Assert.Equal({"رضايي 02155550001 9171"}, Rows("Select Manager, Tel, pType From CompanyPersonIdent Where CompanyCode = 9171"))
    End Sub

    ' Right-clicks a node of the accounts tree (its menu acts on the node under the mouse) and picks a menu item, answering the
    ' edit dialog it opens with Fill; returns the messages shown.
    Private Shared Function Picked(Of D As Form)(ByVal T As Sale.frmAccTree, ByVal Key As String, ByVal Item As ToolStripMenuItem, ByVal Fill As Action(Of D)) As List(Of String)
        Dim N = T.TreeView1.Nodes.Find(Key, True)(0)
        N.EnsureVisible()
        Members.Invoke(T.TreeView1, "OnMouseDown", New MouseEventArgs(MouseButtons.Right, 1, N.Bounds.X + 2, N.Bounds.Y + N.Bounds.Height \ 2, 0))
        Assert.Equal(Key, T.Accnod.Node.Name)
        Return Dialogs.Answering(Of D)(Sub() Item.PerformClick(), Sub(F)
                                                                       Fill(F)
                                                                       If F.Visible Then F.Close()
                                                                   End Sub)
    End Function

    ' The accounts tree (frmAccTree) grows one level at a time through its four dialogs: a subgroup under a group, a total
    ' under it, a detail account under that and a sibling group; the subgroup is renamed; each shows in the rebuilt tree; a level with accounts is not deleted, the new group is.
    <Fact>
    Public Sub AccountTreeAddsEachLevelThroughItsDialog()
        Ui.Run(Sub()
                   TestDb.LoggedIn()
                   SQLLib.ExecuteX("Delete From A_AstAccIdent Where AstAccCode = 917101 Delete From A_TotalAccIdent Where TotalAccCode = 9171" &
                                   " Delete From A_AccSubGroup Where SubGrpCode = 917 Delete From A_AccGroup Where GrpCode = 97" &
                                   " Insert Into A_TotalAccIdent (TotalAccCode, TotalAccDesc, SubGrpCode) Select Distinct A.TotalAccCode, N'حساب كل', 11 From A_AstAccIdent A" &
                                   " Where Not Exists (Select 1 From A_TotalAccIdent T Where T.TotalAccCode = A.TotalAccCode)") ' the tree loads only a chart whose every detail account has its total (other tests seed some alone)
               End Sub)
        MainTests.FromRibbon("فروش", "نمودار درختي حسابها",
                             Sub(F)
                                 Dim T = CType(F, Sale.frmAccTree)
                                 Assert.Empty(Picked(Of Sale.frmModSubGroup)(T, "G1", T.mInsertSubG, Sub(D)
                                                                                                         D.txtSubGroupCode.Text = "917" : D.txtSubgroupDesc.Text = "بانكها"
                                                                                                         D.cmdSave.PerformClick()
                                                                                                     End Sub))
                                 Assert.Empty(Picked(Of Sale.frmModTotalAcc)(T, "SG917", T.mInsertTotal, Sub(D)
                                                                                                         D.txtTotalAccCode.Text = "9171" : D.txtTotalAccDesc.Text = "بانك ملي"
                                                                                                         D.cmdSave.PerformClick()
                                                                                                     End Sub))
                                 Assert.Empty(Picked(Of Sale.frmModAstAcc)(T, "T9171", T.mInsertAst, Sub(D)
                                                                                                      D.txtAstAccCode.Text = "917101" : D.txtAstAccDesc.Text = "جاري شعبه مركزي"
                                                                                                      D.cmdSave.PerformClick()
                                                                                                  End Sub))
                                 Assert.Empty(Picked(Of Sale.frmModAccGroup)(T, "G1", T.mAccInsert, Sub(D)
                                                                                                     D.txtGrpCode.Text = "97" : D.TxtGrpDesc.Text = "سرمايه گذاريها"
                                                                                                     D.cmdSave.PerformClick()
                                                                                                 End Sub))
                                 Assert.Empty(Picked(Of Sale.frmModSubGroup)(T, "SG917", T.mAccModify, Sub(D)
                                                                                                       Assert.Equal("بانكها", D.txtSubgroupDesc.Text)
                                                                                                       D.txtSubgroupDesc.Text = "بانكهاي داخلي"
                                                                                                       D.cmdSave.PerformClick()
                                                                                                   End Sub))
                                 Assert.Equal("ساختار حسابها\ترازنامه اي \دارايي هاي جاري\بانكهاي داخلي\بانك ملي   9171\جاري شعبه مركزي   917101", T.TreeView1.Nodes.Find("Ast917101", True)(0).FullPath)
                                 Assert.Equal("R1", T.TreeView1.Nodes.Find("G97", True)(0).Parent.Name)
                                 ' a level with accounts under it is not deleted; the new empty group is, once confirmed
                                 Assert.Equal({"امکان حذف نمي باشد!"}, Picked(Of Form)(T, "SG917", T.mAccDel, Sub(D) D.Close()))
                                 Dim N = T.TreeView1.Nodes.Find("G97", True)(0)
                                 N.EnsureVisible()
                                 Members.Invoke(T.TreeView1, "OnMouseDown", New MouseEventArgs(MouseButtons.Right, 1, N.Bounds.X + 2, N.Bounds.Y + N.Bounds.Height \ 2, 0))
                                 Assert.Equal({"آيا مطمئن هستيد؟"}, Confirming(Sub() T.mAccDel.PerformClick()))
                                 Assert.Empty(T.TreeView1.Nodes.Find("G97", True))
                             End Sub)
        Assert.Equal({"917 بانكهاي داخلي 1"}, Rows("Select SubGrpCode, SubGrpDesc, GrpCode From A_AccSubGroup Where SubGrpCode = 917"))
        Assert.Equal({"9171 917 917101 9171"}, Rows("Select T.TotalAccCode, T.SubGrpCode, A.AstAccCode, A.TotalAccCode From A_TotalAccIdent T Join A_AstAccIdent A On A.TotalAccCode = T.TotalAccCode Where T.TotalAccCode = 9171"))
        Assert.Empty(Rows("Select GrpDesc From A_AccGroup Where GrpCode = 97"))
    End Sub

    ' The last detail account deleted on the accounts tree: the tree is built again without it, its total selected, with no error and the cursor back.
    <Fact>
    Public Sub AccountTreeDeletesTheLastDetailAccount()
        Ui.Run(Sub()
                   TestDb.LoggedIn()
                   SQLLib.ExecuteX("Select * Into AstKeep From A_AstAccIdent Delete From A_AstAccIdent Where AstAccCode <> 11101")
               End Sub)
        Try
            MainTests.FromRibbon("فروش", "نمودار درختي حسابها",
                                 Sub(F)
                                     Dim T = CType(F, Sale.frmAccTree), N = T.TreeView1.Nodes.Find("Ast11101", True)(0)
                                     N.EnsureVisible()
                                     Members.Invoke(T.TreeView1, "OnMouseDown", New MouseEventArgs(MouseButtons.Right, 1, N.Bounds.X + 2, N.Bounds.Y + N.Bounds.Height \ 2, 0))
                                     Assert.Equal({"آيا مطمئن هستيد؟"}, Confirming(Sub() T.mAccDel.PerformClick()))
                                     Assert.Equal("T111", T.TreeView1.SelectedNode.Name)
                                     Assert.Equal(Cursors.Default, T.Cursor)
                                 End Sub)
            Assert.Empty(Rows("Select AstAccCode From A_AstAccIdent"))
        Finally
            Ui.Run(Sub() SQLLib.ExecuteX("Insert Into A_AstAccIdent Select * From AstKeep Where AstAccCode Not In (Select AstAccCode From A_AstAccIdent) Drop Table AstKeep"))
        End Try
    End Sub

    ' Types a grid cell as a user does: starts its editor, writes, ends the edit.
    Private Shared Sub Typed(ByVal G As Object, ByVal Row As Integer, ByVal Col As Integer, ByVal Value As String)
        G.Select(Row, Col)
        Assert.True(G.StartEditing(Row, Col))
        G.EditText = Value
        Assert.True(G.FinishEditing())
    End Sub

    ' A customers' group added under the root of 013's detail-group tree ("ساختار درختي طبقات تفصيل"), its code and name typed into the group's dialog.
    Friend Shared Sub DetailGroup(ByVal Code As String, ByVal Name As String)
        Dim Failed As Exception = Nothing
        MainTests.FromRibbon("حسابداري انبار", "ساختار درختي طبقات تفصيل", Sub(F)
            Dim T = CType(F, InvAcc.frmdetailGroup), Root = T.TreeView1.Nodes(0)
            InvAccJobs2Tests.Clicked(T.TreeView1, Root, MouseButtons.Left)
            Assert.Empty(Dialogs.Answering(Of InvAcc.frmdetailGroupItem)(Sub()
                                                                             InvAccJobs2Tests.Clicked(T.TreeView1, Root, MouseButtons.Right)
                                                                             T.contextpop_new.PerformClick()
                                                                         End Sub, Sub(E) InvAccJobs2Tests.WhenActive(E, Sub()
                                                                                                                             E.groupCode.Text = Code : E.groupName.Text = Name
                                                                                                                             InvAccJobs2Tests.Pressed(E.cmdOk)
                                                                                                                         End Sub, Sub(Ex) Failed = Ex)))
        End Sub)
        If Failed IsNot Nothing Then Throw Failed
    End Sub

    ' Sets ("code name") typed into the blank row of "معرفي مجموعه ها": the code inserts the set, the name is kept as the user moves on to the new blank row.
    Friend Shared Sub CompanySets(ByVal ParamArray Sets As String())
        MainTests.FromRibbon("فروش", "معرفي مجموعه ها",
                             Sub(F)
                                 Dim G = CType(F, Sale.frmSetIntroduction).vsfCompanySets
                                 For Each S In Sets
                                     Dim R As Integer = G.Rows - 1
                                     Assert.Empty(Dialogs.Answering(Sub()
                                                                        Typed(G, R, 1, S.Split(" "c)(0)) : Typed(G, R, 2, S.Substring(S.IndexOf(" ") + 1))
                                                                        G.Select(G.Rows - 1, 1)
                                                                    End Sub))
                                 Next
                             End Sub)
    End Sub

    ' Persons ("code name position [date]") typed into the blank row of the persons' window (the persons button of
    ' 012's "سهامداران"; 006's customer screen hides its own), under its columns' captions: the code inserts the person, the rest is kept as the user moves on to the new blank row.
    ' The window opened again lists them (above its new blank row, which shows the next free code), and a person Deleted there leaves the others listed.
    Friend Shared Sub CompanyPersons(ByVal Deleted As String, ByVal ParamArray Persons As String())
        MaliJobsTests.FromRibbon("سهامداران",
                             Sub(F As Object)
                                 F.cmdPersonel.PerformClick()
                                 Dim P As Object = Application.OpenForms.Cast(Of Form).Single(Function(O) O.GetType.Name = "frmCompanyPersonels")
                                 Try
                                     Dim G As Object = Members.Field(P, "_vsfCompanyPersonels")
                                     Assert.Equal({"كد", "نام", "سمت", "تاريخ", "اعتبار"}, Enumerable.Range(1, 5).Select(Function(C) CStr(G.get_TextMatrix(0, C))).ToArray)
                                     For Each S In Persons
                                         Dim V = S.Split(" "c), R As Integer = G.Rows - 1
                                         Assert.Empty(Dialogs.Answering(Sub()
                                                                            For K = 0 To V.Length - 1
                                                                                Typed(G, R, K + 1, V(K))
                                                                            Next
                                                                            G.Select(G.Rows - 1, 1)
                                                                        End Sub))
                                     Next
                                 Finally
                                     P.Close()
                                 End Try
                                 F.cmdPersonel.PerformClick()
                                 P = Application.OpenForms.Cast(Of Form).Single(Function(O) O.GetType.Name = "frmCompanyPersonels")
                                 Try
                                     Dim G As Object = Members.Field(P, "_vsfCompanyPersonels"), Codes = Persons.Select(Function(S) S.Split(" "c)(0))
                                     Dim Listed = Function() Enumerable.Range(1, G.Rows - 2).Select(Function(I) CStr(G.get_TextMatrix(I, 1))).ToList
                                     Assert.Empty(Codes.Except(Listed()))
                                     If Deleted IsNot Nothing Then
                                         G.Select(Listed().IndexOf(Deleted) + 1, 1)
                                         Assert.Empty(Dialogs.Answering(Sub() P.cmdDel.PerformClick()))
                                         Assert.Equal({Deleted}, Codes.Except(Listed()))
                                     End If
                                 Finally
                                     P.Close()
                                 End Try
                             End Sub)
    End Sub

    ' Supply sources (frmFormula): two rows typed into the blank row are inserted with the next IDs; a changed factor is updated.
    <Fact>
    Public Sub FormulaSourcesAreInsertedThenUpdated()
        Ui.Run(Sub()
                   TestDb.LoggedIn()
                   SQLLib.ExecuteX("Delete From I_GoodSource Where description Like N'منبع آزمون%'")
               End Sub)
        Dim Ids As String() = Nothing
        MainTests.FromRibbon("انبار", "تغييرات در فرمول",
                             Sub(F)
                                 Dim G = C(F, "fg_I_GoodSource")
                                 Dim R As Integer = G.Rows - 1
                                 Typed(G, R, 1, "منبع آزمون الف") : Typed(G, R, 2, "3")
                                 Typed(G, R + 1, 1, "منبع آزمون ب") : Typed(G, R + 1, 4, "1.5")
                                 Assert.Empty(Dialogs.Answering(Sub() C(F, "cmdSave").PerformClick()))
                                 Typed(G, R, 4, "2")
                                 Assert.Empty(Dialogs.Answering(Sub() C(F, "cmdSave").PerformClick()))
                                 Ids = {CStr(G.get_TextMatrix(R, 6)), CStr(G.get_TextMatrix(R + 1, 6))}
                             End Sub)
        Assert.Equal({Ids(0) & " منبع آزمون الف 3 2", Ids(1) & " منبع آزمون ب 0 1.5"},
                     Rows("Select ID, description, PreparWeek, cof From I_GoodSource Where description Like N'منبع آزمون%' Order By ID"))
    End Sub

    ' Sets (frmSetIntroduction): a code typed in the blank row is inserted; its code changed and its name and date typed next
    ' are kept when the user moves to another row; a code that is no number is refused.
    <Fact>
    Public Sub CompanySetIsInsertedThenNamedAndAWordCodeIsRefused()
        Ui.Run(Sub()
                   TestDb.LoggedIn()
                   SQLLib.ExecuteX("Delete From S_CompanySets Where SetID In (917, 9170)")
               End Sub)
        MainTests.FromRibbon("فروش", "معرفي مجموعه ها",
                             Sub(F)
                                 Dim G = CType(F, Sale.frmSetIntroduction).vsfCompanySets
                                 Dim R As Integer = G.Rows - 1
                                 Assert.Empty(Dialogs.Answering(Sub() Typed(G, R, 1, "9170")))
                                 Typed(G, R, 1, "917") : Typed(G, R, 2, "مجموعه شمال") : Typed(G, R, 3, "1405/02/01")
                                 Assert.Empty(Dialogs.Answering(Sub() G.Select(1, 1)))
                                 Assert.Equal({"كد مجموعه بايد يك مقدار عددي باشد"}, Dialogs.Answering(Sub() Typed(G, G.Rows - 1, 1, "الف")))
                             End Sub)
        Assert.Equal({"917 مجموعه شمال 1405/02/01"}, Rows("Select SetID, SetDesc, IntroductionDate From S_CompanySets Where SetID In (917, 9170)"))
    End Sub

    ' Personnel of sets (frmPersonelSets): a customer's person typed by code into the chosen set's list shows his details and
    ' joins the set; an unknown code is refused.
    <Fact>
    Public Sub PersonJoinsTheChosenSetAndAnUnknownCodeIsRefused()
        Ui.Run(Sub()
                   TestDb.LoggedIn()
                   SQLLib.ExecuteX("Delete From CompanyPersonels Where PersonID In (9181, 9182) Delete From S_CompanySets Where SetID = 918")
               End Sub)
        CompanySets("918 مجموعه جنوب")
        CompanyPersons("9182", "9181 كريمي خريدار 1405/01/10", "9182 صالحي حسابدار")
        Opened("فروش", "تخصيص پرسنل به مجموعه ها",
                             Sub(F)
                                 Dim P = CType(F, Sale.frmPersonelSets), G = P.vsfSetsPersonels
                                 P.dbcSets.SelectedValue = 918
                                 P.cmdRetrieve.PerformClick()
                                 Dim R As Integer = G.Rows - 1
                                 Assert.Equal({"كد غير معتبر"}, Dialogs.Answering(Sub() Typed(G, R, 1, "99999")))
                                 Assert.Empty(Dialogs.Answering(Sub() Typed(G, R, 1, "9181")))
                                 Assert.Equal("كريمي خريدار", G.TextMatrix(R, 2) & " " & G.TextMatrix(R, 3))
                             End Sub)
        Assert.Equal({"918"}, Rows("Select SetID From CompanyPersonels Where PersonID = 9181"))
    End Sub

    ' Unit pricing (frmUnitPricing): the goods of a category are listed for a customers' group, a changed fee is saved as the
    ' group's price list of the date, and a second list for the same group and date is refused.
    <Fact>
    Public Sub UnitPriceListIsSavedOncePerGroupAndDate()
        Ui.Run(Sub()
                   TestDb.LoggedIn()
                   SQLLib.ExecuteX("Delete From G_DetailGroupGoodFee Where groupId In (Select groupId From A_detailGroup Where groupCode = 9175) Delete From A_detailGroup Where groupCode = 9175")
               End Sub)
        DetailGroup("9175", "عمده فروشان")
        MainTests.FromRibbon("فروش", "فرم قيمت گذاري جديد",
                             Sub(F)
                                 Dim P = CType(F, Sale.frmUnitPricing), G = P.flxCredit
                                 P.mebDate.Focus()
                                 P.txtDetailClass.Text = "9175" : P.txtGoodGroup.Text = "1" : P.mebDate.Text = "1405/03/01"
                                 Assert.Empty(Dialogs.Answering(Sub() P._cmdAction_2.PerformClick()))
                                 Dim R = Enumerable.Range(1, G.Rows - 1).First(Function(I) G.get_TextMatrix(I, 3) = "1001")
                                 Typed(G, R, 5, "1500")
                                 Assert.Equal({"عمليات انجام شد"}, Dialogs.Answering(Sub() P._cmdAction_1.PerformClick()))
                                 P.cmdNew.PerformClick()
                                 P.txtDetailClass.Text = "9175" : P.txtGoodGroup.Text = "1" : P.mebDate.Text = "1405/03/01"
                                 Assert.Empty(Dialogs.Answering(Sub() P._cmdAction_2.PerformClick()))
                                 Assert.Contains("گروه تفضيلي انتخاب شده در تاريخ مورد نظر وجود دارد", String.Join(" ", Dialogs.Answering(Sub() P._cmdAction_1.PerformClick())))
                             End Sub)
        Assert.Equal({"1001 1500 1405/03/01"}, Rows("Select F.GoodCode, F.Fee, F.strExecutivDate From G_DetailGroupGoodFee F Join A_detailGroup D On D.groupId = F.groupId Where D.groupCode = 9175"))
    End Sub

    ' A group's price of a good (frmdetailgroupGoodFee): a price with no group or a zero price is refused, a typed one is saved for the group; the pair
    ' found again by its codes shows that price, and saving a new one changes it.
    <Fact>
    Public Sub GroupPriceOfAGoodIsSavedThenChanged()
        Ui.Run(Sub()
                   TestDb.LoggedIn()
                   SQLLib.ExecuteX("Delete From G_DetailGroupGoodFee Where groupId In (Select groupId From A_detailGroup Where groupCode = 9176) Delete From A_detailGroup Where groupCode = 9176")
               End Sub)
        DetailGroup("9176", "خرده فروشان")
        MainTests.FromRibbon("فروش", "معرفي قيمت محصول براي گروه مشتريان",
                             Sub(F)
                                 Dim P = CType(F, Sale.frmdetailgroupGoodFee)
                                 If P.cmdIns.Text = "اضافه" Then P.cmdIns.PerformClick()
                                 ' a price with no group is refused, not saved under the group shown before
                                 P.GoodCode.Text = "1002" : P.Fee.Text = "2500"
                                 Assert.Equal({"کدگروه راوارد کنيد"}, Dialogs.Answering(Sub() P.cmdSave.PerformClick()))
                                 P.Groupcode.Text = "9176" : Members.Invoke(P.Groupcode, "OnKeyDown", New KeyEventArgs(Keys.Enter))
                                 P.GoodCode.Text = "1002" : Members.Invoke(P.GoodCode, "OnKeyDown", New KeyEventArgs(Keys.Enter))
                                 Assert.Equal("مهره فولادي", P.GoodName.Text)
                                 P.Fee.Text = "0" : Members.Invoke(P.Fee, "OnKeyPress", New KeyPressEventArgs("0"c))
                                 Assert.Equal({"نرخ کالاراواردکنيد"}, Dialogs.Answering(Sub() P.cmdSave.PerformClick()))
                                 P.Fee.Text = "2500" : Members.Invoke(P.Fee, "OnKeyPress", New KeyPressEventArgs("0"c))
                                 Assert.Empty(Dialogs.Answering(Sub() P.cmdSave.PerformClick()))
                                 ' the saved pair is found again by its codes and shows its price
                                 P.cmdIns.PerformClick()
                                 P.Groupcode.Text = "9176" : Members.Invoke(P.Groupcode, "OnKeyDown", New KeyEventArgs(Keys.Enter))
                                 P.GoodCode.Text = "1002" : Members.Invoke(P.GoodCode, "OnKeyDown", New KeyEventArgs(Keys.Enter))
                                 Assert.Equal("2500", P.Fee.Text)
                                 P.Fee.Text = "2600" : Members.Invoke(P.Fee, "OnKeyPress", New KeyPressEventArgs("0"c))
                                 Assert.Empty(Dialogs.Answering(Sub() P.cmdSave.PerformClick()))
                             End Sub)
        Assert.Equal({"1002 2600"}, Rows("Select F.GoodCode, F.Fee From G_DetailGroupGoodFee F Join A_detailGroup D On D.groupId = F.groupId Where D.groupCode = 9176"))
    End Sub

    ' Stock correction (frmStockMod): the chosen warehouse's stock of the year is rebuilt from its receipt and delivery lines.
    <Fact>
    Public Sub StockCorrectionRebuildsTheWarehouseStockFromItsLines()
        Dim Lines = "Select IsNull(Sum(Case When H.RDType = 1 Then D.Amount Else -D.Amount End), 0) From GoodRecDlv D Join GoodRecDlvH H On H.idRD = D.idRD Where H.FinancYear = N'1405' And H.InvCode = 1 And D.GoodCode = N'1001'"
        Ui.Run(Sub()
                   TestDb.LoggedIn()
                   ' a kept stock that differs from the lines: a state no screen makes
                   SQLLib.ExecuteX("Update GoodStock Set Stock = 999999 Where FinancYear = N'1405' And InvCode = 1 And GoodCode = N'1001'")
               End Sub)
        MainTests.FromRibbon("انبار", "اصلاح موجودي لحظه اي",
                             Sub(F)
                                 Dim Inv = C(F, "Inv")
                                 Inv.SelectedValue = CShort(1)
                                 Members.Invoke(Inv, "OnClick", EventArgs.Empty)
                                 Assert.Equal({"پايان محاسبات"}, Dialogs.Answering(Sub() C(F, "m_save").PerformClick()))
                             End Sub)
        Ui.Run(Sub() Assert.Equal(CDbl(TestDb.Scalar(Lines)), CDbl(TestDb.Scalar("Select IsNull(Sum(Stock), 0) From GoodStock Where FinancYear = N'1405' And InvCode = 1 And GoodCode = N'1001'"))))
    End Sub

    ' Logical stock (frmLogicalStock): a good's stock less what open customer requests dated before the day promise out (4 of good 119177,
    ' entered on "معرفي كالا" in category 11 of ZenriRiaJobs5Tests, asked on "ثبت درخواست کالا" dated 1405/01/05 with the term of a credit
    ' circular entered on 008's "بخشنامه مدت اعتبار فروش", which lists the goods of category 11 and takes numeric codes); a click on its row
    ' opens its movements (frmDetaiLogicStock).
    <Fact>
    Public Sub LogicalStockDeductsOpenRequestsBeforeTheDay()
        ZenriRiaJobs5Tests.Entered()
        MainTests.FromRibbon("حسابداري انبار", "معرفي كالا", Sub(F)
            Dim G = CType(F, InvAcc.frmGood)
            G.cmbCatCode.SelectedValue = 11
            Members.Invoke(G.cmbCatCode, "OnLeave", EventArgs.Empty)
            Dialogs.Answering(Sub() G.Command1.PerformClick())
            G.GoodCode.Text = "119177"
            Dialogs.Answering(Sub() Members.Invoke(G.GoodCode, "OnKeyDown", New KeyEventArgs(Keys.Enter)))
            G.GoodName.Text = "كالاي درخواست" : G._dcmCountunit_1.Text = "عدد"
            Assert.Contains("عمليات ثبت به درستي انجام شد", Dialogs.Answering(Sub() G.cmdSave.PerformClick()))
        End Sub)
        AssetJobsTests.Screen("خريد", "بخشنامه مدت اعتبار فروش", Sub(F)
            Dim B = CType(F, Buy.frmCircular)
            B.ToolStripNew.PerformClick()
            B.Inv.SelectedIndex = 0
            B.FlexGood.Row = Enumerable.Range(B.FlexGood.FixedRows, B.FlexGood.Rows - B.FlexGood.FixedRows).Single(Function(X) CStr(B.FlexGood(X, 0)) = "119177")
            Members.Invoke(B.FlexGood, "OnKeyDown", New KeyEventArgs(Keys.Enter))
            BuyConfigJobsTests.Typed(B.FlexDetail, 1, 2, "1") : BuyConfigJobsTests.Typed(B.FlexDetail, 1, 3, "45")
            B.mskTodate.Text = "1405/12/29"
            Assert.Equal({".اطلاعات ثبت گرديد"}, AssetJobsTests.Shown(Sub() B.ToolStripSave.PerformClick()))
        End Sub)
        MainTests.FromRibbon("انبار", "ثبت درخواست کالا",
                             Sub(F)
                                 Try
                                     Dim GV1 = C(F, "GridView1"), T = CType(C(F, "GoodGrid"), Control).Controls.OfType(Of DataGridView).First
                                     C(F, "txtFind").Text = "119177"
                                     Dim R = Enumerable.Range(0, GV1.RowCount).Single(Function(I) CStr(GV1.GetRowCellValue(I, "GoodCode")) = "119177")
                                     C(F, "StrDate").Text = "1405/01/05"
                                     InvSaleJobs6Tests.Line(F, T, R, "45*1", "4", {"45*1"})
                                     C(F, "DetailCode1").Text = "9177" : C(F, "DetailCode2").Text = "9178"
                                     Assert.Empty(Dialogs.Answering(Sub() C(F, "TlbSaveAs").PerformClick()))
                                 Finally
                                     Dialogs.Answering(Sub() F.Close())
                                 End Try
                             End Sub)
        Assert.Equal({"1405/01/05 119177 4 45*1"}, Rows("Select H.StrDate, B.GoodCode, B.Amount, B.ItemDesc1 From GoodRDBase B Join GRDBHeader H On H.TypeNo = B.TypeNo And H.FinancYear = B.FinancYear And H.RDBaseNo = B.RDBaseNo Where H.TypeNo = 1805 And H.DetailCode1 = 9177"))
        MainTests.FromRibbon("انبار", "موجودي منطقي",
                             Sub(F)
                                 Dim L = C(F, "fgLogicalStock")
                                 C(F, "TillDate").Text = "1405/01/06" : C(F, "LikeGoodCode").Text = "119177"
                                 Assert.Empty(Dialogs.Answering(Sub() C(F, "Command1").PerformClick()))
                                 Assert.Equal(2, L.Rows)
                                 Assert.Equal({"119177", "0", "4", "-4"}, {L.TextMatrix(1, 1), L.TextMatrix(1, 3), L.TextMatrix(1, 5), L.TextMatrix(1, 6)})
                                 L.Select(1, 1)
                                 Members.Invoke(L, "OnClick", EventArgs.Empty)
                                 Dim D As Object = Application.OpenForms.Cast(Of Form).Single(Function(O) O.GetType.Name = "frmDetaiLogicStock")
                                 Assert.Equal("كالاي درخواست", C(D, "GoodName").Text)
                                 D.Close()
                             End Sub)
    End Sub

    ' Branch details (frmInvPer): a branch browsed to shows its details; a share that is no number is refused, a valid one saved.
    <Fact>
    Public Sub BranchDetailsAreBrowsedAndSaved()
        Ui.Run(Sub()
                   TestDb.LoggedIn()
                   ' no screen adds the first branch (type 2, class 2): this one opens with its code and save disabled when none exists, 013's makes warehouses (type 1)
                   SQLLib.ExecuteX("Delete From Inventory Where InvCode = 917" &
                                   " Insert Into Inventory (InvCode, InvName, Address, DetailCode, InvType, virtualFlag, InvClass, Stockflag, SharePer, VisitorPer) Values (917, N'شعبه شرق', N'خيابان اول', 1001, 2, 0, 2, 1, 5, 2)")
               End Sub)
        MainTests.FromRibbon("فروش", "اطلاعات تکمیلی شعب",
                             Sub(F)
                                 Dim P = CType(F, Sale.frmInvPer)
                                 P.adcInventory.MoveLastItem.PerformClick()
                                 Assert.Equal("917 شعبه شرق 5", P.InvCode.Text & " " & P.InvName.Text & " " & P.txtSharePer.Text)
                                 P.txtSharePer.Text = "ده" : P.txtTel.Text = "02133334444"
                                 Assert.Equal({".درصد سهم شعبه صحیح را وارد كنيد"}, Dialogs.Answering(Sub() P.cmdSave.PerformClick()))
                                 P.txtSharePer.Text = "12"
                                 Assert.Equal({"ثبت با موفقیت انجام شد"}, Dialogs.Answering(Sub() P.cmdSave.PerformClick()))
                             End Sub)
        Assert.Equal({"12 2 02133334444"}, Rows("Select SharePer, VisitorPer, Tel From Inventory Where InvCode = 917"))
        MainTests.FromRibbon("فروش", "اطلاعات تکمیلی شعب",
                             Sub(F)
                                 Dim P = CType(F, Sale.frmInvPer)
                                 Assert.Equal({"ثبت با موفقیت انجام شد"}, Dialogs.Answering(Sub() P.cmdSave.PerformClick()))
                                 P.txtVisitorPer.Text = "3" ' after a save, the visitor's share alone changed is saved too
                                 Assert.Equal({"ثبت با موفقیت انجام شد"}, Dialogs.Answering(Sub() P.cmdSave.PerformClick()))
                             End Sub)
        Assert.Equal({"3"}, Rows("Select VisitorPer From Inventory Where InvCode = 917"))
        Ui.Run(Sub() SQLLib.ExecuteX("Delete From Inventory Where InvCode = 917")) ' the login's branch list counts every branch
    End Sub

    ' Account search (frmAccSrch): the user walks down group, subgroup, total and detail account, and OK copies the detail
    ' account's code to the clipboard; back returns to the level above.
    <Fact>
    Public Sub AccountSearchWalksDownToADetailAccountAndCopiesItsCode()
        MainTests.FromRibbon("انبار", "انتخاب حساب",
                             Sub(F)
                                 Dim Src = C(F, "Adodc1")
                                 Dim Pick = Sub(Code As Integer)
                                                Src.Position = Src.Find("Code", Code)
                                                C(F, "cmdNext").PerformClick()
                                            End Sub
                                 Pick(1) : Pick(11)
                                 Dim Totals = CType(Src.List, IEnumerable).Cast(Of DataRowView).Select(Function(R) CInt(R("Code"))).ToArray
                                 Assert.Contains(111, Totals) : Assert.Contains(113, Totals) : Assert.DoesNotContain(11, Totals)
                                 C(F, "cmdPrev").PerformClick()
                                 Assert.Contains(11, CType(Src.List, IEnumerable).Cast(Of DataRowView).Select(Function(R) CInt(R("Code"))))
                                 C(F, "cmdPrev").PerformClick()
                                 Assert.Contains(1, CType(Src.List, IEnumerable).Cast(Of DataRowView).Select(Function(R) CInt(R("Code"))))
                                 Pick(1) : Pick(11) : Pick(111)
                                 Src.Position = Src.Find("Code", 11101)
                                 C(F, "cmdOk").PerformClick()
                                 Assert.Equal("11101", Clipboard.GetText)
                             End Sub)
    End Sub

    ' Runs an action answering Yes to each question it asks (Mono draws a message box as a form with its buttons); returns the texts shown.
    Friend Shared Function Confirming(ByVal Act As Action) As List(Of String)
        Dim Texts As New List(Of String)
        Ui.Run(Sub()
                   Dim Tm As New Timer With {.Interval = 300}
                   AddHandler Tm.Tick, Sub()
                                           For Each F As Form In Application.OpenForms.Cast(Of Form).ToList()
                                               If F.GetType.Name.Contains("MessageBox") Then
                                                   Dim Fld = F.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                                                   Texts.Add(If(Fld Is Nothing, F.Text, CStr(Fld.GetValue(F))))
                                                   Dim Yes = F.Controls.OfType(Of Button).FirstOrDefault(Function(B) B.Text.Replace("&", "") = "Yes")
                                                   If Yes Is Nothing Then F.Close() Else Yes.PerformClick()
                                               End If
                                           Next
                                       End Sub
                   Tm.Start()
                   Try
                       Act()
                   Finally
                       Tm.Dispose()
                   End Try
               End Sub)
        Return Texts
    End Function

    ' Dashboards (frmManDashboard): the system's dashboards are listed; a renamed one is saved once confirmed, and a deleted one
    ' leaves the list.
    <Fact>
    Public Sub DashboardIsRenamedThenDeleted()
        Ui.Run(Sub()
                   TestDb.LoggedIn()
                   SQLLib.ExecuteX("Delete From Z_Dashboards Where ReportId = 9171" &
                                   " Insert Into Z_Dashboards (ReportId, DashboardName, SysCode, OrderNo, Query, Dashboard) Values (9171, N'فروش روزانه', " & Pub1.objConnect.SystemCode & ", 1, N'Select 1', N'<Dashboard />')")
               End Sub)
        Opened("انبار", "داشبوردها",
                             Sub(F)
                                 Dim G = C(F, "grdManDashboards")
                                 Dim R = Enumerable.Range(1, G.Rows - 1).First(Function(I) G.TextMatrix(I, 1) = "9171")
                                 Typed(G, R, 2, "فروش ماهانه")
                                 G.Select(R, 2)
                                 Assert.Contains("وضعیت ذخیره شد", Confirming(Sub() C(F, "cmdIns").PerformClick()))
                                 Assert.Equal({"فروش ماهانه <Dashboard />"}, Rows("Select DashboardName, Dashboard From Z_Dashboards Where ReportId = 9171"))
                                 R = Enumerable.Range(1, G.Rows - 1).First(Function(I) G.TextMatrix(I, 1) = "9171")
                                 G.Select(R, 1)
                                 Assert.Contains("حذف ردیف انچام شد ", Confirming(Sub() C(F, "cmdDel").PerformClick()))
                                 Assert.DoesNotContain("9171", Enumerable.Range(1, G.Rows - 1).Select(Function(I) CStr(G.TextMatrix(I, 1))))
                             End Sub)
        Assert.Empty(Rows("Select ReportId From Z_Dashboards Where ReportId = 9171"))
    End Sub

    ' Account definition (frmAccDefinition): the balance-sheet groups and the first group's subgroups show as buttons and its
    ' totals in the grid; a total added to the subgroup and a detail account added to that total show in the grids; a category without groups clears them.
    <Fact>
    Public Sub AccountDefinitionAddsATotalAndItsDetailAccount()
        Ui.Run(Sub()
                   TestDb.LoggedIn()
                   SQLLib.ExecuteX("Delete From A_AstAccIdent Where AstAccCode = 119001 Delete From A_TotalAccIdent Where TotalAccCode = 1190")
               End Sub)
        MainTests.FromRibbon("فروش", "فرم معرفي حسابها",
                             Sub(F)
                                 Dim D = CType(F, Sale.frmAccDefinition)
                                 Members.Invoke(D, "frmAccDefinition_Activated", D, EventArgs.Empty) ' its first activation (Xvfb without a window manager activates none)
                                 Assert.Equal("دارايي هاي جاري 11", D.cmdSubGroup(0).Text & " " & D.cmdSubGroup(0).Tag)
                                 Dim Totals = Function() Enumerable.Range(1, D.fgAccTotal.Rows - 1).Select(Function(I) D.fgAccTotal.get_TextMatrix(I, 0)).ToList
                                 Assert.Contains("111", Totals())
                                 Assert.Empty(Dialogs.Answering(Of Sale.frmModTotalAcc)(Sub() D._cmdAdd_2.PerformClick(), Sub(T)
                                                                                                                       T.txtTotalAccCode.Text = "1190" : T.txtTotalAccDesc.Text = "پيش پرداختها"
                                                                                                                       T.cmdSave.PerformClick()
                                                                                                                   End Sub))
                                 Dim R = Totals().IndexOf("1190") + 1
                                 Assert.True(R > 0)
                                 D.fgAccTotal.Select(R, 0)
                                 Assert.Empty(Dialogs.Answering(Of Sale.frmModAstAcc)(Sub() D._cmdAdd_3.PerformClick(), Sub(A)
                                                                                                                     A.txtAstAccCode.Text = "119001" : A.txtAstAccDesc.Text = "پيش پرداخت خريد"
                                                                                                                     A.cmdSave.PerformClick()
                                                                                                                 End Sub))
                                 Assert.Equal("119001", D.fgAccDetails.get_TextMatrix(1, 0))
                                 D.cmdGrpType(1).Checked = True ' the second group (3) picked stays picked when the screen is activated again (a dialog closed)
                                 Members.Invoke(D, "frmAccDefinition_Activated", D, EventArgs.Empty)
                                 Assert.Equal("32", CStr(D.cmdSubGroup(0).Tag))
                                 D._cmdCat_2.Checked = True ' the third category has no groups: the first one's buttons go and cannot be deleted
                                 Assert.False(D.cmdGrpType(0).Visible)
                                 Assert.False(D._cmdDel_0.Enabled)
                             End Sub)
        Assert.Equal({"1190 11 119001"}, Rows("Select T.TotalAccCode, T.SubGrpCode, A.AstAccCode From A_TotalAccIdent T Join A_AstAccIdent A On A.TotalAccCode = T.TotalAccCode Where T.TotalAccCode = 1190"))
    End Sub

    ' Stock differences (frmDiffrenceStock): for warehouse 1 it lists the goods whose kept stock differs from their receipts less deliveries.
    <Fact>
    Public Sub StockDifferencesListTheGoodsWhoseStockDiffersFromTheirLines()
        Dim InOut As Double
        GoodInOutTests.Entered("رسيد انبار", "", "1002", "3")
        Ui.Run(Sub()
                   TestDb.LoggedIn()
                   SQLLib.ExecuteX("imu_spUpdateGoodStock N'" & Pub1.objYear.Financyear & "', 1")
                   ' 7 more kept than the lines give: a state no screen makes
                   SQLLib.ExecuteX("Update GoodStock Set Stock = Stock + 7 Where FinancYear = N'" & Pub1.objYear.Financyear & "' And InvCode = 1 And GoodCode = N'1002'")
                   InOut = CDbl(TestDb.Scalar("Select IsNull(Sum(Case When H.RDType = 1 Then D.Amount Else -D.Amount End), 0) From GoodRecDlv D Join GoodRecDlvH H On H.idRD = D.idRD Where H.FinancYear = N'" & Pub1.objYear.Financyear & "' And H.InvCode = 1 And D.GoodCode = N'1002'"))
               End Sub)
        MainTests.FromRibbon("انبار", "ليست مغايرت  موجودي فيزيکي طبق  برنامه و مجموع  وارده و صادره",
                             Sub(F)
                                 Dim G = C(F, "fgList")
                                 C(F, "Inv").SelectedValue = CShort(1)
                                 Assert.Empty(Dialogs.Answering(Sub() C(F, "okbut").PerformClick()))
                                 Assert.Equal({"1002 " & (InOut + 7) & " " & InOut & " 7"}, Enumerable.Range(1, G.Rows - 1).Select(Function(I) String.Join(" ", Enumerable.Range(1, 4).Select(Function(K) G.TextMatrix(I, K)))).ToArray)
                             End Sub)
    End Sub
End Class
